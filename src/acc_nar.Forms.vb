' The forms that acc_nar declares. Nothing shows them.
Public Class FrmEData
    Inherits System.Windows.Forms.Form
End Class

Public Class FrmData
    Inherits System.Windows.Forms.Form
End Class

Public Class FrmRange
    Inherits System.Windows.Forms.Form
End Class
