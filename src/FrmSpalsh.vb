Public Class FrmSpalsh
    ' The About box: the program's name, its version and the lab it is licensed to.
    Private Sub FrmSpalsh_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabTitle.Text = ObratecGlobals.appname & " - Medical Laboratory Management Software"
        LabVersion.Text = "Version " & My.Application.Info.Version.ToString()
        LabLab.Text = ODBCCLayer.CLayer.CompName
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Close()
    End Sub
End Class
