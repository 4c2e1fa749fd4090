' Acts as the main MDI window's dashboard, turning button and menu clicks into child forms: entry
' and report screens open as MDI children, while settings, about, login, backup and lab dialogs
' open modally. Report items create an FrmReports, set its MyType, call setup_Form and then show
' it; several admin items first check ODBCCLayer.CLayer.UserMode and stop for anyone but "Admin".
' A home panel (Panel2) is paired with CheckBox1 and is only shown while no MDI child is active;
' opening a child hides it again. The patient grid GVRef feeds loadtest and the bill grid DgvBill,
' and the selected refno and iname are passed on to the results, billing and receipt forms. The
' Dtp1 calendar and Label9 pick the day whose patients loadpatients reloads.
Imports Microsoft.Office.Interop
Partial Public Class FrmMainUser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reuses an FrmNewPatient that is already open as a child rather than opening a second one; if
    ''' several are open, the loop keeps the last match in MdiChildren order, and a new form is
    ''' created only when none matches.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim frm As Form = Nothing
        For Each FRMCHLD As Form In Me.MdiChildren
            If TypeOf FRMCHLD Is FrmNewPatient Then
                frm = FRMCHLD
            End If
        Next
        If frm Is Nothing Then
            frm = New FrmNewPatient
        End If
        ' A reused child gets the same parent again, and Show brings it into view, so the same two
        ' lines serve both the reused form and the new one.
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' A new FrmResults is created on every click, so repeated clicks leave several results
        ' windows open side by side.
        Dim par As New FrmResults

        par.MdiParent = Me
        par.Show()

    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ff As New FrmUserSettings
        ff.ShowDialog()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' End stops the process at once, without raising the closing events that Close would, so
        ' no FormClosing handler of this form or its children runs.
        If MsgBox("Do you want exit ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exit") = MsgBoxResult.Yes Then
            End
        End If
    End Sub


    ''' <summary>
    ''' One handler serves both Button6 and Button14; ShowDialog keeps this window blocked until the
    ''' dialog is closed.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click, Button14.Click
        Dim fab As New FrmSpalsh
        fab.ShowDialog()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim fad As New FrmReceiptEntry
        fad.MdiParent = Me
        fad.Show()
    End Sub

    Private Sub DoctorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoctorsToolStripMenuItem.Click

        Dim fad As New FrmDoctors
        fad.MdiParent = Me

        fad.Show()
    End Sub

    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New FrmReports
        ' MyType is assigned before setup_Form is called, and the form is attached to this window
        ' only afterwards; every report launcher in this class keeps that order.
        frm.MyType = FrmReports.FrmRecPayViewType.DrDeptReport
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New FrmReports
        frm.MyType = FrmReports.FrmRecPayViewType.DrLabXrayECG
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub ToolStripMenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem17.Click
        Dim frm As New FrmReports
        frm.MyType = FrmReports.FrmRecPayViewType.UserBillSummary
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
        Dim frm As New FrmReports
        frm.MyType = FrmReports.FrmRecPayViewType.UserResultSummary
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click, Button10.Click

        ' The login form is reused for switching user; its caption and Tag are set before
        ' ShowDialog, so both are already in place when the dialog loads.
        Dim fad As New FrmLogin
        fad.Text = "Switch user"
        fad.Tag = "switch"
        fad.ShowDialog()
    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        If MsgBox("Do you want exit ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exit") = MsgBoxResult.Yes Then
            End
        End If
    End Sub

    Private Sub DoctorReferenceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoctorReferenceToolStripMenuItem.Click
        Dim frm As New FrmReports
        frm.MyType = FrmReports.FrmRecPayViewType.DrReport
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub DoctorReferenceDeptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoctorReferenceDeptToolStripMenuItem.Click
        Dim frm As New FrmReports
        frm.MyType = FrmReports.FrmRecPayViewType.DrDeptReport
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub DoctorReferenceLabCardioXRayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoctorReferenceLabCardioXRayToolStripMenuItem.Click
        Dim frm As New FrmReports
        frm.MyType = FrmReports.FrmRecPayViewType.DrLabXrayECG
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub DepartmentWiseTestDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepartmentWiseTestDetailsToolStripMenuItem.Click
        Dim frm As New FrmReports
        frm.MyType = FrmReports.FrmRecPayViewType.DeptReports
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub DepartmentWiseTestSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepartmentWiseTestSummaryToolStripMenuItem.Click
        Dim frm As New FrmReports
        frm.MyType = FrmReports.FrmRecPayViewType.DeptSummary
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub DepartmentWiseNetCollectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepartmentWiseNetCollectionToolStripMenuItem.Click
        Dim frm As New FrmReports
        frm.MyType = FrmReports.FrmRecPayViewType.DeptNetColl
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Any UserMode other than the string "Admin" gets the warning and returns before the
        ' settings dialog is created.
        If ODBCCLayer.CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        Dim ff As New FrmUserSettings
        ff.ShowDialog()
    End Sub

    Private Sub BackUpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        Dim frm As New FrmReports
        frm.MyType = FrmReports.FrmRecPayViewType.DrLabXrayECGRef
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub ProductRegistrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New xFrmProductKey
        frm.ShowDialog()
    End Sub

    Private Sub FrmMainUser_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MdiChildActivate
        ' Opening or activating any child hides the home panel; unchecking CheckBox1 raises
        ' CheckedChanged, which only changes Panel2 while no child is active, so the panel stays
        ' hidden here.
        Panel2.Visible = False
        CheckBox1.Checked = False
        CheckBox1.Text = "Home Page"
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The checkbox drives the home panel only with no child active; with a child open,
        ' checking it changes nothing until the children are closed.
        If ActiveMdiChild Is Nothing Then
            Panel2.Visible = CheckBox1.Checked
            CheckBox1.Text = "Home Page"
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Re-shows the home panel on a tick if the user had it checked and every child has been
        ' closed; it never hides the panel.
        If ActiveMdiChild Is Nothing Then
            If CheckBox1.Checked Then
                Panel2.Visible = True
            End If
        End If
    End Sub


    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        loadpatients()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim fab As New FrmResults
        fab.MdiParent = Me
        fab.Show()
    End Sub

    Private Sub GVRef_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' A header click reports RowIndex -1, so only clicks on data rows load the tests.
        If (e.RowIndex >= 0) Then
            loadtest()
        End If
    End Sub

    Private Sub GVRef_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs)
        If e.ColumnIndex = 0 Then
            ' Formatting is handled for column 0 only, so the row style is set once per row rather
            ' than once per cell; a row whose bamt is 150 turns red, while one with 0 is not
            ' recoloured here.
            Select Case GVRef.Item("bamt", e.RowIndex).Value
                Case Is > 0
                    GVRef.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Red
            End Select
        End If
    End Sub

    Private Sub GVRef_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GVRef.CurrentRow Is Nothing Then Exit Sub
        loadtest()
    End Sub

    Private Sub DgvBill_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GVRef.CurrentRow Is Nothing Then Exit Sub
        If DgvBill.CurrentRow Is Nothing Then Exit Sub
        ' Both grids must have a current row; the refno of the patient row and the iname of the
        ' bill row select what the modal results form loads.
        Dim r As String = GVRef.CurrentRow.Cells("refno").Value
        Dim i As String = DgvBill.CurrentRow.Cells("iname").Value
        Dim fab As New FrmResults
        fab.fillGridR(r, i)
        fab.ShowDialog()
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim fab As New FrmResults

        If GVRef.CurrentRow IsNot Nothing Then
            If DgvBill.CurrentRow IsNot Nothing Then
                Dim r As String = GVRef.CurrentRow.Cells("refno").Value
                Dim i As String = DgvBill.CurrentRow.Cells("iname").Value
                ' flag is set before fillGridR, so it is already true while the grid is filled.
                fab.flag = True
                fab.fillGridR(r, i)
            End If
        End If
        fab.MdiParent = Me
        fab.Show()
    End Sub

    Private Sub DgvBill_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' Before printing, the bill_set rows where ncurr exceeds nupto are checked; if check
        ' reports true, a critical message is shown and End stops the application.
        If ODBCCLayer.CLayer.check("select * from bill_set where ncurr>nupto") Then
            MsgBox("System error : check bill integrity ", MsgBoxStyle.Critical, "Error")
            End
        End If

        If GVRef.CurrentRow IsNot Nothing Then
            If DgvBill.CurrentRow IsNot Nothing Then

                Dim r As String = GVRef.CurrentRow.Cells("refno").Value
                Dim i As String = DgvBill.CurrentRow.Cells("iname").Value

                ' This FrmResults is never shown; it is only filled so that preview can run, and
                ' it is disposed right after.
                Dim fab As New FrmResults
                fab.flag = True
                ' The economy checkbox on the dashboard is copied to the results form before
                ' filling, so preview sees the same choice.
                fab.ChkEco.Checked = Me.ChkEco.Checked
                fab.fillGridR(r, i)
                fab.load_res_set()
                ' With ChkPrintAll ticked, preview runs without an argument; otherwise only the
                ' selected item is passed.
                If Me.ChkPrintAll.Checked Then
                    fab.preview()
                Else
                    ' Apostrophes are doubled and the name is wrapped in single quotes, so it can
                    ' sit inside an SQL string literal: an item Men's Panel is passed as 'Men''s
                    ' Panel'.
                    fab.preview("'" & i.Replace("'", "''") & "'")
                End If
                ' Dispose releases the hidden form's resources, because it was never shown and
                ' will never be closed by the user.
                fab.Dispose()
            End If
        End If
    End Sub


    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' The clock label uses a 12-hour format with AM/PM, so 14:05 is shown as 02:05 PM.
        Label4.Text = Format(Date.Now, "hh:mm tt")
    End Sub

    Private Sub GVRef_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim fab As New FrmNewPatient
        fab.MdiParent = Me
        fab.Show()
        ' The form is shown first and filled afterwards; with no current row it simply opens
        ' empty.
        If GVRef.CurrentRow IsNot Nothing Then
            fab.TxtRefNo.Text = GVRef.CurrentRow.Cells("RefNo").Value
            fab.find()
        End If
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim fab As New FrmReceiptEntry
        fab.MdiParent = Me
        fab.Show()
        If GVRef.CurrentRow IsNot Nothing Then
            fab.TxtRefNo.Text = GVRef.CurrentRow.Cells("RefNo").Value
            fab.find()
        End If
    End Sub


    Private Sub ToolStripMenuItem9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        If ODBCCLayer.CLayer.UserMode <> "Admin" Then
            ' Only the monthly summary gives this different refusal message; the other admin gates
            ' use the "Invald User" text.
            MsgBox("No permission, Contact Admin", MsgBoxStyle.Exclamation, "Sorry")
            Exit Sub
        End If
        Dim frm As New FrmReports
        frm.MyType = FrmReports.FrmRecPayViewType.MonthlySummary
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub HomeScreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ActiveMdiChild Is Nothing Then
            Panel2.Visible = True
            CheckBox1.Checked = True
            ' Setting Checked raises CheckedChanged, which sets the text to "Home Page"; this line
            ' then overwrites it, and because Panel2 was just made visible, IIf always picks "Hide
            ' Home Page" here.
            CheckBox1.Text = IIf(Panel2.Visible, "Hide Home Page", "Show Home(F7)")
        End If
    End Sub

    Private Sub ResultSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ODBCCLayer.CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        Dim ff As New FrmResultSett
        ff.MdiParent = Me
        ff.Show()
    End Sub

    Private Sub ToolStripMenuItem10_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        If ODBCCLayer.CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        Dim ff As New FrmResultSett
        ff.MdiParent = Me
        ff.Show()
    End Sub

    Private Sub ToolStripMenuItem15_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        If ODBCCLayer.CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        Dim ff As New xFrmAdvOptions
        ff.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        If ODBCCLayer.CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        Dim ff As New FrmLabs
        ff.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        Dim fab As New FrmLabView
        ' Each FrmLabView launcher passes its view type to setup_Form before attaching and showing
        ' the form; Button11 opens the same Collection view.
        fab.setup_Form(LabViewTypes.OutwordTest)
        fab.MdiParent = Me
        fab.Show()
    End Sub

    Private Sub ToolStripMenuItem16_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click
        Dim fab As New FrmLabView
        fab.setup_Form(LabViewTypes.Collection)
        fab.MdiParent = Me
        fab.Show()
    End Sub

    Private Sub DueBillsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DueBillsToolStripMenuItem.Click
        Dim fab As New FrmLabView
        fab.setup_Form(LabViewTypes.DueBills)
        fab.MdiParent = Me
        fab.Show()
    End Sub

    Private Sub LabCashRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click
        Dim fab As New FrmResults
        fab.MdiParent = Me
        fab.Show()
    End Sub

    Private Sub DueResultToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DueResultToolStripMenuItem.Click
        Dim frm As New FrmReports
        frm.MyType = FrmReports.FrmRecPayViewType.PendingResults
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Dim fab As New FrmBackup
        fab.ShowDialog()
    End Sub

    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim frm As New FrmReports
        frm.MyType = FrmReports.FrmRecPayViewType.BillSummary
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim fab As New FrmLabView
        fab.setup_Form(LabViewTypes.Collection)
        fab.MdiParent = Me
        fab.Show()
    End Sub

    Private Sub PatientHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PatientHistoryToolStripMenuItem.Click
        Dim fab As New FrmPatHistory
        fab.MdiParent = Me
        fab.Show()
    End Sub

    Private Sub Button16_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        If ActiveMdiChild Is Nothing Then
            ' The panel is flipped and the patient list is reloaded only while no child is active;
            ' with a child open, the click does nothing.
            Panel2.Visible = Not Panel2.Visible
            loadpatients()
        End If
    End Sub


    Private Sub PatientHistoryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PatientHistoryToolStripMenuItem1.Click
        Dim fab As New FrmPatHistory
        fab.MdiParent = Me
        fab.Show()
    End Sub

    Private Sub BillingToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillingToolStripMenuItem1.Click
        Dim fab As New FrmNewPatient
        fab.MdiParent = Me
        fab.Show()
    End Sub

    Private Sub ResultEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResultEntryToolStripMenuItem.Click
        Dim fab As New FrmResults
        fab.MdiParent = Me
        fab.Show()
    End Sub

    Private Sub ReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceiptToolStripMenuItem.Click
        Dim fab As New FrmReceiptEntry
        fab.MdiParent = Me
        fab.Show()
    End Sub

    Private Sub AccountEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountEntryToolStripMenuItem.Click
        Dim fab As New FrmAccEntry
        fab.MdiParent = Me
        fab.Show()
    End Sub

    Private Sub ViewDueBillsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDueBillsToolStripMenuItem.Click
        Dim fab As New FrmLabView
        fab.setup_Form(LabViewTypes.DueBills)
        fab.MdiParent = Me
        fab.Show()
    End Sub

    Private Sub DueResultToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DueResultToolStripMenuItem1.Click
        Dim frm As New FrmReports
        frm.MyType = FrmReports.FrmRecPayViewType.PendingResults
        frm.setup_Form()
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub ExitToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        If MsgBox("Do you want exit ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exit") = MsgBoxResult.Yes Then
            End
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim fab As New FrmSpalsh
        fab.ShowDialog()
    End Sub

    Private Sub Label9_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click
        ' The label works as a toggle for the Dtp1 calendar, which otherwise stays hidden.
        Dtp1.Visible = Not Dtp1.Visible
    End Sub

    Private Sub Dtp1_DateChanged_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles Dtp1.DateChanged
        ' The patients are reloaded on every date change, before the label shows the new day as a
        ' two-digit day, short month name and four-digit year.
        loadpatients()
        Label9.Text = Format(Dtp1.SelectionStart, "dd-MMM-yyyy")
    End Sub

    Private Sub Dtp1_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles Dtp1.DateSelected
        ' DateSelected fires on an explicit pick, so the calendar closes after the user chooses a
        ' day; navigating with DateChanged alone leaves it open.
        Dtp1.Visible = False
    End Sub

    Private Sub GVRef_CellClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GVRef.CellClick
        If (e.RowIndex >= 0) Then
            loadtest()
        End If
    End Sub

    Private Sub GVRef_CellFormatting_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GVRef.CellFormatting
        If e.ColumnIndex = 0 Then
            Select Case GVRef.Item("bamt", e.RowIndex).Value
                Case Is > 0
                    GVRef.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Red
            End Select
        End If
    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the backup dialog closes, so the patient list reloads after the
    ''' backup has finished.
    ''' </summary>
    Private Sub Button8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim ff As New FrmBackup
        ff.ShowDialog()
        loadpatients()
    End Sub

    Private Sub Button18_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Dim fab As New FrmNewPatient
        fab.MdiParent = Me
        fab.Show()
        ' With no current patient row, the billing form opens blank and find is not called.
        If GVRef.CurrentRow IsNot Nothing Then
            ' The reference number is read from the RefNo column of the current GVRef row.
            fab.TxtRefNo.Text = GVRef.CurrentRow.Cells("RefNo").Value
            fab.find()
        End If
    End Sub

    ''' <summary>
    ''' This follows the same order as the billing button: Show first, then set the reference number
    ''' from the RefNo column, then find().
    ''' </summary>
    Private Sub Button19_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Dim fab As New FrmReceiptEntry
        fab.MdiParent = Me
        fab.Show()
        If GVRef.CurrentRow IsNot Nothing Then
            fab.TxtRefNo.Text = GVRef.CurrentRow.Cells("RefNo").Value
            fab.find()
        End If
    End Sub


    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        ' Reloads the patient list for the date currently chosen on Dtp1, without changing the
        ' home panel's visibility.
        loadpatients()
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Dim fab As New FrmResults

        ' The results form is always opened as a child; it is prefilled with the refno and iname
        ' only when both grids have a current row, and otherwise it opens empty for manual entry.
        If GVRef.CurrentRow IsNot Nothing Then
            If DgvBill.CurrentRow IsNot Nothing Then
                Dim r As String = GVRef.CurrentRow.Cells("refno").Value
                Dim i As String = DgvBill.CurrentRow.Cells("iname").Value
                fab.flag = True
                fab.fillGridR(r, i)
            End If
        End If
        fab.MdiParent = Me
        fab.Show()
    End Sub
End Class
