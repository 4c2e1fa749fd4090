Imports ODBCCLayer

''' <summary>
''' Long (multi-line) result entry: Enter in the bill number lists the bill's result items, the
''' box shows the chosen item's result, and Save writes the box's text as that result.
''' </summary>
Public Class FrmRTFResult
    ''' <summary>
    ''' items keeps the rows bound to CmbItem in the same order, so the select and save handlers
    ''' find the chosen row by SelectedIndex.
    ''' </summary>
    Dim items As New DataTable

    Private Sub TxtRefNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRefNo.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        e.SuppressKeyPress = True
        ' Rows come ordered by bill item (bslno), then by parameter within it (slno).
        items = CLayer.getDataTable("select rkey,iname,tname,tresult from QTestResult where refno=? order by bslno,slno", TxtRefNo.Text.Trim)
        If items.Rows.Count = 0 Then
            MsgBox("Not Found", MsgBoxStyle.Exclamation, "Find")
            Exit Sub
        End If
        ' The computed column joins item and test name for display; iname "A" with tname "B" shows
        ' "A - B".
        items.Columns.Add("item", GetType(String), "iname + ' - ' + tname")
        CmbItem.DisplayMember = "item"
        CmbItem.ValueMember = "rkey"
        ' Binding a non-empty list selects its first row, which raises SelectedIndexChanged and
        ' fills the box.
        CmbItem.DataSource = items
        CmbItem.Focus()
    End Sub

    Private Sub CmbItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItem.SelectedIndexChanged
        If CmbItem.SelectedIndex < 0 Then Exit Sub
        Rtb1.Text = items.Rows(CmbItem.SelectedIndex)("tresult").ToString()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If CmbItem.SelectedIndex < 0 Then
            MsgBox("Select a result item", MsgBoxStyle.Exclamation, "Save")
            Exit Sub
        End If
        Dim r As DataRow = items.Rows(CmbItem.SelectedIndex)
        ' The text is written to test_result by rkey.
        CLayer.executeUpdate("update test_result set tresult=? where rkey=?", Rtb1.Text, r("rkey"))
        ' Updating the cached row makes picking this item again show the saved text without a new
        ' query.
        r("tresult") = Rtb1.Text
        MsgBox("Result saved", MsgBoxStyle.Information, "Save")
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
