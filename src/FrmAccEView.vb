Public Class FrmAccEView
    Inherits System.Windows.Forms.Form
    Public Sub setUpFrom(ByVal t As AccViewType)
    End Sub
End Class
