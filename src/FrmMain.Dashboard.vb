' Main MDI window handlers that open child and dialog forms, limit some options to users whose
' CLayer.UserMode is "Admin", and run the home dashboard (Panel2) built on the patient grid GVRef
' and the bill-item grid DgvBill. Report screens take a FrmRecPayViewType and lab views take a
' LabViewTypes value; each is configured before it is given this form as MdiParent and shown.
' Dashboard actions read refno from GVRef's current row and iname from DgvBill's current row and
' hand both to FrmResults. Panel2's visibility and CheckBox1's state are shared: CheckedChanged
' sets them, and activating any MDI child resets them.
Imports ODBCCLayer

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the department net-collection report as an MDI child. MyType is assigned before
    ''' setup_Form, and every FrmReports opener in this class keeps that order.
    ''' </summary>
    Private Sub DepartmentWiseNetCollectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepartmentWiseNetCollectionToolStripMenuItem.Click
        Dim Frmrep As FrmReports
        Frmrep = New FrmReports
        Frmrep.MyType = FrmReports.FrmRecPayViewType.DeptNetColl
        Frmrep.setup_Form()
        Frmrep.MdiParent = Me
        Frmrep.Show()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Users who are not admins get a warning and the handler returns before FrmUserSettings is
        ' created. The same gate, with one of two message texts, guards every admin-only option
        ' below.
        If CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbNewLine & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        Dim f As New FrmUserSettings
        f.ShowDialog()
    End Sub

    Private Sub BackUpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        Dim Frmrep As FrmReports
        Frmrep = New FrmReports
        ' The doctor, lab, X-ray and ECG referral report uses the same FrmReports sequence as the
        ' other report openers, with only MyType changed.
        Frmrep.MyType = FrmReports.FrmRecPayViewType.DrLabXrayECGRef
        Frmrep.setup_Form()
        Frmrep.MdiParent = Me
        Frmrep.Show()
    End Sub

    Private Sub ProductRegistrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim FrmM As New xFrmProductKey
        FrmM.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs when an MDI child is activated, including when the last child closes. Setting Checked
    ''' to False raises CheckedChanged only if the box was checked. With no child active, that
    ''' handler sees Panel2 already hidden, calls loadpatients and sets the caption to "Dashboard",
    ''' and the next line then overrides the caption.
    ''' </summary>
    Private Sub FrmMain_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MdiChildActivate
        Panel2.Visible = False
        CheckBox1.Checked = False
        ' This always replaces the caption set by CheckedChanged with "Home Page".
        CheckBox1.Text = "Home Page"

    End Sub

    ''' <summary>
    ''' Runs only when no MDI child is active. loadpatients is called only while Panel2 is still
    ''' hidden, so checking the box loads first and then shows the panel. Unchecking it while the
    ''' panel is visible hides it without a reload.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If ActiveMdiChild Is Nothing Then
            If Not Panel2.Visible Then loadpatients()
            Panel2.Visible = CheckBox1.Checked
            CheckBox1.Text = "Dashboard"
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shows Panel2 again when no child is open and the dashboard checkbox is still checked.
        ' The Handles clause does not attach this method to Timer1.
        If ActiveMdiChild Is Nothing Then
            If CheckBox1.Checked Then
                Panel2.Visible = True
            End If
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        loadpatients()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim fr As FrmResults = New FrmResults()
        fr.MdiParent = Me
        fr.Show()
    End Sub

    Private Sub GVRef_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GVRef.CellClick
        ' A header-cell click reports RowIndex -1, so only clicks on data rows call loadtest.
        If (e.RowIndex >= 0) Then
            loadtest()
        End If
    End Sub

    Private Sub GVRef_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GVRef.CellFormatting
        ' The test runs only for column 0, and it then colors the whole row, so each row is
        ' checked once rather than once per cell. For example, a row whose bamt is 150 is drawn in
        ' red.
        If e.ColumnIndex = 0 Then
            If GVRef.Item("bamt", e.RowIndex).Value > 0 Then
                GVRef.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Red
            End If
        End If

    End Sub

    Private Sub GVRef_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GVRef.SelectionChanged
        ' SelectionChanged can fire when the grid has no current row, for example while it is
        ' rebound or emptied, so that case exits before loadtest.
        If GVRef.CurrentRow Is Nothing Then Exit Sub
        loadtest()
    End Sub
    ''' <summary>
    ''' Both grids must have a current row. The patient's refno and the selected bill item's name
    ''' are then passed to fillGridR, and the results form opens modally.
    ''' </summary>
    Private Sub DgvBill_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If GVRef.CurrentRow Is Nothing Then Exit Sub
        If DgvBill.CurrentRow Is Nothing Then Exit Sub
        Dim refno As String = GVRef.CurrentRow.Cells("refno").Value
        Dim iname As String = DgvBill.CurrentRow.Cells("iname").Value
        Dim frmres As New FrmResults
        frmres.fillGridR(refno, iname)
        frmres.ShowDialog()
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Dim f As New FrmResults
        ' If either grid has no current row, control jumps to x. The form then opens unfilled,
        ' with flag left unset.
        If GVRef.CurrentRow Is Nothing Then GoTo x
        If DgvBill.CurrentRow Is Nothing Then GoTo x
        Dim refno As String = GVRef.CurrentRow.Cells("refno").Value
        Dim iname As String = DgvBill.CurrentRow.Cells("iname").Value
        f.flag = True
        f.fillGridR(refno, iname)
