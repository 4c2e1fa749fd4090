Public Class FrmRTFResult
    Inherits System.Windows.Forms.Form
End Class
