' The main window of the laboratory program hosts child forms and a home panel. The home panel
' shows the patients registered on the day picked in Dtp1, the chosen patient's bill and tests,
' and that day's fee collections. loadpatients fills GVRef for the selected day and clears the
' detail area. Selecting or clicking a GVRef row calls loadtest, which fills the detail labels and
' DgvBill from that row's RefNo. Most menu items and buttons create a new form, make it a child of
' this window and show it; report entries set FrmReports.MyType and call setup_Form before
' showing. Several entries first require CLayer.UserMode to be "Admin".
Imports ODBCCLayer
Partial Public Class FrmMainLab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the home panel for the day selected in Dtp1: binds GVRef to that day's patients,
    ''' empties the bill grid and detail fields, and sums the day's two fee heads. It runs from
    ''' setup, Dtp1_DateChanged, Button8_Click and Button4_Click_1, so any change to its query or
    ''' columns reaches all of them.
    ''' </summary>
    Public Sub loadpatients()
        Dim dt As DataTable
        Dim dtBill As DataTable
        ' The day's list runs from midnight of the chosen day up to, not including, midnight of the
        ' next, so a patient registered at exactly midnight appears on one day only. Derived
        ' columns: with tamt 500, damt 50 and pamt 300, namt is 450 and bamt is 150. refno must
        ' stay in the select, because loadtest, Button18 and Button19 read it from the RefNo column.
        ' GVRef_CellFormatting looks up "bamt" by name.
        dt = CLayer.getDataTable("select refno,rdate,pname & '('& page & ',' & left(psex,1) &')' as pnamet,dname,scode,tamt-damt as namt,pamt,tamt-damt-pamt as bamt from patients where rdate >= #" & Format(Dtp1.SelectionRange.Start, "dd-MMM-yyyy") & "# and rdate < #" & Format(Dtp1.SelectionRange.Start.AddDays(1), "dd-MMM-yyyy") & "# order by rdate,refno")
        ' DgvBill holds a DataTable only after loadtest has bound one; before the first selection
        ' it is Nothing, and the detail fields are left as they are. Clearing the rows of the
        ' bound table empties the grid in place.
        dtBill = DgvBill.DataSource
        If dtBill IsNot Nothing Then
            dtBill.Rows.Clear()
            LabRefDtTime.Text = ""
            LabSmplDate.Text = ""
            TxtAddr.Text = ""
            LabTotal.Text = ""
            TxtPAid.Text = ""
            LabBal.Text = ""
            LabStaff.Text = ""
        End If
        ' Binding a new source can move GVRef's current row and raise SelectionChanged, which
        ' calls loadtest for the first patient, so the detail area may be refilled right after
        ' being cleared.
        GVRef.DataSource = dt
        Dim obj As Object
        ' The LabFees total matches edate to the chosen day by equality, not by the half-open
        ' range used for rdate, so only entries whose edate equals that date with no time part are
        ' counted.
        obj = CLayer.getValue("select sum(incamt) from acc_entry where ahead='LabFees' AND (edate = #" & Format(Dtp1.SelectionRange.Start, "dd-MMM-yyyy") & "#)")
        ' When getValue returns Nothing the label shows 0.00; otherwise Val converts the value and
        ' Format shows two decimals, so 1250 becomes 1250.00.
        If obj IsNot Nothing Then
            LabCashBill.Text = Format(Val(obj), "#0.00")
        Else
            LabCashBill.Text = "0.00"
        End If
        ' The same sum for the LabFees(Balance) head gives the amount received that day against
        ' earlier balances, shown in LabCashRec.
        obj = CLayer.getValue("select sum(incamt) from acc_entry where ahead='LabFees(Balance)' AND (edate = #" & Format(Dtp1.SelectionRange.Start, "dd-MMM-yyyy") & "#)")
        If obj IsNot Nothing Then
            LabCashRec.Text = Format(Val(obj), "#0.00")
        Else
            LabCashRec.Text = "0.00"
        End If

        ' The grand total is rebuilt from the two labels' text rather than from the raw sums. For
        ' example, 1250.00 and 300.00 give 1550, assigned through implicit conversion without the
        ' #0.00 format, so the label shows 1550.
        LabCashTotal.Text = Val(LabCashBill.Text) + Val(LabCashRec.Text)
    End Sub
    ''' <summary>
    ''' Fills the detail area for GVRef's current row. It reads the full patients row by reference
    ''' number, shows the dates, address, net total, paid amount, balance and staff code, then binds
    ''' DgvBill to that bill's items. It needs GVRef.CurrentRow to be set; its callers check
    ''' RowIndex or CurrentRow first.
    ''' </summary>
    Public Sub loadtest()
        Dim dt As DataTable
        Dim dtBill As DataTable
        ' Single quotes in the reference number are doubled so the value stays inside the SQL
        ' string literal. Appending "" turns a null cell value into an empty string before
        ' Replace.
        dt = CLayer.getDataTable("select * from patients where refno='" & Replace(GVRef.CurrentRow.Cells("RefNo").Value & "", "'", "''") & "'")

        ' When no patient row matches, nothing is changed, so the previous patient's details stay
        ' on screen.
        If (dt.Rows.Count > 0) Then
            LabRefDtTime.Text = Format(dt.Rows(0)("rdate"), "dd-MMM-yy : hh:mm tt")
            LabSmplDate.Text = Format(dt.Rows(0)("sdate"), "dd-MMM-yy : hh:mm tt")
            TxtAddr.Text = dt.Rows(0)("paddr")
            ' The net total is tamt minus damt, the same figure as namt in the day list; tamt 500
            ' and damt 50 show 450.00.
            LabTotal.Text = Format(Val(dt.Rows(0)("tamt")) - Val(dt.Rows(0)("damt")), "#0.00")
            TxtPAid.Text = Format(dt.Rows(0)("pamt"), "#0.00")
            ' The balance is taken from the two formatted labels: 450.00 less 300.00 shows 150.00,
            ' matching bamt in GVRef.
            LabBal.Text = Format(Val(LabTotal.Text) - Val(TxtPAid.Text), "#0.00")
            LabStaff.Text = dt.Rows(0)("scode")
            ' Bill lines are linked to the patient through billno equal to the reference number
            ' and are ordered by slno. The iname column bound here is read by Button15_Click,
            ' Button16_Click and DgvBill_SelectionChanged.
            dtBill = CLayer.getDataTable("select slno,iname,scode from bill_det where billno='" & Replace(GVRef.CurrentRow.Cells("RefNo").Value & "", "'", "''") & "' order by slno")
            DgvBill.DataSource = dtBill
        End If
    End Sub
    Private Sub ExitToolsStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Application.Exit()
    End Sub
    Private Sub CutToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub CloseAllToolStripMenuItem_Click(sender As Object, e As EventArgs)
        For Each frm As Form In Me.MdiChildren
            frm.Close()
        Next
    End Sub
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' End stops the process at once without raising FormClosing, so the confirmation in
        ' Form_FormClosing is not asked a second time.
        If MsgBox("Do you want exit ", vbQuestion Or vbYesNo, "Exit") = vbYes Then
            End
        End If
    End Sub
    ''' <summary>
    ''' The user label is refreshed each time the window regains focus, so a change of
    ''' CLayer.UserName or UserMode made while a dialog was open shows up here.
    ''' </summary>
    Private Sub FrmMainLab_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Label8.Text = CLayer.UserName & "(" & CLayer.UserMode & ")"
    End Sub

    Private Sub FrmMainLab_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    ''' <summary>
    ''' Every close of the main window passes through here, including the close box and
    ''' Application.Exit. Yes ends the process with End; No sets e.Cancel so the window stays open.
    ''' </summary>
    Private Sub Form_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If MsgBox("Do you want exit ", vbQuestion Or vbYesNo, "Exit") = vbYes Then
            End
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub LabTestToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LabTestToolStripMenuItem.Click
        ' Only a user whose CLayer.UserMode equals "Admin" gets the form; anyone else sees a
        ' message and nothing opens.
        If CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        Dim Frm As New FrmTestBillItems
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub NewRefToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewRefToolStripMenuItem.Click
        Dim Frm As New FrmNewPatient
        Frm.MdiParent = Me
        Frm.Show()
    End Sub
    Private Sub DoctorWiseSummaryToolStripMenuItem_Click(sender As Object, e As System.EventArgs)
        ' MyType is assigned before setup_Form is called, so setup_Form runs with the chosen
        ' report type; every report entry below keeps this order.
        Dim Frm As New FrmReports()
        Frm.MyType = FrmReports.FrmRecPayViewType.DrReport
        Frm.setup_Form()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub
    Private Sub ViewBillSummaryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ViewBillSummaryToolStripMenuItem.Click
        Dim Frm As New FrmReports()
        Frm.MyType = FrmReports.FrmRecPayViewType.BillSummary
        Frm.setup_Form()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub
    Private Sub DepartmentWiseSummaryToolStripMenuItem_Click(sender As Object, e As System.EventArgs)
        Dim Frm As New FrmReports()
        Frm.MyType = FrmReports.FrmRecPayViewType.DeptReports
        Frm.setup_Form()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub
    Private Sub ToolStripMenuItem9_Click(sender As System.Object, e As System.EventArgs)
        Dim Frm As New FrmReports()
        Frm.MyType = FrmReports.FrmRecPayViewType.DeptNetColl
        Frm.setup_Form()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub
    Private Sub ToolStripMenuItem10_Click(sender As System.Object, e As System.EventArgs)
        Dim Frm As New FrmReports()
        Frm.MyType = FrmReports.FrmRecPayViewType.DeptSummary
        Frm.setup_Form()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub TestWiseSummaryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TestWiseSummaryToolStripMenuItem.Click
        ' Test-wise summaries are limited to the "Admin" mode, with a different message from the
        ' other admin checks.
        If CLayer.UserMode <> "Admin" Then
            MsgBox("No permission, Contact Admin", MsgBoxStyle.Exclamation, "Sorry")
            Exit Sub
        End If
        Dim Frm As New FrmReports()
        Frm.MyType = FrmReports.FrmRecPayViewType.TestRepots
        Frm.setup_Form()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub
    Private Sub UserSettingsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)

        If CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        Dim FrmU As New FrmUserSettings
        FrmU.MdiParent = Me
        FrmU.Show()
    End Sub

    ''' <summary>
    ''' AccData.initHeads runs before setup, which loads the patient list and the fee totals read
    ''' from acc_entry.
    ''' </summary>
    Private Sub FrmMainLab_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        AccData.initHeads()
        setup()
    End Sub
    ''' <summary>
    ''' Sets the window title, company and user labels, limits the calendar to a single day, shows
    ''' the chosen date and the clock, then loads the day list.
    ''' </summary>
    Public Sub setup()
        Me.Text = appname & "- Medical Laboratory Management Software"
        Dim obj As String = CLayer.getValue("select sys_uid from sys_tab")
        LabCName.Text = CLayer.CompName & " (" & obj & ")"
        Label8.Text = CLayer.UserName & " (" & CLayer.UserMode & ")"
        ' With at most one selectable day, SelectionRange.Start is the only selected date, and
        ' loadpatients uses it as the list day.
        Dtp1.MaxSelectionCount = 1
        Dtp1.TodayDate = DateTime.Today
        Label9.Text = Format(Dtp1.SelectionStart, "dd-MMM-yyyy")
        Label4.Text = Format(DateTime.Now, "hh:mm tt")
        loadpatients()
    End Sub

    Private Sub CreateItemsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CreateItemsToolStripMenuItem.Click
        Dim Frm As New FrmAccHeads
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub EntryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EntryToolStripMenuItem.Click
        Dim Frm As New FrmAccEntry
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub ViewDeleteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ViewDeleteToolStripMenuItem.Click
        Dim Frm As New FrmAccEView
        ' FrmAccEView gets its mode through setUpFrom before it is shown; the next two handlers
        ' open the same form in other modes.
        Frm.setUpFrom(AccViewType.DeleteEntry)
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub SummaryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SummaryToolStripMenuItem.Click
        Dim Frm As New FrmAccEView
        Frm.setUpFrom(AccViewType.PRSummary)
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub GroupSummaryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GroupSummaryToolStripMenuItem.Click
        Dim Frm As New FrmAccEView
        Frm.setUpFrom(AccViewType.GroupSummary)
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub RemoveDataToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        If CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If

    End Sub

    Private Sub ViewLogToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        If CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If

    End Sub
    Private Sub ToolStripMenuItem13_Click(sender As System.Object, e As System.EventArgs)
        ' Text and Tag are set before ShowDialog, so both are already in place when the login form
        ' loads; the dialog blocks this window until it closes.
        Dim FrmU As New FrmLogin
        FrmU.Text = "Switch user"
        FrmU.Tag = "switch"
        FrmU.ShowDialog()

    End Sub

    Private Sub ResultDueToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)

    End Sub


    Private Sub ToolStripMenuItem12_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem12.Click
        Dim FrmR As New FrmReceiptEntry()
        FrmR.MdiParent = Me
        FrmR.Show()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub ProductsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs)
        MsgBox("sdnnn")
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs)
        MsgBox("fff")
    End Sub

    Private Sub UserBillingEntriesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UserBillingEntriesToolStripMenuItem.Click
        Dim Frm As New FrmReports()
        Frm.MyType = FrmReports.FrmRecPayViewType.UserBilling
        Frm.setup_Form()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub UserResultEntryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UserResultEntryToolStripMenuItem.Click
        Dim Frm As New FrmReports()
        Frm.MyType = FrmReports.FrmRecPayViewType.UserResult
        Frm.setup_Form()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub UserSettingsToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles UserSettingsToolStripMenuItem1.Click
        If CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        Dim FrmU As New FrmUserSettings
        ' Here FrmUserSettings opens as a modal dialog, so it is not given an MdiParent; a form
        ' that is an MDI child cannot be shown with ShowDialog.
        FrmU.ShowDialog()
    End Sub

    Private Sub UserLogDetailsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UserLogDetailsToolStripMenuItem.Click

    End Sub

    Private Sub Button4_Click_1(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        ' The home panel is toggled only while no child form is active, and the list is reloaded
        ' so it shows current data.
        If ActiveMdiChild Is Nothing Then
            Panel2.Visible = Not Panel2.Visible
            loadpatients()
        End If
    End Sub


    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim Frm As New FrmNewPatient
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim Frm As New FrmResults()

        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub Button3_Click_1(sender As System.Object, e As System.EventArgs)
        Dim FrmU As New FrmUserSettings

        FrmU.ShowDialog()
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        If MsgBox("Do you want exit ", vbQuestion Or vbYesNo, "Exit") = vbYes Then
            End
        End If

    End Sub

    ''' <summary>
    ''' Handles both Button6 and Button14, each opening a new patient-history child form.
    ''' </summary>
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click, Button14.Click
        Dim Frm As New FrmPatHistory()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub Button13_Click(sender As System.Object, e As System.EventArgs) Handles Button13.Click
        Dim Frm As New FrmTestBillItems
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub DoctorsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DoctorsToolStripMenuItem.Click
        Dim Frm As New FrmDoctors
        Frm.MdiParent = Me
        Frm.Show()
    End Sub


    Private Sub ToolStripMenuItem15_Click(sender As System.Object, e As System.EventArgs)
        Dim Frm As New FrmReports()
        Frm.MyType = FrmReports.FrmRecPayViewType.DrDeptReport
        Frm.setup_Form()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub ToolStripMenuItem16_Click(sender As System.Object, e As System.EventArgs)
        Dim Frm As New FrmReports()
        Frm.MyType = FrmReports.FrmRecPayViewType.DrLabXrayECG
        Frm.setup_Form()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub ToolStripMenuItem17_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem17.Click
        Dim Frm As New FrmReports()
        Frm.MyType = FrmReports.FrmRecPayViewType.UserBillSummary
        Frm.setup_Form()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub ToolStripMenuItem18_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem18.Click
        Dim Frm As New FrmReports()
        Frm.MyType = FrmReports.FrmRecPayViewType.UserResultSummary
        Frm.setup_Form()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    ''' <summary>
    ''' Handles both Button9 and Button10 with the same modal switch-user login.
    ''' </summary>
    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click, Button10.Click
        Dim FrmU As New FrmLogin
        FrmU.Text = "Switch user"
        FrmU.Tag = "switch"
        FrmU.ShowDialog()
    End Sub

    Private Sub ExitToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        If MsgBox("Do you want exit ", vbQuestion Or vbYesNo, "Exit") = vbYes Then
            End
        End If
    End Sub

    Private Sub DoctorReferenceToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DoctorReferenceToolStripMenuItem.Click
        Dim Frm As New FrmReports()
        Frm.MyType = FrmReports.FrmRecPayViewType.DrReport
        Frm.setup_Form()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub DoctorReferenceDeptToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DoctorReferenceDeptToolStripMenuItem.Click
        Dim Frm As New FrmReports()
        Frm.MyType = FrmReports.FrmRecPayViewType.DrDeptReport
        Frm.setup_Form()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub DoctorReferenceLabCardioXRayToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DoctorReferenceLabCardioXRayToolStripMenuItem.Click
        Dim Frm As New FrmReports()
        Frm.MyType = FrmReports.FrmRecPayViewType.DrLabXrayECG
        Frm.setup_Form()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub DepartmentWiseTestDetailsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DepartmentWiseTestDetailsToolStripMenuItem.Click
        Dim Frm As New FrmReports()
        Frm.MyType = FrmReports.FrmRecPayViewType.DeptReports
        Frm.setup_Form()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub DepartmentWiseTestSummaryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DepartmentWiseTestSummaryToolStripMenuItem.Click
        Dim Frm As New FrmReports()
        Frm.MyType = FrmReports.FrmRecPayViewType.DeptSummary
        Frm.setup_Form()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub DepartmentWiseNetCollectionToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DepartmentWiseNetCollectionToolStripMenuItem.Click
        Dim Frm As New FrmReports()
        Frm.MyType = FrmReports.FrmRecPayViewType.DeptNetColl
        Frm.setup_Form()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        Dim FrmU As New FrmUserSettings

        FrmU.ShowDialog()
    End Sub

    Private Sub BackUpToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click

    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem6.Click
        Dim Frm As New FrmReports()
        Frm.MyType = FrmReports.FrmRecPayViewType.DrLabXrayECGRef
        Frm.setup_Form()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub ProductRegistrationToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Dim Frm As New xFrmProductKey
        Frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Any child activation hides the home panel and unchecks CheckBox1. Unchecking raises
    ''' CheckedChanged only if the box was checked, and that handler toggles Panel2 only when
    ''' ActiveMdiChild is Nothing.
    ''' </summary>
    Private Sub FrmMainLab_MdiChildActivate(sender As System.Object, e As System.EventArgs) Handles Me.MdiChildActivate
        Panel2.Visible = False

        CheckBox1.Checked = False
        CheckBox1.Text = "Home Page"
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Panel2 is toggled whatever the new Checked value is, and only while no child form is
        ' active.
        If ActiveMdiChild Is Nothing Then
            Panel2.Visible = Not Panel2.Visible
        End If
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs)
        ' Re-shows the home panel on each tick while no child form is active and CheckBox1 is
        ' checked.
        If ActiveMdiChild Is Nothing Then
            If CheckBox1.Checked = True Then
                Panel2.Visible = True
            End If
        End If
    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        loadpatients()
    End Sub

    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        Dim FrmR As New FrmResults()
        FrmR.MdiParent = Me
        FrmR.Show()
    End Sub

    Private Sub GVRef_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GVRef.CellClick
        ' RowIndex is -1 for a click on the column header, which has no patient to load.
        If (e.RowIndex >= 0) Then
            loadtest()
        End If
    End Sub

    Private Sub GVRef_CellFormatting(sender As System.Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GVRef.CellFormatting
        ' Column 0 is formatted once per row, so this colours the whole row: a row with bamt 150
        ' turns red, while a row with bamt 0 keeps the default colour.
        If (e.ColumnIndex = 0 AndAlso GVRef.Item("bamt", e.RowIndex).Value > 0) Then
            GVRef.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Red
        End If
    End Sub

    Private Sub GVRef_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles GVRef.SelectionChanged
        ' CurrentRow is Nothing while the grid is empty or being rebound, and loadtest is skipped
        ' then.
        If GVRef.CurrentRow IsNot Nothing Then
            loadtest()
        End If
    End Sub
    Private Sub DgvBill_SelectionChanged(sender As System.Object, e As System.EventArgs)
        ' Opens the results form modally for the current patient and the selected bill item,
        ' passing the reference number and item name to fillGridR.
        If (GVRef.CurrentRow IsNot Nothing) AndAlso (DgvBill.CurrentRow IsNot Nothing) Then
            Dim rfno As String = GVRef.CurrentRow.Cells("refno").Value.ToString
            Dim itnm As String = DgvBill.CurrentRow.Cells("iname").Value.ToString
            Dim FrmR As New FrmResults()
            FrmR.fillGridR(rfno, itnm)
            FrmR.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' The results form is always shown. flag and fillGridR are set only when both grids have a
    ''' current row; otherwise the form opens without a loaded result.
    ''' </summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Dim FrmR As New FrmResults()
        If (GVRef.CurrentRow IsNot Nothing) AndAlso (DgvBill.CurrentRow IsNot Nothing) Then
            Dim rfno As String = GVRef.CurrentRow.Cells("refno").Value.ToString
            Dim itnm As String = DgvBill.CurrentRow.Cells("iname").Value.ToString
            FrmR.flag = True
            FrmR.fillGridR(rfno, itnm)
        End If
        FrmR.MdiParent = Me
        FrmR.Show()
    End Sub
    Private Sub DgvBill_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvBill.CellContentClick

    End Sub

    ''' <summary>
    ''' Wired to Button17.Click. It prints results for the selected test: first it ends the process
    ''' if any bill_set row has ncurr above nupto, then it fills a results form that is never shown
    ''' and previews either every item or only the selected one.
    ''' </summary>
    Private Sub Button16_Click(sender As System.Object, e As System.EventArgs) Handles Button17.Click
        If CLayer.check("select * from bill_set where ncurr>nupto") = True Then
            MsgBox("System error : check bill integrity ", MsgBoxStyle.Critical, "Error")
            End
        End If
        If (GVRef.CurrentRow IsNot Nothing) AndAlso (DgvBill.CurrentRow IsNot Nothing) Then
            Dim rfno As String = GVRef.CurrentRow.Cells("refno").Value.ToString
            Dim itnm As String = DgvBill.CurrentRow.Cells("iname").Value.ToString
            Dim FrmR As New FrmResults()
            FrmR.flag = True
            ' The results form's ChkEco copies this form's checkbox before fillGridR and
            ' load_res_set run, so they see the same setting.
            FrmR.ChkEco.Checked = ChkEco.Checked
            FrmR.fillGridR(rfno, itnm)
            FrmR.load_res_set()
            If ChkPrintAll.Checked = True Then
                FrmR.preview()
            Else
                ' For a single item the name is passed as a quoted SQL literal with inner quotes
                ' doubled, for example O'Neil becomes 'O''Neil'.
                FrmR.preview("'" & itnm.Replace("'", "''") & "'")
            End If

            ' The form was never shown, so Dispose releases it once the preview call returns.
            FrmR.Dispose()
        End If
    End Sub

    Private Sub Button17_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        ' Keeps the clock label current in 12-hour form, for example 03:45 PM.
        Label4.Text = Format(DateTime.Now, "hh:mm tt")
    End Sub

    Private Sub GVRef_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GVRef.CellContentClick

    End Sub

    Private Sub Button18_Click(sender As System.Object, e As System.EventArgs) Handles Button18.Click
        Dim frmP As New FrmNewPatient
        frmP.MdiParent = Me
        frmP.Show()
        ' The form is shown first, then given the reference number from the RefNo column and told to find
        ' it.
        If GVRef.CurrentRow IsNot Nothing Then
            frmP.TxtRefNo.Text = GVRef.CurrentRow.Cells("RefNo").Value
            frmP.find()
        End If
    End Sub

    Private Sub Button19_Click(sender As System.Object, e As System.EventArgs) Handles Button19.Click
        ' Uses the same order as Button18_Click: the receipt form is shown, then given the current
        ' row's reference number and told to find it.
        Dim FrmR As New FrmReceiptEntry()
        FrmR.MdiParent = Me
        FrmR.Show()
        If GVRef.CurrentRow IsNot Nothing Then
            FrmR.TxtRefNo.Text = GVRef.CurrentRow.Cells("RefNo").Value
            FrmR.find()
        End If
    End Sub

    ''' <summary>
    ''' Every change of the calendar selection reloads the day list and updates Label9 with the new
    ''' date.
    ''' </summary>
    Private Sub Dtp1_DateChanged(sender As System.Object, e As System.Windows.Forms.DateRangeEventArgs) Handles Dtp1.DateChanged
        loadpatients()
        Label9.Text = Format(Dtp1.SelectionStart, "dd-MMM-yyyy")
    End Sub

    Private Sub Dtp1_DateSelected(sender As System.Object, e As System.Windows.Forms.DateRangeEventArgs) Handles Dtp1.DateSelected
        ' Hides the calendar once a day has been picked; clicking Label9 shows it again through
        ' Label9_Click_1.
        Dtp1.Visible = False
    End Sub

    Private Sub Button14_Click_1(sender As System.Object, e As System.EventArgs)
        Dtp1.Visible = True
    End Sub

    Private Sub Label9_Click(sender As System.Object, e As System.EventArgs)


    End Sub

    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Label9_Click_1(sender As System.Object, e As System.EventArgs) Handles Label9.Click
        Dtp1.Visible = Not Dtp1.Visible
    End Sub

    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs)
        ' The backup form opens as a modal dialog and blocks this window until it closes.
        Dim frm As New FrmBackup()
        frm.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem9_Click_1(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem9.Click
        ' The monthly summary is limited to the "Admin" mode, the same as the test-wise summary.
        If CLayer.UserMode <> "Admin" Then
            MsgBox("No permission, Contact Admin", MsgBoxStyle.Exclamation, "Sorry")
            Exit Sub
        End If
        Dim Frm As New FrmReports()
        Frm.MyType = FrmReports.FrmRecPayViewType.MonthlySummary
        Frm.setup_Form()
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    Private Sub HomeScreenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        If ActiveMdiChild Is Nothing Then
            Panel2.Visible = True

            CheckBox1.Checked = True
            ' The caption is chosen from Panel2.Visible after Checked has been set, so it reflects
            ' any change CheckedChanged made to the panel.
            CheckBox1.Text = IIf(Panel2.Visible, "Hide Home Page", "Show Home(F7)")
        End If
    End Sub

    Private Sub ResultSettingsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        ' Result settings open only for the "Admin" mode, as a child form of this window.
        If CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        Dim frm As New FrmResultSett
        frm.MdiParent = Me
        frm.Show()
    End Sub
End Class
