Imports ODBCCLayer
Public Class FrmLogin

    ''' <summary>
    ''' Checks the name and password against user_mas and sets the session user. The first login
    ''' opens the main window of the user's mode; with Tag "switch" only the user changes.
    ''' </summary>
    Private Sub BtnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLogin.Click
        If TxtUName.Text.Trim = "" Then
            MsgBox("Please enter user name.", MsgBoxStyle.Exclamation, "Login")
            TxtUName.Focus()
            Exit Sub
        End If
        Dim r As DataRow = CLayer.getDataRow("select uname,upass,utype from user_mas where uname=?", TxtUName.Text.Trim)
        If r Is Nothing OrElse r("upass").ToString() <> TxtPass.Text Then
            MsgBox("Invalid user name or password.", MsgBoxStyle.Exclamation, "Login")
            TxtPass.Text = ""
            TxtPass.Focus()
            Exit Sub
        End If
        CLayer.UserName = r("uname").ToString()
        CLayer.UserMode = r("utype").ToString()
        CLayer.CompName = CLayer.getValue("select comp_name from sys_tab").ToString()
        If Tag = "switch" Then
            DialogResult = DialogResult.OK
            Close()
            Exit Sub
        End If
        Dim f As Form
        If CLayer.UserMode = "Admin" Then
            CLayer.mainForm = New FrmMain
            f = CLayer.mainForm
        ElseIf CLayer.UserMode = "Lab" Then
            f = New FrmMainLab
        Else
            f = New FrmMainUser
        End If
        f.Show()
        Close()
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Close()
    End Sub
End Class
