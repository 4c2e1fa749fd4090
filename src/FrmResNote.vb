Public Class FrmResNote
    Inherits System.Windows.Forms.Form
    Friend WithEvents TxtRefNo As New TextBox
    Friend WithEvents TxtPName As New TextBox
    Friend WithEvents TxtTCode As New TextBox
    Friend WithEvents Rtb1 As New RichTextBox
End Class
