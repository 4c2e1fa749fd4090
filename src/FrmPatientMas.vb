Public Class FrmPatientMas
    Inherits System.Windows.Forms.Form
    Friend WithEvents TxtSearch As New TextBox
    Public pid As String = ""
    Public Sub NewPatient()
    End Sub
End Class
