Public Class FrmSearch
    Inherits System.Windows.Forms.Form
    Public c1, c2, c3, i1, i2, i3, sql As String
    Public data1, data2 As String
End Class
