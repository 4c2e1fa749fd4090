Public Class FrmTestBillItems
    Inherits System.Windows.Forms.Form
End Class
