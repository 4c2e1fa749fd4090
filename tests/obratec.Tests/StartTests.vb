''' <summary>
''' The start: the login window opens the main window of the user's mode.
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' Fills the login window's fields and clicks its button, then pumps the message queue once so
    ''' that any form the click shows is already in Application.OpenForms when the caller looks; the
    ''' login form is returned still open.
    ''' </summary>
    Private Shared Function Login(ByVal name As String, ByVal password As String, ByVal boxes As MsgBoxes) As FrmLogin
        Dim f As New FrmLogin
        f.Show()
        f.TxtUName.Text = name
        f.TxtPass.Text = password
        f.BtnLogin.PerformClick()
        Application.DoEvents()
        Return f
    End Function

    <Theory>
    <InlineData("Admin", "FrmMain")>
    <InlineData("User", "FrmMainUser")>
    <InlineData("Lab", "FrmMainLab")>
    Public Sub LoginOpensTheMainWindowOfTheModeWithTodaysDashboard(ByVal mode As String, ByVal window As String)
        ' Each mode gets its own user, for example startLab. It is deleted first so that a rerun's
        ' insert does not duplicate it.
        Dim user As String = "start" & mode
        CLayer.executeUpdate("delete from user_mas where uname=?", user)
        CLayer.executeUpdate("insert into user_mas values(?,'pw1',?)", user, mode)
        ' A bill dated now, for example with refno S/Lab, one CBC test at 100 and 100 paid in
        ' cash, which the opened window's dashboard grid must list.
        TestData.Bill("S/" & mode, Now, 0, 100, 0, "CBC", 100)
        Using boxes As New MsgBoxes()
            Login(user, "pw1", boxes)
            ' Single fails unless exactly one window of that type is open.
            Dim main As Form = Application.OpenForms.Cast(Of Form).Single(Function(x) x.GetType().Name = window)
            Try
                Assert.Equal(user, CLayer.UserName)
                Assert.Equal(mode, CLayer.UserMode)
                Dim grid As DataTable = If(TypeOf main Is FrmMain, DirectCast(main, FrmMain).GVRef, If(TypeOf main Is FrmMainUser, DirectCast(main, FrmMainUser).GVRef, DirectCast(main, FrmMainLab).GVRef)).DataSource
                Assert.Contains("S/" & mode, grid.Rows.Cast(Of DataRow).Select(Function(r) r("refno").ToString()))
            Finally
                ' Disposed in Finally so that a failed assertion cannot leave a main window open
                ' for later OpenForms checks.
                main.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefused()
        Using boxes As New MsgBoxes()
            Dim f As FrmLogin = Login("Admin", "wrong", boxes)
            Assert.Contains("Invalid user name or password.", boxes.Text)
            Assert.True(f.Visible)
            ' The StartsWith check covers FrmMain, FrmMainUser and FrmMainLab.
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(x) x.GetType().Name.StartsWith("FrmMain"))
            f.Dispose()
        End Using
    End Sub
End Class
