Public Class FrmAccEntry
    Inherits System.Windows.Forms.Form
End Class
