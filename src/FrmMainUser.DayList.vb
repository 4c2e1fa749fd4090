' The main window of a lab billing program: it shows one day's bills and collections and opens
' every other screen. On load, initHeads runs, then setup, which sets what is visible for
' UserMode, shows the company and user, limits the calendar Dtp1 to one day and calls
' loadpatients. loadpatients fills the GVRef grid and the summary labels for the picked day from
' the patients, QpatientsBill and acc_entry tables, and empties the bill detail shown before.
' loadtest fills that detail for the row selected in GVRef. Menu handlers open child forms inside
' this window, some only for UserMode "Admin", and closing asks for confirmation before ending the
' process.
Imports ODBCCLayer.CLayer
Imports LabBillInvoices
Partial Public Class FrmMainUser
    Inherits System.Windows.Forms.Form

#Region "patients summary"
    Public Sub loadpatients()
        ' Lists the picked day's bills, from midnight of that day up to, not including, midnight of
        ' the next. The month is written as a name so the # date literal cannot be read
        ' with day and month swapped. Example: tamt 500, damt 50, pamt 300, bank_amt 100 gives
        ' namt 450 and bamt 50.
        Dim gvrefDT As DataTable = getDataTable("select refno,rdate,pname & '('& page & ',' & left(psex,1) &')' as pnamet,dname,scode,tamt-damt as namt,pamt,tamt-(damt+pamt+bank_amt)  as bamt from patients where rdate >= #" & Format$(Dtp1.SelectionRange.Start, "dd-MMM-yyyy") & "# and rdate < #" & Format$(Dtp1.SelectionRange.Start.AddDays(1), "dd-MMM-yyyy") & "# order by rdate,refno")
        ' Binding the table shows the day's bills in the grid, and its row count becomes the
        ' number of bills for the day.
        GVRef.DataSource = gvrefDT
        LabTotBill.Text = gvrefDT.Rows.Count

        'clear bill summary
        Dim dbtabl As DataTable = DgvBill.DataSource
        If dbtabl IsNot Nothing Then
            ' Only the rows are removed, so the grid stays bound to the same table until the next
            ' loadtest binds a new one.
            dbtabl.Rows.Clear()
            LabRefDtTime.Text = ""
            LabSmplDate.Text = ""
            TxtAddr.Text = ""
            LabBillTotal.Text = ""
            TxtPAid.Text = ""
            LabBal.Text = ""
            LabStaff.Text = ""
        End If

        ' Counts QpatientsBill rows for the picked day with a between range whose start and end
        ' times are literal text in the format string, not the half-open range used for the grid.
        Dim ss As Object = getValue("select count(refno) from QpatientsBill where (rdate between #" & Format$(Dtp1.SelectionRange.Start, "dd-MMM-yyyy 00:00:00 tt") & "# and #" & Format$(Dtp1.SelectionRange.Start, "dd-MMM-yyyy 23:59:59 tt") & "#)")
        If Not ss Is Nothing Then
            ' A count is shown with no decimals, e.g. 7 gives "7"; if getValue returns Nothing the
            ' label shows "0.00".
            LabTotTest.Text = Format$(Val(ss), "#0")
        Else
            LabTotTest.Text = "0.00"
        End If

        ' Same count, limited to rows whose ruser is 'Nil', and shown as pending results.
        ss = getValue("select count(refno) from QpatientsBill where (rdate between #" & Format$(Dtp1.SelectionRange.Start, "dd-MMM-yyyy 00:00:00 tt") & "# and #" & Format$(Dtp1.SelectionRange.Start, "dd-MMM-yyyy 23:59:59 tt") & "#) and ruser='Nil'")
        If Not ss Is Nothing Then
            LabResPending.Text = Format$(Val(ss), "#0")
        Else
            LabResPending.Text = "0.00"
        End If

        ' Has no date filter, so this is the unpaid balance summed over every patients row.
        ' "#00.00" pads to two whole digits, e.g. 5 gives "05.00".
        ss = getValue("select sum(tamt-(damt+pamt+bank_amt)) as bamt from patients ")
        If Not ss Is Nothing Then
            LabGrossDue.Text = Format$(Val(ss), "#00.00")
        Else
            LabGrossDue.Text = "0.00"
        End If

        ' The same balance sum, limited to bills dated on the picked day.
        ss = getValue("select sum(tamt-(damt+pamt+bank_amt)) as bamt from patients where (rdate between #" & Format$(Dtp1.SelectionRange.Start, "dd-MMM-yyyy 00:00:00 tt") & "# and #" & Format$(Dtp1.SelectionRange.Start, "dd-MMM-yyyy 23:59:59 tt") & "#)")
        If Not ss Is Nothing Then
            LabDayDue.Text = Format$(Val(ss), "#00.00")
        Else
            LabDayDue.Text = "0.00"
        End If

        ' The date literal has no time part, so edate matches only values at midnight of the
        ' picked day. This sums LabFees income taken with the CASH head.
        ss = getValue("select sum(incamt) from acc_entry where ahead='LabFees' AND ehead='CASH' AND (edate = #" & Format$(Dtp1.SelectionRange.Start, "dd-MMM-yyyy") & "#)")
        If Not ss Is Nothing Then
            LabBillCash.Text = Format$(Val(ss), "#0.00")
        Else
            LabBillCash.Text = "0.00"
        End If

        ' Any head other than CASH counts as bank for LabFees income.
        ss = getValue("select sum(incamt) from acc_entry where ahead='LabFees' AND ehead<>'CASH' AND (edate = #" & Format$(Dtp1.SelectionRange.Start, "dd-MMM-yyyy") & "#)")
        If Not ss Is Nothing Then
            LabBillBank.Text = Format$(Val(ss), "#0.00")
        Else
            LabBillBank.Text = "0.00"
        End If

        ' LabFees income for the day under every head, shown as the total billed collection.
        ss = getValue("select sum(incamt) from acc_entry where ahead='LabFees' AND (edate = #" & Format$(Dtp1.SelectionRange.Start, "dd-MMM-yyyy") & "#)")
        If Not ss Is Nothing Then
            LabTotBColl.Text = Format$(Val(ss), "#0.00")
        Else
            LabTotBColl.Text = "0.00"
        End If

        ' Income booked under 'LabFees(Balance)' is money received later against earlier bills,
        ' split here by the CASH head in the same way as above.
        ss = getValue("select sum(incamt) from acc_entry where ahead='LabFees(Balance)' AND ehead='CASH' AND (edate = #" & Format$(Dtp1.SelectionRange.Start, "dd-MMM-yyyy") & "#)")
        If Not ss Is Nothing Then
            LabRecCash.Text = Format$(Val(ss), "#0.00")
        Else
            LabRecCash.Text = "0.00"
        End If


        ss = getValue("select sum(incamt) from acc_entry where ahead='LabFees(Balance)' AND ehead<>'CASH' AND (edate = #" & Format$(Dtp1.SelectionRange.Start, "dd-MMM-yyyy") & "#)")
        If Not ss Is Nothing Then
            LabRecBank.Text = Format$(Val(ss), "#0.00")
        Else
            LabRecBank.Text = "0.00"
        End If

        ss = getValue("select sum(incamt) from acc_entry where ahead='LabFees(Balance)' AND (edate = #" & Format$(Dtp1.SelectionRange.Start, "dd-MMM-yyyy") & "#)")
        If Not ss Is Nothing Then
            LabTotRColl.Text = Format$(Val(ss), "#0.00")
        Else
            LabTotRColl.Text = "0.00"
        End If


        ' The totals are worked from the label texts filled above, so these lines must stay after
        ' those queries. Example: LabRecCash 200.00 and LabBillCash 1000.00 give 1200.00.
        LabTotCash.Text = Format$(Val(LabRecCash.Text) + Val(LabBillCash.Text), "#0.00")
        LabTotBank.Text = Format$(Val(LabRecBank.Text) + Val(LabBillBank.Text), "#0.00")
        LabTotColl.Text = Format$(Val(LabTotBColl.Text) + Val(LabTotRColl.Text), "#0.00")
        ' Reads the last_backup row of datetable and shows its value as is.
        ss = getValue("select date_value from datetable where date_type='last_backup'")
        If Not ss Is Nothing Then
            Label26.Text = "Last Back up: " & ss
        Else
            Label26.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' This needs GVRef.CurrentRow to be set. Its RefNo cell is used as the bill reference.
    ''' </summary>
    Public Sub loadtest()
        ' Single quotes in the reference are doubled so that the value stays inside the SQL string
        ' literal.
        Dim refdt As DataTable = getDataTable("select * from patients where refno='" & Replace(Convert.ToString(GVRef.CurrentRow.Cells("RefNo").Value), "'", "''") & "'")
        ' If no patients row matches, the labels and the bill grid keep what they showed before.
        If refdt.Rows.Count > 0 Then
            LabRefDtTime.Text = Format$(refdt.Rows(0).Item("rdate"), "dd-MMM-yy : hh:mm tt")
            LabSmplDate.Text = Format$(refdt.Rows(0).Item("sdate"), "dd-MMM-yy : hh:mm tt")
            TxtAddr.Text = refdt.Rows(0).Item("paddr")
            ' Example: tamt 1200, damt 200, pamt 600, bank_amt 150 gives a bill total of 1000.00,
            ' a paid amount of 750.00 and a balance of 250.00.
            LabBillTotal.Text = Format$(Val(refdt.Rows(0).Item("tamt")) - Val(refdt.Rows(0).Item("damt")), "#0.00")
            TxtPAid.Text = Format$(Val(refdt.Rows(0).Item("pamt")) + Val(refdt.Rows(0).Item("bank_amt")), "#0.00")
            ' The balance is worked from the two label texts just set, so this line must come
            ' after them.
            LabBal.Text = Format$(Val(LabBillTotal.Text) - Val(TxtPAid.Text), "#0.00")
            LabStaff.Text = refdt.Rows(0).Item("scode")

            ' The bill lines are read from bill_det, where billno holds the same reference, in
            ' slno order. The new table replaces the grid's source, and loadpatients later empties
            ' its rows.
            Dim Dt As DataTable = getDataTable("select slno,iname,scode from bill_det where billno='" & Replace(Convert.ToString(GVRef.CurrentRow.Cells("RefNo").Value), "'", "''") & "' order by slno")
            DgvBill.DataSource = Dt
        End If

    End Sub


#End Region

#Region "Common code for Billinng and result"

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Application.Exit()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As Form
        ' MdiChildren returns an array, so closing each child inside the loop does not disturb the
        ' enumeration.
        For Each frm In Me.MdiChildren
            frm.Close()
        Next
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' End stops the process at once, without raising any further close events.
        If MsgBox("Do you want exit ", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exit") = MsgBoxResult.Yes Then
            End
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the user label each time this window is activated, so it follows the current
    ''' UserName and UserMode.
    ''' </summary>
    Private Sub FrmMainUser_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.Label8.Text = UserName & "(" & UserMode & ")"
    End Sub

    Private Sub FrmMainUser_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub


    ''' <summary>
    ''' Yes ends the process through End. No cancels the close and keeps the window open.
    ''' </summary>
    Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If MsgBox("Do you want exit ", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exit") = MsgBoxResult.Yes Then
            End
        Else
            e.Cancel = True
        End If
    End Sub
#End Region

#Region "Obratec Billing"

    Private Sub LabTestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabTestToolStripMenuItem.Click
        ' Any mode other than exactly "Admin" is refused before the form is created.
        If UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        Dim frm As FrmTestBillItems
        frm = New FrmTestBillItems
        ' A new instance opens on each click, as a child inside this window.
        frm.MdiParent = Me
        frm.Show()
    End Sub
    Private Sub NewRefToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewRefToolStripMenuItem.Click
        Dim frm As FrmNewPatient
        frm = New FrmNewPatient
        frm.MdiParent = Me
        frm.Show()
    End Sub
    Private Sub DoctorWiseSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As FrmReports
        frm = New FrmReports
        ' MyType is set before setup_Form is called, and the same order is used in each FrmReports
        ' handler below.
        frm.MyType = FrmReports.FrmRecPayViewType.DrReport
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub
    Private Sub ViewBillSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewBillSummaryToolStripMenuItem.Click
        Dim frm As FrmReports
        frm = New FrmReports
        frm.MyType = FrmReports.FrmRecPayViewType.BillSummary
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub
    Private Sub DepartmentWiseSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As FrmReports
        frm = New FrmReports
        frm.MyType = FrmReports.FrmRecPayViewType.DeptReports
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub
    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As FrmReports
        frm = New FrmReports
        frm.MyType = FrmReports.FrmRecPayViewType.DeptNetColl
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub
    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As FrmReports
        frm = New FrmReports
        frm.MyType = FrmReports.FrmRecPayViewType.DeptSummary
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub
    Private Sub TestWiseSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestWiseSummaryToolStripMenuItem.Click
        If UserMode <> "Admin" Then
            MsgBox("No permission, Contact Admin", MsgBoxStyle.Exclamation, "Sorry")
            Exit Sub
        End If
        Dim frm As FrmReports
        frm = New FrmReports
        frm.MyType = FrmReports.FrmRecPayViewType.TestRepots
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub
    Private Sub UserSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        Dim frm As FrmUserSettings
        frm = New FrmUserSettings
        frm.MdiParent = Me
        frm.Show()
    End Sub
    Private Sub FrmMainUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' initHeads runs before setup, and setup ends by loading the day's figures, so both are
        ' ready when the form first appears.
        initHeads()
        setup()
    End Sub
    Sub setup()
        Me.Text = appname & " - Medical Laboratory Management Software"
        ' Admin shows everything. Lab hides Panel5 and the two buttons but leaves MenuAnalys
        ' unchanged. Any other mode hides MenuAnalys and shows the panel and buttons.
        If UserMode = "Admin" Then
            MenuAnalys.Visible = True
            Panel5.Visible = True
            Button18.Visible = True
            Button19.Visible = True
        Else
            If UserMode = "Lab" Then
                Panel5.Visible = False
                Button18.Visible = False
                Button19.Visible = False
            Else
                MenuAnalys.Visible = False
                Panel5.Visible = True
                Button18.Visible = True
                Button19.Visible = True
            End If
        End If
        ' The single sys_uid value is shown in brackets after the company name.
        Dim uid As String = getValue("select sys_uid from sys_tab")
        Me.LabCName.Text = CompName & " (" & uid & ")"
        Me.Label8.Text = UserName & " (" & UserMode & ")"
        ' Allowing only one selected day makes SelectionRange.Start the only date that
        ' loadpatients uses.
        Dtp1.MaxSelectionCount = 1
        Dtp1.TodayDate = Date.Today
        ' These labels are set once here and are not refreshed by loadpatients.
        Me.Label9.Text = Format$(Dtp1.SelectionStart, "dd-MMM-yyyy")
        Me.Label4.Text = Format$(Date.Now, "hh:mm tt")

        ' Runs after the calendar is set up, so the first summary is for the calendar's selected
        ' day.
        loadpatients()
    End Sub
#End Region

#Region "Acounts"

    Private Sub CreateItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateItemsToolStripMenuItem.Click
        Dim frm As FrmAccHeads
        frm = New FrmAccHeads
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub EntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntryToolStripMenuItem.Click
        Dim frm As FrmAccEntry
        frm = New FrmAccEntry
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub ViewDeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDeleteToolStripMenuItem.Click
        Dim frm As FrmAccEView = New FrmAccEView()
        ' setUpFrom selects the view mode before the form is shown.
        frm.setUpFrom(AccViewType.DeleteEntry)
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub SummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SummaryToolStripMenuItem.Click
        Dim frm As FrmAccEView = New FrmAccEView()
        frm.setUpFrom(AccViewType.PRSummary)
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub GroupSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupSummaryToolStripMenuItem.Click
        Dim frm As FrmAccEView = New FrmAccEView()
        frm.setUpFrom(AccViewType.GroupSummary)
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub RemoveDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If

    End Sub

    Private Sub ViewLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
    End Sub
    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The login dialog opens modally, and its Tag "switch" is set before ShowDialog.
        Dim fm As FrmLogin = New FrmLogin()
        fm.Text = "Switch user"
        fm.Tag = "switch"
        fm.ShowDialog()
    End Sub

    Private Sub ResultDueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


#End Region

#Region "Acc New"

    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        Dim frm As FrmReceiptEntry
        ' A new receipt entry form opens as a child of this window, with no mode check.
        frm = New FrmReceiptEntry
        frm.MdiParent = Me
        frm.Show()
    End Sub
#End Region

#Region "Product"


    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub ProductsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
#End Region


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("sdnnn")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("fff")

    End Sub

    Private Sub UserBillingEntriesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserBillingEntriesToolStripMenuItem.Click
        Dim frm As FrmReports
        frm = New FrmReports
        ' Opens with no admin check, unlike the test-wise summary.
        frm.MyType = FrmReports.FrmRecPayViewType.UserBilling
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()

    End Sub

    Private Sub UserResultEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserResultEntryToolStripMenuItem.Click
        Dim frm As FrmReports
        frm = New FrmReports
        frm.MyType = FrmReports.FrmRecPayViewType.UserResult
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub

    ''' <summary>
    ''' The same admin check is made here, but this handler opens the settings form as a modal
    ''' dialog rather than as a child window.
    ''' </summary>
    Private Sub UserSettingsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserSettingsToolStripMenuItem1.Click
        If UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        Dim frm As FrmUserSettings
        frm = New FrmUserSettings
        frm.ShowDialog()
    End Sub

    Private Sub UserLogDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserLogDetailsToolStripMenuItem.Click

    End Sub

    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Same admin check and message as the test-wise summary. On success it opens the same form
        ' as the LabTest menu item.
        If UserMode <> "Admin" Then
            MsgBox("No permission, Contact Admin", MsgBoxStyle.Exclamation, "Sorry")
            Exit Sub
        End If
        Dim frm As FrmTestBillItems
        frm = New FrmTestBillItems
        frm.MdiParent = Me
        frm.Show()
    End Sub


End Class
