<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTestItemss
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
        Me.BtnOK = New System.Windows.Forms.Button
        Me.BtnClose = New System.Windows.Forms.Button
        Me.TxtUnit = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtNValue = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtTName = New System.Windows.Forms.TextBox
        Me.TxtINote = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtSlNo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.LabIName = New System.Windows.Forms.Label
        Me.CmbTType = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.LstOp = New System.Windows.Forms.ListBox
        Me.GrpList = New System.Windows.Forms.GroupBox
        Me.TxtOp = New System.Windows.Forms.TextBox
        Me.BtnDel = New System.Windows.Forms.Button
        Me.BtnAdd = New System.Windows.Forms.Button
        Me.LabICateg = New System.Windows.Forms.Label
        Me.LabIDept = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.CmbResultType = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.GrpRange = New System.Windows.Forms.GroupBox
        Me.ChkHighlight = New System.Windows.Forms.CheckBox
        Me.ChkAllowedRange = New System.Windows.Forms.CheckBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TxtHighTo = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtHighFrom = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtAllowedTo = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtAllowedFrom = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GrpList.SuspendLayout()
        Me.GrpRange.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnOK
        '
        Me.BtnOK.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOK.ForeColor = System.Drawing.Color.Blue
        Me.BtnOK.Location = New System.Drawing.Point(507, 370)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(100, 31)
        Me.BtnOK.TabIndex = 46
        Me.BtnOK.Text = "OK"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.ForeColor = System.Drawing.Color.Blue
        Me.BtnClose.Location = New System.Drawing.Point(613, 370)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(91, 31)
        Me.BtnClose.TabIndex = 47
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'TxtUnit
        '
        Me.TxtUnit.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUnit.Location = New System.Drawing.Point(120, 44)
        Me.TxtUnit.Name = "TxtUnit"
        Me.TxtUnit.Size = New System.Drawing.Size(297, 26)
        Me.TxtUnit.TabIndex = 40
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 19)
        Me.Label6.TabIndex = 54
        Me.Label6.Text = "Units"
        '
        'TxtNValue
        '
        Me.TxtNValue.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNValue.Location = New System.Drawing.Point(120, 79)
        Me.TxtNValue.Multiline = True
        Me.TxtNValue.Name = "TxtNValue"
        Me.TxtNValue.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxtNValue.Size = New System.Drawing.Size(297, 95)
        Me.TxtNValue.TabIndex = 36
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 82)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 19)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "Normal Values"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(27, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 19)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "Test Name"
        '
        'TxtTName
        '
        Me.TxtTName.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTName.Location = New System.Drawing.Point(136, 45)
        Me.TxtTName.Name = "TxtTName"
        Me.TxtTName.Size = New System.Drawing.Size(395, 26)
        Me.TxtTName.TabIndex = 34
        '
        'TxtINote
        '
        Me.TxtINote.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtINote.Location = New System.Drawing.Point(120, 185)
        Me.TxtINote.Multiline = True
        Me.TxtINote.Name = "TxtINote"
        Me.TxtINote.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxtINote.Size = New System.Drawing.Size(297, 93)
        Me.TxtINote.TabIndex = 56
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 187)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 19)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Note/Method"
        '
        'TxtSlNo
        '
        Me.TxtSlNo.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSlNo.Location = New System.Drawing.Point(425, 12)
        Me.TxtSlNo.Name = "TxtSlNo"
        Me.TxtSlNo.Size = New System.Drawing.Size(106, 26)
        Me.TxtSlNo.TabIndex = 58
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(370, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 19)
        Me.Label4.TabIndex = 59
        Me.Label4.Text = "Sl.No."
        '
        'LabIName
        '
        Me.LabIName.BackColor = System.Drawing.Color.Gainsboro
        Me.LabIName.Location = New System.Drawing.Point(1088, 36)
        Me.LabIName.Name = "LabIName"
        Me.LabIName.Size = New System.Drawing.Size(97, 26)
        Me.LabIName.TabIndex = 60
        Me.LabIName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbTType
        '
        Me.CmbTType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTType.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbTType.FormattingEnabled = True
        Me.CmbTType.Items.AddRange(New Object() {"Test Item", "Heading", "Page Break"})
        Me.CmbTType.Location = New System.Drawing.Point(136, 11)
        Me.CmbTType.Name = "CmbTType"
        Me.CmbTType.Size = New System.Drawing.Size(228, 27)
        Me.CmbTType.TabIndex = 63
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(28, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 19)
        Me.Label10.TabIndex = 64
        Me.Label10.Text = "Item Type"
        '
        'LstOp
        '
        Me.LstOp.FormattingEnabled = True
        Me.LstOp.ItemHeight = 19
        Me.LstOp.Location = New System.Drawing.Point(13, 20)
        Me.LstOp.Name = "LstOp"
        Me.LstOp.Size = New System.Drawing.Size(247, 194)
        Me.LstOp.TabIndex = 66
        '
        'GrpList
        '
        Me.GrpList.Controls.Add(Me.TxtOp)
        Me.GrpList.Controls.Add(Me.BtnDel)
        Me.GrpList.Controls.Add(Me.BtnAdd)
        Me.GrpList.Controls.Add(Me.LstOp)
        Me.GrpList.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpList.Location = New System.Drawing.Point(428, -1)
        Me.GrpList.Name = "GrpList"
        Me.GrpList.Size = New System.Drawing.Size(275, 280)
        Me.GrpList.TabIndex = 67
        Me.GrpList.TabStop = False
        Me.GrpList.Text = "List of possible Results"
        '
        'TxtOp
        '
        Me.TxtOp.Location = New System.Drawing.Point(13, 217)
        Me.TxtOp.Name = "TxtOp"
        Me.TxtOp.Size = New System.Drawing.Size(247, 27)
        Me.TxtOp.TabIndex = 69
        '
        'BtnDel
        '
        Me.BtnDel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDel.ForeColor = System.Drawing.Color.Black
        Me.BtnDel.Location = New System.Drawing.Point(112, 248)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(71, 28)
        Me.BtnDel.TabIndex = 68
        Me.BtnDel.Text = "Delete"
        Me.BtnDel.UseVisualStyleBackColor = True
        '
        'BtnAdd
        '
        Me.BtnAdd.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.ForeColor = System.Drawing.Color.Black
        Me.BtnAdd.Location = New System.Drawing.Point(189, 248)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(71, 28)
        Me.BtnAdd.TabIndex = 67
        Me.BtnAdd.Text = "Add"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'LabICateg
        '
        Me.LabICateg.BackColor = System.Drawing.Color.Gainsboro
        Me.LabICateg.Location = New System.Drawing.Point(1087, 70)
        Me.LabICateg.Name = "LabICateg"
        Me.LabICateg.Size = New System.Drawing.Size(98, 26)
        Me.LabICateg.TabIndex = 68
        Me.LabICateg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabIDept
        '
        Me.LabIDept.BackColor = System.Drawing.Color.Gainsboro
        Me.LabIDept.Location = New System.Drawing.Point(1087, 9)
        Me.LabIDept.Name = "LabIDept"
        Me.LabIDept.Size = New System.Drawing.Size(98, 25)
        Me.LabIDept.TabIndex = 69
        Me.LabIDept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(1001, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 19)
        Me.Label12.TabIndex = 71
        Me.Label12.Text = "Department"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Location = New System.Drawing.Point(18, 367)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(481, 37)
        Me.Label8.TabIndex = 73
        Me.Label8.Text = "Changes in normal values will no effect the existing results"
        '
        'CmbResultType
        '
        Me.CmbResultType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbResultType.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbResultType.FormattingEnabled = True
        Me.CmbResultType.Items.AddRange(New Object() {"Text", "List", "Numeric", "Multiline"})
        Me.CmbResultType.Location = New System.Drawing.Point(120, 8)
        Me.CmbResultType.Name = "CmbResultType"
        Me.CmbResultType.Size = New System.Drawing.Size(297, 27)
        Me.CmbResultType.TabIndex = 74
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 19)
        Me.Label9.TabIndex = 75
        Me.Label9.Text = "Result Type"
        '
        'GrpRange
        '
        Me.GrpRange.Controls.Add(Me.ChkHighlight)
        Me.GrpRange.Controls.Add(Me.ChkAllowedRange)
        Me.GrpRange.Controls.Add(Me.Label15)
        Me.GrpRange.Controls.Add(Me.TxtHighTo)
        Me.GrpRange.Controls.Add(Me.Label16)
        Me.GrpRange.Controls.Add(Me.TxtHighFrom)
        Me.GrpRange.Controls.Add(Me.Label14)
        Me.GrpRange.Controls.Add(Me.TxtAllowedTo)
        Me.GrpRange.Controls.Add(Me.Label13)
        Me.GrpRange.Controls.Add(Me.TxtAllowedFrom)
        Me.GrpRange.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpRange.Location = New System.Drawing.Point(714, -1)
        Me.GrpRange.Name = "GrpRange"
        Me.GrpRange.Size = New System.Drawing.Size(275, 280)
        Me.GrpRange.TabIndex = 76
        Me.GrpRange.TabStop = False
        Me.GrpRange.Text = "Result Ranges"
        '
        'ChkHighlight
        '
        Me.ChkHighlight.AutoSize = True
        Me.ChkHighlight.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkHighlight.Location = New System.Drawing.Point(24, 148)
        Me.ChkHighlight.Name = "ChkHighlight"
        Me.ChkHighlight.Size = New System.Drawing.Size(103, 19)
        Me.ChkHighlight.TabIndex = 80
        Me.ChkHighlight.Text = "Normal Range"
        Me.ChkHighlight.UseVisualStyleBackColor = True
        '
        'ChkAllowedRange
        '
        Me.ChkAllowedRange.AutoSize = True
        Me.ChkAllowedRange.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAllowedRange.Location = New System.Drawing.Point(24, 39)
        Me.ChkAllowedRange.Name = "ChkAllowedRange"
        Me.ChkAllowedRange.Size = New System.Drawing.Size(107, 19)
        Me.ChkAllowedRange.TabIndex = 79
        Me.ChkAllowedRange.Text = "Allowed Range"
        Me.ChkAllowedRange.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(43, 214)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 19)
        Me.Label15.TabIndex = 78
        Me.Label15.Text = "To"
        '
        'TxtHighTo
        '
        Me.TxtHighTo.Enabled = False
        Me.TxtHighTo.Location = New System.Drawing.Point(111, 209)
        Me.TxtHighTo.Name = "TxtHighTo"
        Me.TxtHighTo.Size = New System.Drawing.Size(120, 27)
        Me.TxtHighTo.TabIndex = 77
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(43, 181)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 19)
        Me.Label16.TabIndex = 76
        Me.Label16.Text = "From"
        '
        'TxtHighFrom
        '
        Me.TxtHighFrom.Enabled = False
        Me.TxtHighFrom.Location = New System.Drawing.Point(111, 173)
        Me.TxtHighFrom.Name = "TxtHighFrom"
        Me.TxtHighFrom.Size = New System.Drawing.Size(120, 27)
        Me.TxtHighFrom.TabIndex = 74
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(43, 103)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(24, 19)
        Me.Label14.TabIndex = 73
        Me.Label14.Text = "To"
        '
        'TxtAllowedTo
        '
        Me.TxtAllowedTo.Enabled = False
        Me.TxtAllowedTo.Location = New System.Drawing.Point(111, 100)
        Me.TxtAllowedTo.Name = "TxtAllowedTo"
        Me.TxtAllowedTo.Size = New System.Drawing.Size(120, 27)
        Me.TxtAllowedTo.TabIndex = 72
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(43, 67)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 19)
        Me.Label13.TabIndex = 71
        Me.Label13.Text = "From"
        '
        'TxtAllowedFrom
        '
        Me.TxtAllowedFrom.Enabled = False
        Me.TxtAllowedFrom.Location = New System.Drawing.Point(111, 64)
        Me.TxtAllowedFrom.Name = "TxtAllowedFrom"
        Me.TxtAllowedFrom.Size = New System.Drawing.Size(120, 27)
        Me.TxtAllowedFrom.TabIndex = 69
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TxtINote)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.CmbResultType)
        Me.Panel1.Controls.Add(Me.GrpRange)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TxtUnit)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TxtNValue)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.GrpList)
        Me.Panel1.Location = New System.Drawing.Point(16, 76)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1021, 286)
        Me.Panel1.TabIndex = 77
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(1003, 76)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(106, 19)
        Me.Label11.TabIndex = 70
        Me.Label11.Text = "Group Heading"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(1001, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 19)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Billing Name"
        '
        'FtmTests
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(727, 408)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.LabIDept)
        Me.Controls.Add(Me.LabICateg)
        Me.Controls.Add(Me.CmbTType)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.LabIName)
        Me.Controls.Add(Me.TxtSlNo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtTName)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FtmTests"
        Me.Text = "Results Items"
        Me.GrpList.ResumeLayout(False)
        Me.GrpList.PerformLayout()
        Me.GrpRange.ResumeLayout(False)
        Me.GrpRange.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents TxtUnit As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtNValue As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtTName As System.Windows.Forms.TextBox
    Friend WithEvents TxtINote As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtSlNo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabIName As System.Windows.Forms.Label
    Friend WithEvents CmbTType As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LstOp As System.Windows.Forms.ListBox
    Friend WithEvents GrpList As System.Windows.Forms.GroupBox
    Friend WithEvents TxtOp As System.Windows.Forms.TextBox
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents LabICateg As System.Windows.Forms.Label
    Friend WithEvents LabIDept As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CmbResultType As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GrpRange As System.Windows.Forms.GroupBox
    Friend WithEvents TxtAllowedFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtHighTo As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtHighFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtAllowedTo As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ChkHighlight As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAllowedRange As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
