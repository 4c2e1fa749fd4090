Imports ODBCCLayer

''' <summary>
''' The note of one test of a bill (test_result.test_memo, kept on each result row of the test).
''' The caller fills the bill number, the patient, the test name (TxtTCode) and the note.
''' </summary>
Public Class FrmResNote

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If CLayer.executeUpdate("update test_result set test_memo=? where refno=? and tcode in(select tcode from test_report where iname=?)", Rtb1.Text, TxtRefNo.Text, TxtTCode.Text) > 0 Then
            MsgBox("Note saved", MsgBoxStyle.Information, "Save")
        End If
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
