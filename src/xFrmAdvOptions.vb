' Lists patients whose rdate falls within the two date pickers, with a balance column of tamt
' minus damt minus pamt, and uploads one patient when the grid's first column is clicked. The
' click handler re-reads the full patient row by refno and reads sys_uid from sys_tab. It then
' builds a URL-encoded form string and shows the upload reply in a message box. The grid must be
' loaded first; header clicks and other columns are ignored.
Imports ODBCCLayer
Public Class xFrmAdvOptions

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        load_BillSummary()
    End Sub
    ''' <summary>
    ''' Balance example: tamt 500, damt 50, pamt 300 gives bamt 150; rows sort by rdate, then
    ''' prefno.
    ''' </summary>
    Sub load_BillSummary()
        ' The end date is moved one day forward so visits during the whole last day fall inside
        ' the range; picking 5 Mar gives an exclusive upper bound of 6 Mar 00:00.
        Dgv1.DataSource = ODBCCLayer.CLayer.getDataTable("select refno,rdate,pname,dname,paddr,tamt-damt-pamt as bamt from patients where rdate >= #" & Format(Dtp1.Value.Date, "dd-MMM-yyyy") & "# and rdate < #" & Format(Dtp2.Value.Date.AddDays(1), "dd-MMM-yyyy") & "# order by rdate,prefno")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    Private Sub Dgv1_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv1.CellClick
        If e.ColumnIndex = 0 AndAlso e.RowIndex >= 0 Then
            Dim vrow As DataGridViewRow = Dgv1.Rows(e.RowIndex)
            Dim refno As String = vrow.Cells("refno").Value
            Dim lcode As String = CLayer.getValue("select sys_uid from sys_tab")
            ' Doubling apostrophes keeps a refno such as O'Neil inside the SQL string literal.
            Dim dr As DataRow = CLayer.getDataRow("select * from patients where refno='" & Replace(refno, "'", "''") & "'")
            If dr IsNot Nothing Then
                Dim params As String = "refno=" & FormValue(OnlineReports.generateUserId(dr("refno"))) & "&pname=" & FormValue(dr("pname")) & "&ppwd=" & FormValue(dr("ppass")) & "&dcode=" & FormValue(dr("dname")) & "&lcode=" & FormValue(lcode)
                MsgBox(OnlineReports.uploadPatient(params))
            End If
        End If
    End Sub

    ''' <summary>
    ''' EscapeDataString percent-encodes &amp; and =, so "A&amp;B" becomes "A%26B" and cannot split
    ''' the parameter pairs.
    ''' </summary>
    Private Function FormValue(ByVal value As Object) As String
        Dim text As String = Convert.ToString(value)
        If text Is Nothing Then text = ""
        Return Uri.EscapeDataString(text)
    End Function

    Private Sub Dgv1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv1.CellContentClick

    End Sub

    Private Sub Label13_Click(sender As System.Object, e As System.EventArgs) Handles Label13.Click

    End Sub
End Class
