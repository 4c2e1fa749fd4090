' The main MDI window with a day dashboard for referrals, billing and collections. On Load,
' AccData.initHeads runs, then setup sets the title and role-based visibility, fixes the calendar
' to single-day selection and calls loadpatients. loadpatients fills the referral grid and the
' day's counts, dues and collection totals for the day picked in Dtp1. loadtest fills the detail
' labels and bill-item grid for the current GVRef row, and loadpatients blanks those details again
' when it reloads. The remaining handlers open child forms inside this window, some only when
' UserMode is "Admin", or end the process.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only Dtp1.SelectionRange.Start. It fills the referral grid first, then two test
    ''' counts, then two dues, then six LabFees collection figures, and finally three combined
    ''' totals worked out from the label text. Each scalar query falls back to a fixed string when
    ''' getValue returns Nothing.
    ''' </summary>
    Public Sub loadpatients()
        Dim dt, dtx As DataTable
        Dim obj As Object
        ' Loads the day's referrals for the day picked in Dtp1. The window runs from that day's
        ' midnight up to, not including, the next midnight. bamt
        ' is the balance still owed. For example, tamt 1000, damt 100, pamt 500 and bank_amt 200
        ' give namt 900 and bamt 200.
        dt = ODBCCLayer.CLayer.getDataTable("select refno,rdate,pname & '('& page & ',' & left(psex,1) &')' as pnamet,dname,scode,tamt-damt as namt,pamt,tamt-(damt+pamt+bank_amt)  as bamt from patients where rdate >= #" & Format(Dtp1.SelectionRange.Start, "dd-MMM-yyyy") & "# and rdate < #" & Format(Dtp1.SelectionRange.Start.AddDays(1), "dd-MMM-yyyy") & "# order by rdate,refno")
        ' The bill count is the number of referral rows the grid query returned.
        LabTotBill.Text = dt.Rows.Count
        ' DgvBill holds the bill-item table set by loadtest. Emptying it and blanking the detail
        ' labels keeps the previous patient's bill from showing against a new day. If DgvBill has
        ' no table yet, the labels are left as they are.
        dtx = DgvBill.DataSource
        If Not dtx Is Nothing Then
            dtx.Rows.Clear()
            LabRefDtTime.Text = ""
            LabSmplDate.Text = ""
            TxtAddr.Text = ""
            LabBillTotal.Text = ""
            TxtPAid.Text = ""
            LabBal.Text = ""
            LabStaff.Text = ""
        End If
        GVRef.DataSource = dt
        ' Counts rows in QpatientsBill whose rdate falls from 00:00:00 to 23:59:59 of the selected
        ' day, an inclusive range rather than the half-open window used for the grid.
        obj = ODBCCLayer.CLayer.getValue("select count(refno) from QpatientsBill where (rdate between #" & Format(Dtp1.SelectionRange.Start, "dd-MMM-yyyy 00:00:00 tt") & "# and #" & Format(Dtp1.SelectionRange.Start, "dd-MMM-yyyy 23:59:59 tt") & "#)")
        If Not obj Is Nothing Then
            ' "#0" shows the count as a whole number. The fallback text on Nothing is a fixed
            ' "0.00".
            LabTotTest.Text = Format(Val(obj), "#0")
        Else
            LabTotTest.Text = "0.00"
        End If
        ' The same day count as above, limited to rows whose ruser is 'Nil'.
        obj = ODBCCLayer.CLayer.getValue("select count(refno) from QpatientsBill where (rdate between #" & Format(Dtp1.SelectionRange.Start, "dd-MMM-yyyy 00:00:00 tt") & "# and #" & Format(Dtp1.SelectionRange.Start, "dd-MMM-yyyy 23:59:59 tt") & "#) and ruser='Nil'")
        If Not obj Is Nothing Then
            LabResPending.Text = Format(Val(obj), "#0")
        Else
            LabResPending.Text = "0.00"
        End If
        ' The gross due has no date filter. It sums the same balance formula,
        ' tamt-(damt+pamt+bank_amt), over every patient row.
        obj = ODBCCLayer.CLayer.getValue("select sum(tamt-(damt+pamt+bank_amt)) as bamt from patients ")
        If Not obj Is Nothing Then
            ' "#00.00" pads to at least two integer digits, so a sum of 5 shows as "05.00".
            LabGrossDue.Text = Format(Val(obj), "#00.00")
        Else
            LabGrossDue.Text = "0.00"
        End If
        ' The same balance sum as the gross due, limited to the selected day.
        obj = ODBCCLayer.CLayer.getValue("select sum(tamt-(damt+pamt+bank_amt)) as bamt from patients where (rdate between #" & Format(Dtp1.SelectionRange.Start, "dd-MMM-yyyy 00:00:00 tt") & "# and #" & Format(Dtp1.SelectionRange.Start, "dd-MMM-yyyy 23:59:59 tt") & "#)")
        If Not obj Is Nothing Then
            LabDayDue.Text = Format(Val(obj), "#00.00")
        Else
            LabDayDue.Text = "0.00"
        End If

        ' The LabFees head is split by ehead: 'CASH' goes to the cash label and any other ehead
        ' goes to the bank label. edate is compared for equality with the day's date literal, so
        ' an entry matches only when its edate equals that date exactly.
        obj = ODBCCLayer.CLayer.getValue("select sum(incamt) from acc_entry where ahead='LabFees' AND ehead='CASH' AND (edate = #" & Format(Dtp1.SelectionRange.Start, "dd-MMM-yyyy") & "#)")
        If Not obj Is Nothing Then
            LabBillCash.Text = Format(Val(obj), "#0.00")
        Else
            LabBillCash.Text = "0.00"
        End If
        obj = ODBCCLayer.CLayer.getValue("select sum(incamt) from acc_entry where ahead='LabFees' AND ehead<>'CASH' AND (edate = #" & Format(Dtp1.SelectionRange.Start, "dd-MMM-yyyy") & "#)")
        If Not obj Is Nothing Then
            LabBillBank.Text = Format(Val(obj), "#0.00")
        Else
            LabBillBank.Text = "0.00"
        End If
        ' The total applies no ehead filter. Rows whose ehead is null fail both the = and <>
        ' comparisons above but are counted here, so this total can exceed cash plus bank.
        obj = ODBCCLayer.CLayer.getValue("select sum(incamt) from acc_entry where ahead='LabFees' AND (edate = #" & Format(Dtp1.SelectionRange.Start, "dd-MMM-yyyy") & "#)")
        If Not obj Is Nothing Then
            LabTotBColl.Text = Format(Val(obj), "#0.00")
        Else
            LabTotBColl.Text = "0.00"
        End If

        ' The same cash, other and total split as above, for entries under the head
        ' 'LabFees(Balance)'.
        obj = ODBCCLayer.CLayer.getValue("select sum(incamt) from acc_entry where ahead='LabFees(Balance)' AND ehead='CASH' AND (edate = #" & Format(Dtp1.SelectionRange.Start, "dd-MMM-yyyy") & "#)")
        If Not obj Is Nothing Then
            LabRecCash.Text = Format(Val(obj), "#0.00")
        Else
            LabRecCash.Text = "0.00"
        End If

        obj = ODBCCLayer.CLayer.getValue("select sum(incamt) from acc_entry where ahead='LabFees(Balance)' AND ehead<>'CASH' AND (edate = #" & Format(Dtp1.SelectionRange.Start, "dd-MMM-yyyy") & "#)")
        If Not obj Is Nothing Then
            LabRecBank.Text = Format(Val(obj), "#0.00")
        Else
            LabRecBank.Text = "0.00"
        End If
        obj = ODBCCLayer.CLayer.getValue("select sum(incamt) from acc_entry where ahead='LabFees(Balance)' AND (edate = #" & Format(Dtp1.SelectionRange.Start, "dd-MMM-yyyy") & "#)")
        If Not obj Is Nothing Then
            LabTotRColl.Text = Format(Val(obj), "#0.00")
        Else
            LabTotRColl.Text = "0.00"
        End If

        ' The combined figures are parsed back from label text with Val, so every label they read
        ' must be set first. For example, LabRecCash "150.00" and LabBillCash "850.00" give
        ' "1000.00".
        LabTotCash.Text = Format(Val(LabRecCash.Text) + Val(LabBillCash.Text), "#0.00")
        LabTotBank.Text = Format(Val(LabRecBank.Text) + Val(LabBillBank.Text), "#0.00")
        ' The grand total adds the two head totals, not the cash and bank sums, so it keeps any
        ' null-ehead amounts those sums leave out.
        LabTotColl.Text = Format(Val(LabTotBColl.Text) + Val(LabTotRColl.Text), "#0.00")

        ' The backup value is joined to the text as returned, with no date formatting.
        obj = ODBCCLayer.CLayer.getValue("select date_value from datetable where date_type='last_backup'")
        If Not obj Is Nothing Then
            Label26.Text = "Last Back up: " & obj
        Else
            Label26.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Fills the bill detail pane from the patients row whose refno matches the selected grid row.
    ''' When no row matches, every detail label keeps its previous text and DgvBill is not rebound.
    ''' </summary>
    Public Sub loadtest()
        Dim dt, dtl As DataTable
        ' Needs a current row in GVRef. The bill number is its RefNo column; cell 0 is the time.
        dt = ODBCCLayer.CLayer.getDataTable("select * from patients where refno='" & GVRef.CurrentRow.Cells("RefNo").Value & "'")
        If dt.Rows.Count > 0 Then
            ' Both timestamps use the format "dd-MMM-yy : hh:mm tt", a 12-hour clock with an AM/PM
            ' marker.
            LabRefDtTime.Text = Format(dt.Rows(0).Item("rdate"), "dd-MMM-yy : hh:mm tt")
            LabSmplDate.Text = Format(dt.Rows(0).Item("sdate"), "dd-MMM-yy : hh:mm tt")
            TxtAddr.Text = dt.Rows(0).Item("paddr")
            ' The bill total is net of discount, and the paid figure includes the bank amount. For
            ' example, tamt 750 and damt 50 give "700.00". pamt 300 and bank_amt 100 give
            ' "400.00". The balance is then "300.00", read back from those two labels.
            LabBillTotal.Text = Format(Val(dt.Rows(0).Item("tamt")) - Val(dt.Rows(0).Item("damt")), "#0.00")
            TxtPAid.Text = Format(Val(dt.Rows(0).Item("pamt")) + Val(dt.Rows(0).Item("bank_amt")), "#0.00")
            LabBal.Text = Format(Val(LabBillTotal.Text) - Val(TxtPAid.Text), "#0.00")
            LabStaff.Text = dt.Rows(0).Item("scode")
            ' The bill items are matched on billno in bill_det, in slno order. This table becomes
            ' DgvBill's source, and loadpatients later empties its rows.
            dtl = ODBCCLayer.CLayer.getDataTable("select slno,iname,scode from bill_det where billno='" & GVRef.CurrentRow.Cells("RefNo").Value & "' order by slno")
            DgvBill.DataSource = dtl
        End If
    End Sub
    ''' <summary>
    ''' Application.Exit closes the open forms through their normal closing path, unlike the End
    ''' statement used by the other exit handlers.
    ''' </summary>
    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.Exit()
    End Sub
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Closes each MDI child in turn. MdiChildren returns an array, so closing forms during the
    ''' loop does not change the sequence being walked.
    ''' </summary>
    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ff As Form
        For Each ff In Me.MdiChildren
            ff.Close()
        Next
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' End stops the process at once, without raising the closing events of any form.
        If MsgBox("Do you want exit ", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exit") = MsgBoxResult.Yes Then
            End
        End If
    End Sub
    ''' <summary>
    ''' Refreshes the user label every time this window regains focus, so a user change made in a
    ''' modal dialog shows once that dialog closes.
    ''' </summary>
    Private Sub FrmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Label8.Text = ODBCCLayer.CLayer.UserName & "(" & ODBCCLayer.CLayer.UserMode & ")"
    End Sub

    Private Sub FrmMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

    End Sub

    Private Sub FrmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' Any close of this window ends the whole process, whether Dispose succeeds or throws. The
    ''' exception message is shown before End runs.
    ''' </summary>
    Private Sub Form_FormClosing(ByVal sender As Object, _
   ByVal e As System.Windows.Forms.FormClosingEventArgs) _
   Handles Me.FormClosing
        Try
            Me.Dispose()
            End
        Catch ex As Exception
            MsgBox("Message: " & ex.Message)
            End
        End Try
    End Sub
    Private Sub LabTestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabTestToolStripMenuItem.Click
        ' Only UserMode "Admin" may open the test bill items form. Every other mode gets a message
        ' and returns.
        If ODBCCLayer.CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        ' A new instance is created on each click, so several copies can be open inside this
        ' window.
        Dim ff As New FrmTestBillItems
        ff.MdiParent = Me
        ff.Show()


    End Sub

    Private Sub NewRefToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewRefToolStripMenuItem.Click

        Dim ff As New FrmNewPatient
        ff.MdiParent = Me
        ff.Show()
    End Sub

    ''' <summary>
    ''' The report kind is chosen by setting MyType, then setup_Form runs, and only then is the form
    ''' attached and shown as an MDI child.
    ''' </summary>
    Private Sub DoctorWiseSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ff As New FrmReports
        ff.MyType = FrmReports.FrmRecPayViewType.DrReport
        ff.setup_Form()
        ff.MdiParent = Me
        ff.Show()
    End Sub

    Private Sub ViewBillSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ff As New FrmReports
        ff.MyType = FrmReports.FrmRecPayViewType.UserBillSummary
        ff.setup_Form()
        ff.MdiParent = Me
        ff.Show()
    End Sub

    Private Sub DepartmentWiseSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ff As New FrmReports
        ff.MyType = FrmReports.FrmRecPayViewType.DeptReports
        ff.setup_Form()
        ff.MdiParent = Me
        ff.Show()
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ff As New FrmReports
        ff.MyType = FrmReports.FrmRecPayViewType.DeptNetColl
        ff.setup_Form()
        ff.MdiParent = Me
        ff.Show()
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ff As New FrmReports
        ff.MyType = FrmReports.FrmRecPayViewType.DeptSummary
        ff.setup_Form()
        ff.MdiParent = Me
        ff.Show()
    End Sub

    ''' <summary>
    ''' Test reports are limited to Admin. The other report handlers in this window make no role
    ''' check.
    ''' </summary>
    Private Sub TestWiseSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestWiseSummaryToolStripMenuItem.Click
        If ODBCCLayer.CLayer.UserMode <> "Admin" Then
            MsgBox("No permission, Contact Admin", MsgBoxStyle.Exclamation, "Sorry")
            Exit Sub
        End If
        Dim ff As New FrmReports
        ff.MyType = FrmReports.FrmRecPayViewType.TestRepots
        ff.setup_Form()
        ff.MdiParent = Me
        ff.Show()
    End Sub


    Private Sub UserSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ODBCCLayer.CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        Dim ff As New FrmUserSettings
        ff.MdiParent = Me
        ff.Show()
    End Sub

    ''' <summary>
    ''' initHeads runs before setup, and setup ends by calling loadpatients, so the dashboard is
    ''' filled when the window first appears.
    ''' </summary>
    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AccData.initHeads()
        setup()

    End Sub
    ''' <summary>
    ''' Shows the last backup date, in red when it is before today and in blue when it is today or
    ''' later. For example, a value from yesterday turns red. If the query throws or returns
    ''' Nothing, the label turns red with a fixed notice.
    ''' </summary>
    Sub xload_backup_data()

        Dim obj As Object
        Try
            obj = ODBCCLayer.CLayer.getValue("select date_value from datetable where date_type='last_backup'")

        Catch ex As Exception
            obj = Nothing
        End Try
        If Not obj = Nothing Then
            ' obj is an Object here, so the comparison with Today is resolved at run time and
            ' needs a value that converts to a date.
            If obj < Today Then
                Label26.ForeColor = Color.Red
            Else
                Label26.ForeColor = Color.Blue
            End If

            Label26.Text = "Last Back up on " & Format(obj, "dd-MM-yyyy")
        Else
            Label26.ForeColor = Color.Red
            Label26.Text = "Invalid/empty Backup date"
        End If

    End Sub

    ''' <summary>
    ''' Sets up the window once per load. It applies role-based visibility, shows the company and
    ''' user, and ends with loadpatients for the calendar's current day.
    ''' </summary>
    Sub setup()
        Me.Text = obratec.ObratecGlobals.appname & " - Medical Laboratory Management Software"
        ' Admin sees the analysis menu, Panel5 and Buttons 18 and 19. Lab hides the panel and both
        ' buttons but leaves MenuAnalys as it is. Every other mode hides only the menu.
        If ODBCCLayer.CLayer.UserMode = "Admin" Then
            MenuAnalys.Visible = True
            Panel5.Visible = True
            Button18.Visible = True
            Button19.Visible = True
        ElseIf ODBCCLayer.CLayer.UserMode = "Lab" Then
            Panel5.Visible = False
            Button18.Visible = False
            Button19.Visible = False
        Else
            MenuAnalys.Visible = False
            Panel5.Visible = True
            Button18.Visible = True
            Button19.Visible = True
        End If
        Dim hctno As String
        ' The sys_uid value from sys_tab is shown after the company name as its ID.
        hctno = ODBCCLayer.CLayer.getValue("select sys_uid from sys_tab")
        LabCName.Text = ODBCCLayer.CLayer.CompName & " (ID: " & hctno & ")"
        Label8.Text = ODBCCLayer.CLayer.UserName & " (" & ODBCCLayer.CLayer.UserMode & ")"

        ' Allowing only one selected day makes SelectionRange.Start the single date that
        ' loadpatients queries.
        Dtp1.MaxSelectionCount = 1
        Dtp1.TodayDate = Date.Today
        Label9.Text = Format(Dtp1.SelectionStart, "dd-MMM-yyyy")
        ' The time label is set once here and is not updated by this code.
        Label4.Text = Format(Date.Now, "hh:mm tt")
        loadpatients()

    End Sub

    Private Sub CreateItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateItemsToolStripMenuItem.Click
        Dim ff As New FrmAccHeads
        ff.MdiParent = Me
        ff.Show()

    End Sub

    Private Sub EntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntryToolStripMenuItem.Click
        Dim ff As New FrmAccEntry
        ff.MdiParent = Me
        ff.Show()
    End Sub

    ''' <summary>
    ''' The view kind is passed through setUpFrom before the form is attached and shown.
    ''' </summary>
    Private Sub ViewDeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDeleteToolStripMenuItem.Click
        Dim ff As New FrmAccEView
        ff.setUpFrom(AccViewType.DeleteEntry)

        ff.MdiParent = Me
        ff.Show()
    End Sub

    Private Sub SummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SummaryToolStripMenuItem.Click
        Dim ff As New FrmAccEView
        ff.setUpFrom(AccViewType.PRSummary)
        ff.MdiParent = Me
        ff.Show()

    End Sub

    Private Sub GroupSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupSummaryToolStripMenuItem.Click
        Dim ff As New FrmAccEView
        ff.setUpFrom(AccViewType.GroupSummary)
        ff.MdiParent = Me
        ff.Show()

    End Sub

    Private Sub RemoveDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ODBCCLayer.CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If

    End Sub

    Private Sub ViewLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ODBCCLayer.CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The login form is shown modally with Tag "switch", blocking this window until it closes.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ff As New FrmLogin
        ff.Text = "Switch user"
        ff.Tag = "switch"
        ff.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        Dim ff As New FrmReceiptEntry
        ff.MdiParent = Me
        ff.Show()

    End Sub

    ''' <summary>
    ''' After the Admin check, Panel2 and Panel6 are hidden before the bill items form is shown.
    ''' </summary>
    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ODBCCLayer.CLayer.UserMode <> "Admin" Then
            MsgBox("No permission, Contact Admin", MsgBoxStyle.Exclamation, "Sorry")
            Exit Sub
        End If
        Panel2.Visible = False
        Dim ff As New FrmTestBillItems
        ff.MdiParent = Me
        Panel6.Visible = False
        ff.Show()
    End Sub

    ''' <summary>
    ''' Reuses an open FrmNewPatient child if there is one, taking the last one found, and creates a
    ''' new form only when none is open. The menu item for the same form always creates a new
    ''' instance.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim ff As Form = Nothing
        Dim ky As Form
        For Each ky In Me.MdiChildren
            If TypeOf ky Is FrmNewPatient Then
                ff = ky
            End If
        Next
        If ff Is Nothing Then
            ff = New FrmNewPatient
        End If
        ff.MdiParent = Me
        ff.Show()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ff As New FrmResults
        ff.MdiParent = Me
        ff.Show()
    End Sub

    ''' <summary>
    ''' This opens the user settings form as a modal dialog, not as an MDI child as the menu handler
    ''' does.
    ''' </summary>
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ff As New FrmUserSettings
        ff.ShowDialog()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If MsgBox("Do you want exit ", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exit") = MsgBoxResult.Yes Then
            End
        End If
    End Sub

    ''' <summary>
    ''' Button6 and Button14 share this handler and both show the splash form modally.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click, Button14.Click
        Dim ff As New FrmSpalsh
        ff.ShowDialog()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim ff As New FrmReceiptEntry
        ff.MdiParent = Me
        ff.Show()

    End Sub

    Private Sub DoctorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoctorsToolStripMenuItem.Click
        Dim ff As New FrmDoctors
        ff.MdiParent = Me
        ff.Show()

    End Sub

    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ff As New FrmReports
        ff.MyType = FrmReports.FrmRecPayViewType.DrDeptReport
        ff.setup_Form()
        ff.MdiParent = Me
        ff.Show()
    End Sub

    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ff As New FrmReports
        ff.MyType = FrmReports.FrmRecPayViewType.DrLabXrayECG
        ff.setup_Form()
        ff.MdiParent = Me
        ff.Show()
    End Sub

    ''' <summary>
    ''' Button9 and Button10 both route to this empty handler, so clicking them does nothing here.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click, Button10.Click

    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        If MsgBox("Do you want exit ", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exit") = MsgBoxResult.Yes Then
            End
        End If
    End Sub

    ''' <summary>
    ''' Opens the same doctor report kind as DoctorWiseSummaryToolStripMenuItem_Click, through a
    ''' different menu item.
    ''' </summary>
    Private Sub DoctorReferenceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoctorReferenceToolStripMenuItem.Click
        Dim ff As New FrmReports
        ff.MyType = FrmReports.FrmRecPayViewType.DrReport
        ff.setup_Form()
        ff.MdiParent = Me
        ff.Show()
    End Sub

    Private Sub DoctorReferenceDeptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoctorReferenceDeptToolStripMenuItem.Click
        Dim ff As New FrmReports
        ff.MyType = FrmReports.FrmRecPayViewType.DrDeptReport
        ff.setup_Form()
        ff.MdiParent = Me
        ff.Show()
    End Sub

    Private Sub DoctorReferenceLabCardioXRayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoctorReferenceLabCardioXRayToolStripMenuItem.Click
        Dim ff As New FrmReports
        ff.MyType = FrmReports.FrmRecPayViewType.DrLabXrayECG
        ff.setup_Form()
        ff.MdiParent = Me
        ff.Show()
    End Sub

    Private Sub DepartmentWiseTestDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepartmentWiseTestDetailsToolStripMenuItem.Click
        Dim ff As New FrmReports
        ff.MyType = FrmReports.FrmRecPayViewType.DeptReports
        ff.setup_Form()
        ff.MdiParent = Me
        ff.Show()
    End Sub

    Private Sub DepartmentWiseTestSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepartmentWiseTestSummaryToolStripMenuItem.Click
        Dim ff As New FrmReports
        ff.MyType = FrmReports.FrmRecPayViewType.DeptSummary
        ff.setup_Form()
        ff.MdiParent = Me
        ff.Show()
    End Sub

End Class
