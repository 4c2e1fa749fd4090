Partial Class FrmResults
    Public Sub fillGridR()
    End Sub

    Public Sub fillGridR(ByVal refno As String, ByVal iname As String)
    End Sub
End Class
