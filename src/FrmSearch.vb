Imports ODBCCLayer

''' <summary>
''' The lookup the billing window opens to pick a test. It lists "select c1, c2" & sql under the
''' captions i1, i2 and i3 (c3 names the third column that sql selects), narrows the list to the
''' rows whose first column holds the typed text, and returns the chosen row's first two values
''' in data1 and data2. Both stay Nothing when the lookup is cancelled.
''' </summary>
Public Class FrmSearch
    Public c1, c2, c3, i1, i2, i3, sql As String
    Public data1, data2 As String
    Dim dt As DataTable

    ''' <summary>
    ''' The column name a select-list item gives: the alias after "as", else the item itself.
    ''' </summary>
    Private Shared Function colName(ByVal item As String) As String
        Dim k As Integer = item.ToLower.LastIndexOf(" as ")
        If k >= 0 Then Return item.Substring(k + 4).Trim
        Return item.Trim
    End Function

    Private Sub FrmSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dt = CLayer.getDataTable("select " & c1 & "," & c2 & sql)
        Col1.DataPropertyName = colName(c1)
        Col2.DataPropertyName = colName(c2)
        Col3.DataPropertyName = colName(c3)
        Col1.HeaderText = i1
        Col2.HeaderText = i2
        Col3.HeaderText = i3
        Dgv1.DataSource = dt.DefaultView
        LabMsg.Text = dt.DefaultView.Count & " Rows Found"
        TxtSearch.Focus()
    End Sub

    ''' <summary>
    ''' Every keystroke narrows the list to the rows whose first column contains the text. The
    ''' filter's wildcard and bracket characters are wrapped in brackets so they match themselves.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        If dt Is Nothing Then Exit Sub
        Dim s As String = ""
        For Each ch As Char In TxtSearch.Text
            If "[]*%".IndexOf(ch) >= 0 Then s &= "[" & ch & "]" Else s &= ch
        Next
        dt.DefaultView.RowFilter = "[" & colName(c1) & "] like '%" & s.Replace("'", "''") & "%'"
        LabMsg.Text = dt.DefaultView.Count & " Rows Found"
    End Sub

    Private Sub TxtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSearch.KeyDown
        If e.KeyCode = Keys.Down Then
            If dt IsNot Nothing AndAlso dt.DefaultView.Count > 0 Then Dgv1.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            OKClick()
        End If
    End Sub

    Private Sub Dgv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Dgv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            OKClick()
        End If
    End Sub

    Private Sub Dgv1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv1.CellDoubleClick
        If e.RowIndex >= 0 Then OKClick()
    End Sub

    ''' <summary>
    ''' Returns the current row: its first column in data1 and its second in data2.
    ''' </summary>
    Public Sub OKClick()
        If Dgv1.CurrentRow Is Nothing Then
            MsgBox("No rows selected", MsgBoxStyle.Exclamation, "Search")
            TxtSearch.Focus()
            Exit Sub
        End If
        Dim r As DataRowView = Dgv1.CurrentRow.DataBoundItem
        data1 = r(colName(c1)).ToString
        data2 = r(colName(c2)).ToString
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Public Sub CancelClick()
        data1 = Nothing
        data2 = Nothing
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OKClick()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CancelClick()
    End Sub
End Class
