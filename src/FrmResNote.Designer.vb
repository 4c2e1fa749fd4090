<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmResNote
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtRefNo = New System.Windows.Forms.TextBox
        Me.TxtPName = New System.Windows.Forms.TextBox
        Me.TxtTCode = New System.Windows.Forms.TextBox
        Me.Rtb1 = New System.Windows.Forms.RichTextBox
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Ref.No"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Patient"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Test"
        '
        'TxtRefNo
        '
        Me.TxtRefNo.Location = New System.Drawing.Point(80, 12)
        Me.TxtRefNo.Name = "TxtRefNo"
        Me.TxtRefNo.ReadOnly = True
        Me.TxtRefNo.Size = New System.Drawing.Size(150, 20)
        Me.TxtRefNo.TabIndex = 1
        Me.TxtRefNo.TabStop = False
        '
        'TxtPName
        '
        Me.TxtPName.Location = New System.Drawing.Point(80, 38)
        Me.TxtPName.Name = "TxtPName"
        Me.TxtPName.ReadOnly = True
        Me.TxtPName.Size = New System.Drawing.Size(352, 20)
        Me.TxtPName.TabIndex = 3
        Me.TxtPName.TabStop = False
        '
        'TxtTCode
        '
        Me.TxtTCode.Location = New System.Drawing.Point(80, 64)
        Me.TxtTCode.Name = "TxtTCode"
        Me.TxtTCode.ReadOnly = True
        Me.TxtTCode.Size = New System.Drawing.Size(352, 20)
        Me.TxtTCode.TabIndex = 5
        Me.TxtTCode.TabStop = False
        '
        'Rtb1
        '
        Me.Rtb1.Location = New System.Drawing.Point(15, 94)
        Me.Rtb1.Name = "Rtb1"
        Me.Rtb1.Size = New System.Drawing.Size(417, 180)
        Me.Rtb1.TabIndex = 6
        Me.Rtb1.Text = ""
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(266, 284)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(80, 26)
        Me.BtnSave.TabIndex = 7
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.Location = New System.Drawing.Point(352, 284)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(80, 26)
        Me.BtnClose.TabIndex = 8
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'FrmResNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(447, 322)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtRefNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtPName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtTCode)
        Me.Controls.Add(Me.Rtb1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmResNote"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Test Note"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtRefNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtPName As System.Windows.Forms.TextBox
    Friend WithEvents TxtTCode As System.Windows.Forms.TextBox
    Friend WithEvents Rtb1 As System.Windows.Forms.RichTextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
