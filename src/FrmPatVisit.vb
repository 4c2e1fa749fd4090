Public Class FrmPatVisit
    Inherits System.Windows.Forms.Form
End Class