x:
        f.MdiParent = Me
        f.Show()

    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' Before printing, the bill_set table is checked for any row where ncurr exceeds nupto. If
        ' one exists, a critical message is shown and End stops the whole application at once.
        If CLayer.check("select * from bill_set where ncurr>nupto") Then
            MsgBox("System error : check bill integrity ", MsgBoxStyle.Critical, "Error")
            End
        End If
        If GVRef.CurrentRow Is Nothing Then Exit Sub
        If DgvBill.CurrentRow Is Nothing Then Exit Sub
        Dim refno As String = GVRef.CurrentRow.Cells("refno").Value
        Dim iname As String = DgvBill.CurrentRow.Cells("iname").Value
        ' This FrmResults is never shown. It is filled, configured, used for a print preview and
        ' then disposed inside this handler.
        Dim f As New FrmResults

        f.flag = True
        ' The dashboard's ChkEco state is copied to the results form before fillGridR,
        ' load_res_set and preview run, in that order.
        f.ChkEco.Checked = ChkEco.Checked
        f.fillGridR(refno, iname)
        f.load_res_set()
        ' When ChkPrintAll is checked, preview runs with no item name. Otherwise only the selected
        ' DgvBill item is passed, quoted as the list preview(iname) expects.
        If ChkPrintAll.Checked Then
            f.preview()
        Else
            ' Quotes inside the item name are doubled before the name is wrapped in single quotes.
            ' For example, Liver's Profile becomes 'Liver''s Profile'.
            f.preview("'" & iname.Replace("'", "''") & "'")
        End If
        f.Dispose()
    End Sub


    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' The clock uses 12-hour time with an AM/PM marker, so 14:05 shows as "02:05 PM".
        Label4.Text = Format(Date.Now, "hh:mm tt")
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Dim f As New FrmNewPatient

        ' The form is shown before its reference number is filled, and find then runs on the live
        ' form using the RefNo column of the patient grid.
        f.MdiParent = Me
        f.Show()

        ' With no patient selected, the new-patient form stays open and blank, and find is not
        ' called.
        If Not GVRef.CurrentRow Is Nothing Then
            f.TxtRefNo.Text = GVRef.CurrentRow.Cells("RefNo").Value
            f.find()
        End If
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' This follows the same order as the new-patient screen: show the form first, then fill
        ' TxtRefNo from the RefNo column and call find.
        Dim f As New FrmReceiptEntry
        f.MdiParent = Me
        f.Show()
        ' Without a selected patient row, the receipt form opens with an empty reference number.
        If Not GVRef.CurrentRow Is Nothing Then
            f.TxtRefNo.Text = GVRef.CurrentRow.Cells("RefNo").Value
            f.find()
        End If
    End Sub

    ''' <summary>
    ''' Every date change reloads the dashboard first. The label then shows the new start date as a
    ''' two-digit day, an abbreviated month name and a four-digit year.
    ''' </summary>
    Private Sub Dtp1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles Dtp1.DateChanged
        loadpatients()
        Label9.Text = Format(Dtp1.SelectionStart, "dd-MMM-yyyy")
    End Sub

    Private Sub Dtp1_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles Dtp1.DateSelected
        ' DateSelected fires only when the user picks a date, so the calendar hides after a pick
        ' but stays open while the user scrolls through months.
        Dtp1.Visible = False
    End Sub

    Private Sub Label9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click
        ' Only admins can open the date calendar, so other users cannot change the dashboard date
        ' from here. For them the calendar is always hidden.
        If CLayer.UserMode = "Admin" Then
            Dtp1.Visible = Not Dtp1.Visible
        Else
            Dtp1.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' Opens the backup dialog modally. Unlike the other backup handlers, this one does not reload
    ''' the patient list afterwards.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim f As New FrmBackup
        f.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        ' The monthly summary report is limited to admins and uses its own message text.
        If CLayer.UserMode <> "Admin" Then
            MsgBox("No permission, Contact Admin", MsgBoxStyle.Exclamation, "Sorry")
            Exit Sub
        End If
        Dim Frmrep As FrmReports
        Frmrep = New FrmReports
        Frmrep.MyType = FrmReports.FrmRecPayViewType.MonthlySummary
        Frmrep.setup_Form()
        Frmrep.MdiParent = Me
        Frmrep.Show()

    End Sub

    Private Sub HomeScreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Panel2 is made visible before Checked is set. If the box was unchecked, CheckedChanged
        ' then finds the panel visible and skips loadpatients. The IIf then reads the now-visible
        ' panel, so the caption becomes "Hide Home Page".
        If ActiveMdiChild Is Nothing Then
            Panel2.Visible = True
            CheckBox1.Checked = True
            CheckBox1.Text = IIf(Panel2.Visible, "Hide Home Page", "Show Home(F7)")
        End If

    End Sub

    Private Sub ResultSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This admin-only path opens FrmResultSett as an MDI child, the same as
        ' ToolStripMenuItem10.
        If CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbNewLine & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        Dim frm As New FrmResultSett()
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub ToolStripMenuItem10_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        If CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbNewLine & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        Dim frm As New FrmResultSett()
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub ClearDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clearing data needs two steps: the admin check, then a Yes/No confirmation. FrmDataClear
        ' opens only on Yes.
        If CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbNewLine & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        If MsgBox("You are going to clear the data...!" & vbNewLine & "Do you want to continue ?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Data Clear") = MsgBoxResult.Yes Then
            Dim fb As New FrmDataClear
            fb.ShowDialog()
        End If
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
    End Sub

    Private Sub PictureBox4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.DoubleClick

    End Sub

    Private Sub Label11_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This has the same two-step admin and confirmation sequence as the clear-data menu item.
        If CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbNewLine & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        If MsgBox("You are going to clear the data...!" & vbNewLine & "Do you want to continue ?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Data Clear") = MsgBoxResult.Yes Then
            Dim fb As New FrmDataClear
            fb.ShowDialog()
        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ToolStripMenuItem4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' Lab maintenance is limited to admins and opens FrmLabs modally.
        If CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbNewLine & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        Dim fb As New FrmLabs
        fb.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        Dim FrmBill As New FrmLabView
        ' The lab view type is passed to setup_Form before MdiParent is set and the form is shown.
        ' The due-bills and collection views below follow the same order.
        FrmBill.setup_Form(LabViewTypes.OutwordTest)
        FrmBill.MdiParent = Me
        FrmBill.Show()

    End Sub

    Private Sub ToolStripMenuItem16_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DueBillsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DueBillsToolStripMenuItem.Click
        Dim FrmBill As New FrmLabView
        FrmBill.setup_Form(LabViewTypes.DueBills)
        FrmBill.MdiParent = Me
        FrmBill.Show()
    End Sub

    Private Sub LabTotRColl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabTotRColl.Click

    End Sub

    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens an empty results-entry form as an MDI child.
        Dim f As New FrmResults
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub DueResultToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Button7 opens the same BillSummary report as BillSummaryDetailToolStripMenuItem.
    ''' </summary>
    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim Frmrep As FrmReports
        Frmrep = New FrmReports
        Frmrep.MyType = FrmReports.FrmRecPayViewType.BillSummary
        Frmrep.setup_Form()
        Frmrep.MdiParent = Me
        Frmrep.Show()

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim f As New FrmLabView()
        ' Button11 and ViewCollectionsToolStripMenuItem both open the Collection lab view.
        f.setup_Form(LabViewTypes.Collection)
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub PatientHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim FrmBill As New FrmPatHistory
        FrmBill.MdiParent = Me
        FrmBill.Show()
    End Sub

    Private Sub BackupToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim fb As New FrmBackup
        ' ShowDialog blocks until the backup form closes, so the patient list reloads only after
        ' that.
        fb.ShowDialog()
        loadpatients()
    End Sub


    Private Sub IncreaseBillNumberLimitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ActicationType and the caption are set before the key dialog opens modally.
        Dim ss As New xFrmKey
        ss.ActicationType = "BILL"
        ss.Text = "BILL NUMBER LIMIT"
        ss.ShowDialog()
    End Sub

    Private Sub PatientVisitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button16_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ' The backup dialog blocks until it closes, and the patient list is reloaded only after
        ' that.
        Dim fb As New FrmBackup
        fb.ShowDialog()
        loadpatients()
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub AdvancedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub AasasaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ResultEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResultEntryToolStripMenuItem.Click
        Dim f As FrmResults = New FrmResults()
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub DueReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DueReportsToolStripMenuItem.Click
        Dim Frmrep As FrmReports
        Frmrep = New FrmReports
        ' The due-reports menu opens the PendingResults report type.
        Frmrep.MyType = FrmReports.FrmRecPayViewType.PendingResults
        Frmrep.setup_Form()
        Frmrep.MdiParent = Me
        Frmrep.Show()
    End Sub

    Private Sub PatientVisitHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PatientVisitHistoryToolStripMenuItem.Click
        Dim FrmBill As New FrmPatVisit
        FrmBill.MdiParent = Me
        FrmBill.Show()
    End Sub

    Private Sub PatientTestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PatientTestToolStripMenuItem.Click
        ' This handler and PatientHistoryToolStripMenuItem both open FrmPatHistory.
        Dim FrmBill As New FrmPatHistory
        FrmBill.MdiParent = Me
        FrmBill.Show()
    End Sub

    Private Sub UserWiseBillingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserWiseBillingToolStripMenuItem.Click
        Dim Frmrep As FrmReports
        Frmrep = New FrmReports
        ' UserBilling and UserResult below are two FrmReports types opened the same way.
        Frmrep.MyType = FrmReports.FrmRecPayViewType.UserBilling
        Frmrep.setup_Form()
        Frmrep.MdiParent = Me
        Frmrep.Show()
    End Sub

    Private Sub UserWiseResultsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserWiseResultsToolStripMenuItem.Click
        Dim Frmrep As FrmReports
        Frmrep = New FrmReports
        Frmrep.MyType = FrmReports.FrmRecPayViewType.UserResult
        Frmrep.setup_Form()
        Frmrep.MdiParent = Me
        Frmrep.Show()
    End Sub

    Private Sub BillSummaryDetailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillSummaryDetailToolStripMenuItem.Click
        Dim Frmrep As FrmReports
        Frmrep = New FrmReports
        Frmrep.MyType = FrmReports.FrmRecPayViewType.BillSummary
        Frmrep.setup_Form()
        Frmrep.MdiParent = Me
        Frmrep.Show()
    End Sub

    Private Sub UserAnalyseBillResultAndCancelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserAnalyseBillResultAndCancelToolStripMenuItem.Click
        Dim Frmrep As FrmReports
        Frmrep = New FrmReports
        ' Bill, result and cancel analysis per user maps to the UserResultSummary report type.
        Frmrep.MyType = FrmReports.FrmRecPayViewType.UserResultSummary
        Frmrep.setup_Form()
        Frmrep.MdiParent = Me
        Frmrep.Show()
    End Sub

    Private Sub ToolStripMenuItem17_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem17.Click
        Dim f As New FrmDoctors
        ' FrmDoctors is shared by several lists. The string passed to setup before ShowDialog is
        ' the only difference between this item and the name-titles item.
        f.setup("Category")
        f.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem15_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        ' The backup dialog blocks until it closes, and loadpatients runs only after that.
        Dim fb As New FrmBackup
        fb.ShowDialog()
        loadpatients()
    End Sub

    Private Sub ViewCollectionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewCollectionsToolStripMenuItem.Click
        Dim f As New FrmLabView()
        f.setup_Form(LabViewTypes.Collection)
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        ' Closing this panel only hides it, so its controls keep their state for the next time it
        ' is shown.
        Panel6.Visible = False
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        ' The admin check runs before anything else. Panel6 is then hidden before the bill-items
        ' form is shown as an MDI child.
        If CLayer.UserMode <> "Admin" Then
            MsgBox("No permission, Contact Admin", MsgBoxStyle.Exclamation, "Sorry")
            Exit Sub
        End If
        Dim FrmBill As New FrmTestBillItems
        FrmBill.MdiParent = Me
        Panel6.Visible = False
        FrmBill.Show()
    End Sub

    Private Sub NameTitlesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NameTitlesToolStripMenuItem.Click
        Dim f As New FrmDoctors
        ' The same FrmDoctors dialog opens with "Title" instead of "Category".
        f.setup("Title")
        f.ShowDialog()
    End Sub

    Private Sub MenuAnaDoctorWise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAnaDoctorWise.Click
        Dim frperc As New FrmRepoDrs
        ' The caption is set before Show, so the doctor-wise statement opens with its title
        ' already in place.
        frperc.Text = "Doctor wise Statement"
        frperc.MdiParent = Me
        frperc.Show()

    End Sub

    Private Sub LabGrossDueCaption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabGrossDueCaption.Click

    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click

    End Sub
End Class
