' Menu, button and label handlers for the main lab window, each opening another form. Admin-only
' options check CLayer.UserMode before anything is created, and the data-clear paths also ask for
' confirmation. Forms opened with MdiParent set to this window run as non-modal children inside
' it. Forms opened with ShowDialog block this window until they close. Several handlers open the
' same form in the same mode, so a change to one entry point may need repeating in the others.
Imports Microsoft.Office.Interop
Imports ODBCCLayer

Partial Public Class FrmMainLab
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripMenuItem10_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        ' Gate shared by the admin-only items: any mode other than the literal "Admin", including
        ' an empty one, gets the warning and returns before the form is built.
        If CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        ' Opened as an MDI child, so it stays inside the main window and does not block it.
        Dim f As New FrmResultSett
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub ToolStripMenuItem15_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        If CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        Dim f As New xFrmAdvOptions
        f.ShowDialog()
    End Sub

    Private Sub ClearDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        ' Two-step guard: the role check first, then a Yes/No prompt; FrmDataClear is created only
        ' when the user answers Yes.
        If MsgBox("You are going to clear the data...!" & vbCrLf & "Do you want to continue ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Data Clear") = MsgBoxResult.Yes Then
            Dim f As New FrmDataClear
            f.ShowDialog()
        End If
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click

    End Sub

    Private Sub PictureBox4_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.DoubleClick

    End Sub

    ''' <summary>
    ''' Double-clicking this label follows the same admin check and confirmation as the clear-data
    ''' menu path.
    ''' </summary>
    Private Sub Label11_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.DoubleClick
        If CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        If MsgBox("You are going to clear the data...!" & vbCrLf & "Do you want to continue ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Data Clear") = MsgBoxResult.Yes Then
            Dim f As New FrmDataClear
            f.ShowDialog()
        End If
    End Sub
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub ToolStripMenuItem4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        If CLayer.UserMode <> "Admin" Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        Dim f As New FrmLabs
        f.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        Dim f As New FrmLabView
        ' The view mode is passed to setup_Form before Show, so the form is configured before it
        ' appears.
        f.setup_Form(LabViewTypes.OutwordTest)
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub ToolStripMenuItem16_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click
        Dim f As New FrmLabView
        ' Same collection view that Button11 opens.
        f.setup_Form(LabViewTypes.Collection)
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub DueBillsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DueBillsToolStripMenuItem.Click

        Dim f As New FrmLabView
        ' Due-bills mode of the shared lab view form.
        f.setup_Form(LabViewTypes.DueBills)
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub LabCashRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabCashRec.Click
    End Sub

    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click
        ' Same results form that ResultsToolStripMenuItem opens.
        Dim f As New FrmResults
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub DueResultToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DueResultToolStripMenuItem.Click
        Dim f As New FrmReports
        ' The view type is assigned first, then setup_Form runs with no arguments. Button7 and
        ' PendingResultsToolStripMenuItem repeat this sequence.
        f.MyType = FrmReports.FrmRecPayViewType.PendingResults
        f.setup_Form()
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Opened modally, so the main window waits until the backup form closes.
        Dim f As New FrmBackup
        f.ShowDialog()
    End Sub

    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim f As New FrmReports
        f.MyType = FrmReports.FrmRecPayViewType.PendingResults
        f.setup_Form()
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim f As New FrmLabView
        f.setup_Form(LabViewTypes.Collection)
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub PatientHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PatientHistoryToolStripMenuItem.Click
        Dim f As New FrmPatHistory
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub ResultsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResultsToolStripMenuItem.Click
        Dim f As New FrmResults
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub HomeScreenToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeScreenToolStripMenuItem.Click
        ' Acts only when no MDI child is active. Each click flips Panel2's visibility and calls
        ' loadpatients, whether the panel is being shown or hidden.
        If Me.ActiveMdiChild Is Nothing Then
            Panel2.Visible = Not Panel2.Visible
            loadpatients()
        End If

    End Sub

    Private Sub PendingResultsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PendingResultsToolStripMenuItem.Click
        Dim f As New FrmReports
        f.MyType = FrmReports.FrmRecPayViewType.PendingResults
        f.setup_Form()
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub PatientHistoryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PatientHistoryToolStripMenuItem1.Click
        ' Unlike PatientHistoryToolStripMenuItem, this opens patient history as a modal dialog
        ' rather than an MDI child.
        Dim f As New FrmPatHistory
        f.ShowDialog()
    End Sub
    Private Sub TestDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestDetailsToolStripMenuItem.Click

        Dim f As New FrmTestBillItems
        f.MdiParent = Me
        f.Show()
    End Sub
    Private Sub ResultSettingsToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResultSettingsToolStripMenuItem.Click
        ' Opens the same form as ToolStripMenuItem10, but without the role check.
        Dim f As New FrmResultSett
        f.MdiParent = Me
        f.Show()
    End Sub
    Private Sub ExitToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' On Yes, End stops the process at once, so form closing events are not raised and nothing
        ' after the prompt runs.
        If MsgBox("Do you want exit ", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exit") = MsgBoxResult.Yes Then
            End
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim f As New FrmSpalsh
        f.ShowDialog()
    End Sub

    Private Sub LogOffToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogOffToolStripMenuItem.Click
        ' The login form is shown modally with its caption set to "Switch user" and its Tag set to
        ' "switch". This handler does nothing further after the dialog closes.
        Dim f As New FrmLogin
        f.Text = "Switch user"
        f.Tag = "switch"
        f.ShowDialog()

    End Sub

End Class
