Public Class FrmDoctors
    Inherits System.Windows.Forms.Form
    Public Sub setup(ByVal kind As String)
    End Sub
End Class
