<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReceiptEntry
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
        Me.Label3 = New System.Windows.Forms.Label
        Me.Dtp = New System.Windows.Forms.DateTimePicker
        Me.LabCBal = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnClose = New System.Windows.Forms.Button
        Me.LabBal = New System.Windows.Forms.Label
        Me.LabRDate = New System.Windows.Forms.Label
        Me.LabTotal = New System.Windows.Forms.Label
        Me.TxtPAid = New System.Windows.Forms.Label
        Me.CmbDName = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtAddr = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtPName = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.BtnSearchRef = New System.Windows.Forms.Button
        Me.TxtRefNo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CmbPMode = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TxtAmt = New System.Windows.Forms.Label
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(431, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 17)
        Me.Label3.TabIndex = 101
        Me.Label3.Text = "Receipt Date"
        '
        'Dtp
        '
        Me.Dtp.CustomFormat = "dd-MMM-yyyy"
        Me.Dtp.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dtp.Location = New System.Drawing.Point(533, 108)
        Me.Dtp.Name = "Dtp"
        Me.Dtp.Size = New System.Drawing.Size(152, 25)
        Me.Dtp.TabIndex = 100
        '
        'LabCBal
        '
        Me.LabCBal.BackColor = System.Drawing.Color.White
        Me.LabCBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabCBal.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabCBal.Location = New System.Drawing.Point(503, 386)
        Me.LabCBal.Name = "LabCBal"
        Me.LabCBal.Size = New System.Drawing.Size(149, 29)
        Me.LabCBal.TabIndex = 97
        Me.LabCBal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(160, 208)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(111, 17)
        Me.Label5.TabIndex = 99
        Me.Label5.Text = "Receipt Amount"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(384, 395)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(114, 17)
        Me.Label11.TabIndex = 96
        Me.Label11.Text = "Current Balance"
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.ForeColor = System.Drawing.Color.White
        Me.BtnSave.Location = New System.Drawing.Point(485, 317)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(97, 32)
        Me.BtnSave.TabIndex = 94
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.ForeColor = System.Drawing.Color.White
        Me.BtnClose.Location = New System.Drawing.Point(596, 316)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(97, 32)
        Me.BtnClose.TabIndex = 95
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'LabBal
        '
        Me.LabBal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabBal.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabBal.Location = New System.Drawing.Point(238, 395)
        Me.LabBal.Name = "LabBal"
        Me.LabBal.Size = New System.Drawing.Size(134, 23)
        Me.LabBal.TabIndex = 76
        Me.LabBal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabRDate
        '
        Me.LabRDate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabRDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabRDate.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabRDate.Location = New System.Drawing.Point(324, 19)
        Me.LabRDate.Name = "LabRDate"
        Me.LabRDate.Size = New System.Drawing.Size(132, 23)
        Me.LabRDate.TabIndex = 92
        Me.LabRDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabTotal
        '
        Me.LabTotal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabTotal.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTotal.Location = New System.Drawing.Point(533, 34)
        Me.LabTotal.Name = "LabTotal"
        Me.LabTotal.Size = New System.Drawing.Size(151, 23)
        Me.LabTotal.TabIndex = 74
        Me.LabTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtPAid
        '
        Me.TxtPAid.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtPAid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPAid.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPAid.Location = New System.Drawing.Point(533, 72)
        Me.TxtPAid.Name = "TxtPAid"
        Me.TxtPAid.Size = New System.Drawing.Size(151, 23)
        Me.TxtPAid.TabIndex = 89
        Me.TxtPAid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbDName
        '
        Me.CmbDName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbDName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CmbDName.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbDName.Location = New System.Drawing.Point(110, 72)
        Me.CmbDName.Name = "CmbDName"
        Me.CmbDName.Size = New System.Drawing.Size(292, 23)
        Me.CmbDName.TabIndex = 88
        Me.CmbDName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(431, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 17)
        Me.Label9.TabIndex = 73
        Me.Label9.Text = "Bill Amount"
        '
        'TxtAddr
        '
        Me.TxtAddr.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtAddr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAddr.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAddr.Location = New System.Drawing.Point(110, 108)
        Me.TxtAddr.Name = "TxtAddr"
        Me.TxtAddr.Size = New System.Drawing.Size(292, 25)
        Me.TxtAddr.TabIndex = 85
        Me.TxtAddr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(431, 78)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(91, 17)
        Me.Label10.TabIndex = 78
        Me.Label10.Text = "Amount Paid"
        '
        'TxtPName
        '
        Me.TxtPName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtPName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPName.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPName.Location = New System.Drawing.Point(110, 34)
        Me.TxtPName.Name = "TxtPName"
        Me.TxtPName.Size = New System.Drawing.Size(292, 23)
        Me.TxtPName.TabIndex = 84
        Me.TxtPName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(119, 401)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 17)
        Me.Label7.TabIndex = 75
        Me.Label7.Text = "Balance Amount"
        '
        'BtnSearchRef
        '
        Me.BtnSearchRef.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnSearchRef.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSearchRef.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSearchRef.ForeColor = System.Drawing.Color.White
        Me.BtnSearchRef.Location = New System.Drawing.Point(205, 19)
        Me.BtnSearchRef.Name = "BtnSearchRef"
        Me.BtnSearchRef.Size = New System.Drawing.Size(30, 22)
        Me.BtnSearchRef.TabIndex = 72
        Me.BtnSearchRef.UseVisualStyleBackColor = False
        '
        'TxtRefNo
        '
        Me.TxtRefNo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtRefNo.Font = New System.Drawing.Font("Arial", 14.0!)
        Me.TxtRefNo.ForeColor = System.Drawing.Color.Maroon
        Me.TxtRefNo.Location = New System.Drawing.Point(82, 19)
        Me.TxtRefNo.Name = "TxtRefNo"
        Me.TxtRefNo.Size = New System.Drawing.Size(121, 22)
        Me.TxtRefNo.TabIndex = 71
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 76)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 17)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "Ref. By"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(255, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 17)
        Me.Label4.TabIndex = 66
        Me.Label4.Text = "Ref. Date"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(20, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 17)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Ref. No"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 17)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "Patient Name"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(13, 113)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 20)
        Me.Label8.TabIndex = 69
        Me.Label8.Text = "Phone"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.tit2
        Me.PictureBox2.Location = New System.Drawing.Point(438, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(250, 58)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 105
        Me.PictureBox2.TabStop = False
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.AliceBlue
        Me.Label17.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label17.Location = New System.Drawing.Point(578, -1)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(254, 58)
        Me.Label17.TabIndex = 106
        Me.Label17.Text = "Receipt Entry"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(-5, 53)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(481, 3)
        Me.Label25.TabIndex = 107
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(-1, 55)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(821, 260)
        Me.Panel1.TabIndex = 108
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtAmt)
        Me.GroupBox1.Controls.Add(Me.CmbPMode)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Dtp)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.LabTotal)
        Me.GroupBox1.Controls.Add(Me.TxtPAid)
        Me.GroupBox1.Controls.Add(Me.CmbDName)
        Me.GroupBox1.Controls.Add(Me.TxtPName)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.TxtAddr)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(700, 248)
        Me.GroupBox1.TabIndex = 102
        Me.GroupBox1.TabStop = False
        '
        'CmbPMode
        '
        Me.CmbPMode.BackColor = System.Drawing.Color.White
        Me.CmbPMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbPMode.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.CmbPMode.FormattingEnabled = True
        Me.CmbPMode.Location = New System.Drawing.Point(295, 156)
        Me.CmbPMode.Margin = New System.Windows.Forms.Padding(1)
        Me.CmbPMode.Name = "CmbPMode"
        Me.CmbPMode.Size = New System.Drawing.Size(253, 26)
        Me.CmbPMode.TabIndex = 118
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(160, 160)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(150, 19)
        Me.Label30.TabIndex = 119
        Me.Label30.Text = "Payment Mode"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.tit2
        Me.PictureBox1.Location = New System.Drawing.Point(238, 313)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(241, 57)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 109
        Me.PictureBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(0, 312)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(318, 3)
        Me.Label12.TabIndex = 110
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.AliceBlue
        Me.Label13.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(422, 308)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(389, 53)
        Me.Label13.TabIndex = 111
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.AliceBlue
        Me.PictureBox3.Image = My.Resources.Resources.money
        Me.PictureBox3.Location = New System.Drawing.Point(541, 12)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 112
        Me.PictureBox3.TabStop = False
        '
        'TxtAmt
        '
        Me.TxtAmt.BackColor = System.Drawing.Color.White
        Me.TxtAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmt.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAmt.Location = New System.Drawing.Point(295, 193)
        Me.TxtAmt.Name = "TxtAmt"
        Me.TxtAmt.Size = New System.Drawing.Size(254, 32)
        Me.TxtAmt.TabIndex = 120
        Me.TxtAmt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmReceiptEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.ClientSize = New System.Drawing.Size(720, 355)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LabRDate)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LabCBal)
        Me.Controls.Add(Me.LabBal)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.TxtRefNo)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnSearchRef)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label13)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmReceiptEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Receipt Entry"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabRDate As System.Windows.Forms.Label
    Friend WithEvents CmbDName As System.Windows.Forms.Label
    Friend WithEvents TxtAddr As System.Windows.Forms.Label
    Friend WithEvents TxtPName As System.Windows.Forms.Label
    Friend WithEvents BtnSearchRef As System.Windows.Forms.Button
    Friend WithEvents TxtRefNo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LabBal As System.Windows.Forms.Label
    Friend WithEvents LabTotal As System.Windows.Forms.Label
    Friend WithEvents TxtPAid As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents LabCBal As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents CmbPMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtAmt As System.Windows.Forms.Label
End Class
