Public Class FrmPatHistory
    Inherits System.Windows.Forms.Form
End Class
