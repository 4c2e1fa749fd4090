<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSpalsh
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabTitle = New System.Windows.Forms.Label
        Me.LabVersion = New System.Windows.Forms.Label
        Me.LabLab = New System.Windows.Forms.Label
        Me.BtnOk = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabTitle
        '
        Me.LabTitle.AutoSize = True
        Me.LabTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabTitle.Location = New System.Drawing.Point(20, 20)
        Me.LabTitle.Name = "LabTitle"
        '
        'LabVersion
        '
        Me.LabVersion.AutoSize = True
        Me.LabVersion.Location = New System.Drawing.Point(20, 50)
        Me.LabVersion.Name = "LabVersion"
        '
        'LabLab
        '
        Me.LabLab.AutoSize = True
        Me.LabLab.Location = New System.Drawing.Point(20, 75)
        Me.LabLab.Name = "LabLab"
        '
        'BtnOk
        '
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(400, 110)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(80, 26)
        Me.BtnOk.Text = "OK"
        '
        'FrmSpalsh
        '
        Me.AcceptButton = Me.BtnOk
        Me.ClientSize = New System.Drawing.Size(500, 150)
        Me.Controls.Add(Me.LabTitle)
        Me.Controls.Add(Me.LabVersion)
        Me.Controls.Add(Me.LabLab)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSpalsh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabTitle As System.Windows.Forms.Label
    Friend WithEvents LabVersion As System.Windows.Forms.Label
    Friend WithEvents LabLab As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
End Class
