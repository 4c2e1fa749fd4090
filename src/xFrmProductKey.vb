''' <summary>
''' Product registration. No key is made or accepted here: every key is refused.
''' </summary>
Public Class xFrmProductKey
    Inherits System.Windows.Forms.Form
    Friend WithEvents TxtKey As New TextBox
    Friend WithEvents BtnOk As New Button

    Public Sub New()
        Text = "Product Registration"
        ClientSize = New Size(320, 80)
        TxtKey.SetBounds(12, 12, 296, 20)
        BtnOk.SetBounds(228, 44, 80, 26)
        BtnOk.Text = "Register"
        Controls.AddRange(New Control() {TxtKey, BtnOk})
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click
        MsgBox("Invalid product key.", MsgBoxStyle.Exclamation, Text)
    End Sub
End Class
