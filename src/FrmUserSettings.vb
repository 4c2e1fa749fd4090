Imports ODBCCLayer.CLayer
Public Class FrmUserSettings
    ''' <summary>
    ''' Reloads the user list. Admins see every user, while other users never see admin accounts.
    ''' Clearing TxtUName raises TxtUName_TextChanged when the name was not already empty, and that
    ''' puts the form back into add mode.
    ''' </summary>
    Public Sub fill()
        Dim s As String
        If UserMode = "Admin" Then
            s = "select uname From user_mas order by uname"
        Else
            s = "select uname From user_mas where utype<>'Admin' order by uname"
        End If
        fillList(LstName, s)
        TxtOld.Text = ""
        TxtNew.Text = ""
        TxtConfirm.Text = ""
        LstName.Tag = ""
        LstName.Text = ""
        TxtUName.Text = ""
    End Sub

    Private Sub FrmUserSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fill()
    End Sub

    ''' <summary>
    ''' One button both adds and edits, and its caption picks which. Typing a name sets "Add User",
    ''' and picking a listed user sets "Edit".
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If Button2.Text = "Add User" Then
            If TxtUName.Text.Trim = "" Then
                MsgBox("Please enter user name.", MsgBoxStyle.Exclamation, "Save")
                LstName.Focus()
                Exit Sub
            End If
            If TxtNew.Text.Trim = "" Then
                MsgBox("Please enter the new password", MsgBoxStyle.Exclamation, "Save")
                TxtNew.Focus()
                Exit Sub
            End If

            ' The confirmation is compared exactly and untrimmed, so one trailing space counts as
            ' a mismatch.
            If TxtNew.Text <> TxtConfirm.Text Then
                MsgBox("Please confirm the password", MsgBoxStyle.Exclamation, "Save")
                TxtConfirm.Text = ""
                TxtConfirm.Focus()
                Exit Sub
            End If

            ' A non-admin, who is shown no admin in the list, makes no admin and deletes none.
            If UserMode <> "Admin" AndAlso CmbUMode.Text = "Admin" Then
                MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
                Exit Sub
            End If
            If (MsgBox("Do you want to save ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Save") = MsgBoxResult.Yes) Then
                ' Names are looked up with doubled quotes before the insert, so a name such as
                ' O'Neil is still found as a duplicate.
                Dim rset = getDataRow("select * From user_mas where uname='" & TxtUName.Text.Replace("'", "''") & "'")
                If Not rset Is Nothing Then
                    MsgBox("Already existing user name", MsgBoxStyle.Information, "Save")
                    TxtUName.Focus()
                Else
                    ' The values are positional, so user_mas must keep its columns in the order
                    ' name, password, type. After a successful insert, fill refreshes the list and
                    ' clears the inputs.
                    executeUpdate("insert into user_mas values('" & TxtUName.Text.Replace("'", "''") & "','" & TxtNew.Text.Replace("'", "''") & "','" & CmbUMode.Text.Replace("'", "''") & "')")
                    fill()
                End If
            End If
        Else

            If TxtUName.Text.Trim = "" Then
                MsgBox("Please enter user name.", MsgBoxStyle.Exclamation, "Save")
                LstName.Focus()
                Exit Sub
            End If
            If TxtNew.Text.Trim = "" Then
                MsgBox("Please enter the new password", MsgBoxStyle.Exclamation, "Save")
                TxtNew.Focus()
                Exit Sub
            End If

            If TxtNew.Text <> TxtConfirm.Text Then
                MsgBox("Please confirm the password", MsgBoxStyle.Exclamation, "Save")
                TxtConfirm.Text = ""
                TxtConfirm.Focus()
                Exit Sub
            End If
            ' TxtOld.Tag holds the stored password that LstName_SelectedIndexChanged loaded for
            ' the selected user.
            If TxtOld.Text <> TxtOld.Tag Then
                MsgBox("Invalid old password", MsgBoxStyle.Exclamation, "Save")
                TxtOld.Text = ""
                TxtOld.Focus()
                Exit Sub
            End If

            If (MsgBox("Do you want to save ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Save") = MsgBoxResult.Yes) Then
                ' Only the password changes here. A different user type chosen in CmbUMode is not
                ' saved by this branch.
                executeUpdate("update user_mas set upass='" & TxtNew.Text.Replace("'", "''") & "' where uname='" & TxtUName.Text.Replace("'", "''") & "'")
            End If
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Close, not Dispose: some menus open this form with ShowDialog, and Mono leaves the main
        ' window disabled when a modal form is disposed.
        Me.Close()
    End Sub

    Private Sub CmbName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LstName.Tag = LstName.Text
        Button2.Enabled = True
    End Sub

    Private Sub LstName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstName.SelectedIndexChanged
        ' The Tag is cleared first, so a failed lookup cannot leave the previous user's password
        ' behind to be matched.
        TxtOld.Tag = ""
        Dim rset = getDataRow("select * From user_mas where uname='" & LstName.Text.Replace("'", "''") & "'")
        If Not rset Is Nothing Then
            ' Setting the name raises TxtUName_TextChanged, which switches to "Add User" and
            ' clears TxtOld.Tag. The stored password and the "Edit" caption must therefore be set
            ' after this line, or edit mode would be lost.
            TxtUName.Text = rset("uname").ToString
            TxtOld.Tag = rset("upass").ToString

            CmbUMode.Text = rset("utype").ToString
            Button2.Text = "Edit"
        Else
            MsgBox("Not Found", MsgBoxStyle.Information, "Save")
        End If
        TxtNew.Text = ""
        TxtConfirm.Text = ""
    End Sub

    Private Sub TxtUName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUName.TextChanged
        ' Any change to the name drops back to add mode. That way the old password check never
        ' runs against a user other than the one that was loaded.
        Me.Button2.Text = "Add User"
        TxtOld.Tag = ""
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' A non-admin cannot delete an admin account. The row to delete is chosen by the text in
        ' TxtUName, not by the list selection.
        If UserMode <> "Admin" AndAlso check("select * from user_mas where uname=? and utype='Admin'", TxtUName.Text) Then
            MsgBox("Invald User." & vbCrLf & "This option is not avaolable", MsgBoxStyle.Exclamation, "User")
            Exit Sub
        End If
        If (MsgBox("Do you want to Delete ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete") = MsgBoxResult.Yes) Then
            executeUpdate("delete from user_mas where uname='" & TxtUName.Text.Replace("'", "''") & "'")
            fill()
        End If
    End Sub
End Class
