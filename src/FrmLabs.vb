' Maintains the lab records in the col_labs table through one dialog. The list box is filled with
' lab codes when the form loads. Picking a code copies its row into the text boxes and puts Save
' into Edit mode, while typing in the code box puts it back into Add mode. BtnSave.Text acts as
' the mode flag that BtnSave_Click reads to choose between insert and update. Each typed value
' passes through SqlText before it goes into SQL text.
Imports ODBCCLayer

Public Class FrmLabs

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        ' Close, not Dispose: the main windows open this form with ShowDialog, and Mono leaves the
        ' main window disabled when a modal form is disposed.
        Me.Close()
    End Sub

    Private Sub FrmLabs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CLayer.fillList(LstIName, "select lab_code from col_labs order by lab_code")
    End Sub

    ''' <summary>
    ''' Doubles every single quote so a value can sit inside a single-quoted SQL literal; for
    ''' example O'Neil becomes O''Neil, which the database reads back as O'Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Passes the code separately from the query text instead of quoting it with SqlText; any error
    ''' during the check counts as not found, so the caller falls back to its generic message.
    ''' </summary>
    Private Function LabExists(ByVal code As String) As Boolean
        Try
            Return CLayer.check("select lab_code from col_labs where lab_code=?", code)
        Catch
            Return False
        End Try
    End Function

    Private Sub LstIName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstIName.SelectedIndexChanged
        Dim dt As DataTable, dr As DataRow
        ' When no row matches the selected code, the boxes keep their old contents and the mode
        ' stays as it was.
        dt = CLayer.getDataTable("select * from col_labs where lab_code='" & SqlText(CStr(LstIName.SelectedItem)) & "'")
        If dt.Rows.Count > 0 Then
            dr = dt.Rows(0)
            TxtLabName.Text = dr.Item("lab_code")
            TxtLabDesc.Text = dr.Item("lab_name")
            TxtConName.Text = dr.Item("lab_cname")
            TxtContTele.Text = dr.Item("lab_mob")
            ' Set this after TxtLabName.Text, because changing that box fires
            ' TxtLabName_TextChanged, which switches the button back to "Add".
            BtnSave.Text = "Edit"
            BtnDel.Enabled = True
            dr = Nothing
        End If
        dt.Dispose()
        dt = Nothing
    End Sub
    ''' <summary>
    ''' Clears every box and returns to Add mode; it runs after a successful insert or delete and
    ''' from Button1.
    ''' </summary>
    Sub New_click()
        TxtLabName.Text = ""
        TxtLabDesc.Text = ""
        TxtConName.Text = ""
        TxtContTele.Text = ""
        BtnSave.Text = "Add"
        BtnDel.Enabled = False

        TxtLabName.Focus()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        New_click()
    End Sub

    ''' <summary>
    ''' Any change to the code box counts as a new entry, including changes made by code, because
    ''' BtnSave_Click reads this caption to choose insert or update.
    ''' </summary>
    Private Sub TxtLabName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtLabName.TextChanged
        BtnSave.Text = "Add"
        BtnDel.Enabled = False
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If TxtLabName.Text.Trim = "" Then
            MsgBox("Enter a test lab name", MsgBoxStyle.Exclamation, "Save")
            TxtLabName.Focus()
            Exit Sub
        End If
        If TxtLabDesc.Text.Trim = "" Then
            MsgBox("Enter Description ", MsgBoxStyle.Exclamation, "Save")
            TxtLabDesc.Focus()
            Exit Sub
        End If
        ' Blank optional contact fields are stored as "-", and the dash is also written back into
        ' the boxes.
        If TxtConName.Text.Trim = "" Then TxtConName.Text = "-"
        If TxtContTele.Text.Trim = "" Then TxtContTele.Text = "-"
        ' The branch depends only on the caption, so the order of steps in
        ' LstIName_SelectedIndexChanged decides which branch runs.
        If BtnSave.Text = "Add" Then
            If MsgBox("Do you want to save new Lab ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Add") = MsgBoxResult.Yes Then

                Try
                    CLayer.executeUpdate("insert into col_labs(lab_code,lab_name,lab_cname,lab_mob)values('" & SqlText(TxtLabName.Text) & "','" & SqlText(TxtLabDesc.Text) & "','" & SqlText(TxtConName.Text) & "','" & SqlText(TxtContTele.Text) & "')")
                    ' Reloads the list so the new code appears in its sorted place; New_click then
                    ' empties the boxes.
                    CLayer.fillList(LstIName, "select lab_code from col_labs order by lab_code")
                    New_click()
                Catch ex As OleDb.OleDbException

                    ' The duplicate message appears only when this error code is returned and
                    ' LabExists also finds the code; otherwise the raw code and message are shown.
                    If ex.ErrorCode = -2147467259 AndAlso LabExists(TxtLabName.Text) Then ' duplicate record
                        MsgBox("The same test exist", MsgBoxStyle.Exclamation, "Add")
                        TxtLabName.Focus()
                    Else
                        MsgBox(ex.ErrorCode & ex.Message)
                    End If

                End Try
            End If
        Else ' must be edit

            If MsgBox("Do you want to edit Lab details ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Edit") = MsgBoxResult.Yes Then

                Try
                    ' The code is the row key and is never changed here; only the description is
                    ' trimmed before storing, while the other fields are stored as typed.
                    CLayer.executeUpdate("update col_labs set lab_name='" & SqlText(TxtLabDesc.Text.Trim) & "',lab_cname='" & SqlText(TxtConName.Text) & "',lab_mob='" & SqlText(TxtContTele.Text) & "' where lab_code='" & SqlText(TxtLabName.Text) & "'")
                Catch ex As OleDb.OleDbException

                    If ex.ErrorCode = -2147467259 Then
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Edit")
                        TxtLabName.Focus()
                    Else
                        MsgBox(ex.ErrorCode & ex.Message)
                    End If

                End Try
            End If

        End If
    End Sub

    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If MsgBox("Do you want to Delete Lab details ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete") = MsgBoxResult.Yes Then
            Try
                ' Deletes by the list box text, then removes the selected item from the list
                ' instead of reloading it from the table.
                CLayer.executeUpdate("DELETE FROM col_labs where lab_code='" & SqlText(LstIName.Text) & "'")
                LstIName.Items.Remove(LstIName.SelectedItem)
                New_click()
            Catch ex As OleDb.OleDbException
                If ex.ErrorCode = -2147467259 Then
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Delete")
                    TxtLabName.Focus()
                Else
                    MsgBox(ex.ErrorCode & ex.Message)
                End If
            End Try
        End If
    End Sub
End Class
