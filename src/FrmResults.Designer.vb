Partial Class FrmResults
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmResults))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label4 = New System.Windows.Forms.Label
        Me.LabRDate = New System.Windows.Forms.Label
        Me.BTnToPDF = New System.Windows.Forms.Button
        Me.BtnSaveRow = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.LabTest = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.ChkEco = New System.Windows.Forms.CheckBox
        Me.PDoc = New System.Drawing.Printing.PrintDocument
        Me.Button2 = New System.Windows.Forms.Button
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.Label19 = New System.Windows.Forms.Label
        Me.LabPRefNo = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtRefNo = New System.Windows.Forms.TextBox
        Me.TxtPName = New System.Windows.Forms.Label
        Me.TxtAddr = New System.Windows.Forms.Label
        Me.CmbSex = New System.Windows.Forms.Label
        Me.TxtAge = New System.Windows.Forms.Label
        Me.CmbDName = New System.Windows.Forms.Label
        Me.BtnNew = New System.Windows.Forms.Button
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.v1 = New System.Windows.Forms.ListView
        Me.TxtPAid = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.LabBal = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.LabTotal = New System.Windows.Forms.Label
        Me.LabRefDtTime = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtNote = New System.Windows.Forms.TextBox
        Me.ChkAllTest = New System.Windows.Forms.CheckBox
        Me.LabSmplDate = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ChkHighLight = New System.Windows.Forms.CheckBox
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.TxtResult = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtUnit = New System.Windows.Forms.TextBox
        Me.TxtNValue = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.BtnClose = New System.Windows.Forms.Button
        Me.PanelPResult = New System.Windows.Forms.Panel
        Me.Label16 = New System.Windows.Forms.Label
        Me.CmbResult = New System.Windows.Forms.ComboBox
        Me.BtnSave = New System.Windows.Forms.Button
        Me.Dgv = New System.Windows.Forms.DataGridView
        Me.BtnDelRow = New System.Windows.Forms.Button
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.LabStaff = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Button16 = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.LabPID = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.LabPassword = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.LabLogin = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.CmbLabName = New System.Windows.Forms.ComboBox
        Me.TxtEMail = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.ChkMiddle = New System.Windows.Forms.CheckBox
        Me.LabMsg = New System.Windows.Forms.Label
        Me.ChkAuto = New System.Windows.Forms.CheckBox
        Me.BtnPdfWhatsApp = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.BtnSendReadySMS = New System.Windows.Forms.Button
        Me.TxtCanNote = New System.Windows.Forms.Label
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.BtnLinkWhatsapp = New System.Windows.Forms.Button
        Me.ChkRepeated = New System.Windows.Forms.CheckBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label26 = New System.Windows.Forms.Label
        Me.P2 = New System.Windows.Forms.Panel
        Me.Button12 = New System.Windows.Forms.Button
        Me.Lab1 = New System.Windows.Forms.Label
        Me.BtnUpload = New System.Windows.Forms.Button
        Me.BtnBowse = New System.Windows.Forms.Button
        Me.LabLink = New System.Windows.Forms.LinkLabel
        Me.Button14 = New System.Windows.Forms.Button
        Me.Label34 = New System.Windows.Forms.Label
        Me.Button17 = New System.Windows.Forms.Button
        Me.PanResHint = New System.Windows.Forms.Panel
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.P1 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Button10 = New System.Windows.Forms.Button
        Me.LabSMS = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.labmsg1 = New System.Windows.Forms.Label
        Me.BtnSearchRef = New System.Windows.Forms.Button
        Me.DlgSave = New System.Windows.Forms.SaveFileDialog
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.LabResHints = New System.Windows.Forms.Label
        Me.BtnRepStatus = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Button22 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Button20 = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.CmbRepSatatus = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Button21 = New System.Windows.Forms.Button
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.LabPatNote = New System.Windows.Forms.Label
        Me.Button18 = New System.Windows.Forms.Button
        Me.PanelMsg = New System.Windows.Forms.Panel
        Me.ImgTel = New System.Windows.Forms.PictureBox
        Me.PanelMsgLabel = New System.Windows.Forms.Label
        Me.PanelMsgAnimated = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button23 = New System.Windows.Forms.Button
        Me.tname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tresult = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.munit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nvalues = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tcode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.slno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.iname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ttype = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tnote = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.munit1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nunit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.rkey = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.hflag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel1.SuspendLayout()
        Me.PanelPResult.SuspendLayout()
        CType(Me.Dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.P2.SuspendLayout()
        Me.PanResHint.SuspendLayout()
        Me.P1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.PanelMsg.SuspendLayout()
        CType(Me.ImgTel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(71, 619)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 19)
        Me.Label4.TabIndex = 66
        Me.Label4.Text = "Ref.Date"
        Me.Label4.Visible = False
        '
        'LabRDate
        '
        Me.LabRDate.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabRDate.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.LabRDate.Location = New System.Drawing.Point(239, 61)
        Me.LabRDate.Name = "LabRDate"
        Me.LabRDate.Size = New System.Drawing.Size(108, 23)
        Me.LabRDate.TabIndex = 92
        Me.LabRDate.Text = "00"
        Me.LabRDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabRDate.Visible = False
        '
        'BTnToPDF
        '
        Me.BTnToPDF.BackColor = System.Drawing.Color.Indigo
        Me.BTnToPDF.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BTnToPDF.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BTnToPDF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BTnToPDF.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTnToPDF.ForeColor = System.Drawing.Color.White
        Me.BTnToPDF.Image = CType(resources.GetObject("BTnToPDF.Image"), System.Drawing.Image)
        Me.BTnToPDF.Location = New System.Drawing.Point(823, 6)
        Me.BTnToPDF.Name = "BTnToPDF"
        Me.BTnToPDF.Size = New System.Drawing.Size(53, 48)
        Me.BTnToPDF.TabIndex = 117
        Me.BTnToPDF.UseVisualStyleBackColor = False
        '
        'BtnSaveRow
        '
        Me.BtnSaveRow.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSaveRow.Location = New System.Drawing.Point(156, 588)
        Me.BtnSaveRow.Name = "BtnSaveRow"
        Me.BtnSaveRow.Size = New System.Drawing.Size(67, 24)
        Me.BtnSaveRow.TabIndex = 110
        Me.BtnSaveRow.Text = "OK"
        Me.BtnSaveRow.UseVisualStyleBackColor = True
        Me.BtnSaveRow.Visible = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(335, 591)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(91, 24)
        Me.Button1.TabIndex = 97
        Me.Button1.Text = "Trim"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'LabTest
        '
        Me.LabTest.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabTest.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTest.Location = New System.Drawing.Point(71, 590)
        Me.LabTest.Name = "LabTest"
        Me.LabTest.Size = New System.Drawing.Size(79, 24)
        Me.LabTest.TabIndex = 108
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(24, 593)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 19)
        Me.Label15.TabIndex = 107
        Me.Label15.Text = "Test"
        '
        'ChkEco
        '
        Me.ChkEco.AutoSize = True
        Me.ChkEco.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkEco.Location = New System.Drawing.Point(180, 218)
        Me.ChkEco.Name = "ChkEco"
        Me.ChkEco.Size = New System.Drawing.Size(77, 19)
        Me.ChkEco.TabIndex = 99
        Me.ChkEco.Text = "Economy "
        Me.ChkEco.UseVisualStyleBackColor = True
        Me.ChkEco.Visible = False
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(231, 588)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(87, 24)
        Me.Button2.TabIndex = 102
        Me.Button2.Text = "N Print"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Purple
        Me.Label19.Location = New System.Drawing.Point(12, 172)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(205, 19)
        Me.Label19.TabIndex = 97
        Me.Label19.Text = "Billed Tests"
        '
        'LabPRefNo
        '
        Me.LabPRefNo.BackColor = System.Drawing.Color.Transparent
        Me.LabPRefNo.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabPRefNo.Location = New System.Drawing.Point(263, 241)
        Me.LabPRefNo.Name = "LabPRefNo"
        Me.LabPRefNo.Size = New System.Drawing.Size(119, 25)
        Me.LabPRefNo.TabIndex = 94
        Me.LabPRefNo.Text = "0000"
        Me.LabPRefNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabPRefNo.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label8.Location = New System.Drawing.Point(16, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(91, 17)
        Me.Label8.TabIndex = 69
        Me.Label8.Text = "Mobile"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(15, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 17)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Purple
        Me.Label1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 16)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Ref.No"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(13, 140)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 17)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "Age"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(15, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 17)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "Ref. By"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(193, 140)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 17)
        Me.Label12.TabIndex = 70
        Me.Label12.Text = "Gender"
        '
        'TxtRefNo
        '
        Me.TxtRefNo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRefNo.ForeColor = System.Drawing.Color.Maroon
        Me.TxtRefNo.Location = New System.Drawing.Point(70, 16)
        Me.TxtRefNo.Name = "TxtRefNo"
        Me.TxtRefNo.Size = New System.Drawing.Size(172, 26)
        Me.TxtRefNo.TabIndex = 1
        '
        'TxtPName
        '
        Me.TxtPName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtPName.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPName.Location = New System.Drawing.Point(84, 79)
        Me.TxtPName.Name = "TxtPName"
        Me.TxtPName.Size = New System.Drawing.Size(263, 24)
        Me.TxtPName.TabIndex = 84
        Me.TxtPName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtAddr
        '
        Me.TxtAddr.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtAddr.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAddr.Location = New System.Drawing.Point(110, 40)
        Me.TxtAddr.Name = "TxtAddr"
        Me.TxtAddr.Size = New System.Drawing.Size(247, 24)
        Me.TxtAddr.TabIndex = 85
        Me.TxtAddr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbSex
        '
        Me.CmbSex.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbSex.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSex.Location = New System.Drawing.Point(258, 135)
        Me.CmbSex.Name = "CmbSex"
        Me.CmbSex.Size = New System.Drawing.Size(89, 24)
        Me.CmbSex.TabIndex = 86
        Me.CmbSex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtAge
        '
        Me.TxtAge.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtAge.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAge.Location = New System.Drawing.Point(84, 135)
        Me.TxtAge.Name = "TxtAge"
        Me.TxtAge.Size = New System.Drawing.Size(90, 24)
        Me.TxtAge.TabIndex = 87
        Me.TxtAge.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbDName
        '
        Me.CmbDName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbDName.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbDName.Location = New System.Drawing.Point(84, 107)
        Me.CmbDName.Name = "CmbDName"
        Me.CmbDName.Size = New System.Drawing.Size(263, 24)
        Me.CmbDName.TabIndex = 88
        Me.CmbDName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnNew
        '
        Me.BtnNew.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNew.Location = New System.Drawing.Point(194, 241)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(63, 27)
        Me.BtnNew.TabIndex = 93
        Me.BtnNew.Text = "New"
        Me.BtnNew.UseVisualStyleBackColor = True
        Me.BtnNew.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "No."
        Me.ColumnHeader1.Width = 50
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Test Name"
        Me.ColumnHeader2.Width = 250
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Prepared By"
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Date Of Entry"
        Me.ColumnHeader5.Width = 150
        '
        'v1
        '
        Me.v1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.v1.BackColor = System.Drawing.Color.White
        Me.v1.CheckBoxes = True
        Me.v1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.v1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.v1.FullRowSelect = True
        Me.v1.GridLines = True
        Me.v1.Location = New System.Drawing.Point(14, 195)
        Me.v1.Name = "v1"
        Me.v1.Size = New System.Drawing.Size(333, 228)
        Me.v1.TabIndex = 87
        Me.v1.UseCompatibleStateImageBehavior = False
        Me.v1.View = System.Windows.Forms.View.Details
        '
        'TxtPAid
        '
        Me.TxtPAid.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtPAid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPAid.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPAid.Location = New System.Drawing.Point(89, 242)
        Me.TxtPAid.Name = "TxtPAid"
        Me.TxtPAid.Size = New System.Drawing.Size(92, 23)
        Me.TxtPAid.TabIndex = 89
        Me.TxtPAid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label9.Location = New System.Drawing.Point(15, 500)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 17)
        Me.Label9.TabIndex = 73
        Me.Label9.Text = "Tot. Amt."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label10.Location = New System.Drawing.Point(212, 500)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 17)
        Me.Label10.TabIndex = 78
        Me.Label10.Text = "Bal"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label7.Location = New System.Drawing.Point(113, 217)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 17)
        Me.Label7.TabIndex = 75
        Me.Label7.Text = "Balance"
        '
        'LabBal
        '
        Me.LabBal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabBal.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabBal.Location = New System.Drawing.Point(249, 496)
        Me.LabBal.Name = "LabBal"
        Me.LabBal.Size = New System.Drawing.Size(96, 24)
        Me.LabBal.TabIndex = 76
        Me.LabBal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.AliceBlue
        Me.CheckBox1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox1.FlatAppearance.BorderSize = 0
        Me.CheckBox1.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.CheckBox1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(21, 10)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(73, 17)
        Me.CheckBox1.TabIndex = 119
        Me.CheckBox1.Text = "Note >>"
        Me.CheckBox1.UseVisualStyleBackColor = False
        Me.CheckBox1.Visible = False
        '
        'LabTotal
        '
        Me.LabTotal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabTotal.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTotal.Location = New System.Drawing.Point(109, 495)
        Me.LabTotal.Name = "LabTotal"
        Me.LabTotal.Size = New System.Drawing.Size(96, 24)
        Me.LabTotal.TabIndex = 74
        Me.LabTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabRefDtTime
        '
        Me.LabRefDtTime.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabRefDtTime.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabRefDtTime.Location = New System.Drawing.Point(110, 101)
        Me.LabRefDtTime.Name = "LabRefDtTime"
        Me.LabRefDtTime.Size = New System.Drawing.Size(247, 24)
        Me.LabRefDtTime.TabIndex = 95
        Me.LabRefDtTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(16, 107)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(67, 17)
        Me.Label11.TabIndex = 96
        Me.Label11.Text = "Billed On"
        '
        'TxtNote
        '
        Me.TxtNote.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtNote.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNote.ForeColor = System.Drawing.Color.Maroon
        Me.TxtNote.Location = New System.Drawing.Point(12, 10)
        Me.TxtNote.Multiline = True
        Me.TxtNote.Name = "TxtNote"
        Me.TxtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtNote.Size = New System.Drawing.Size(177, 41)
        Me.TxtNote.TabIndex = 114
        Me.TxtNote.Visible = False
        '
        'ChkAllTest
        '
        Me.ChkAllTest.AutoSize = True
        Me.ChkAllTest.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAllTest.Location = New System.Drawing.Point(21, 57)
        Me.ChkAllTest.Name = "ChkAllTest"
        Me.ChkAllTest.Size = New System.Drawing.Size(166, 19)
        Me.ChkAllTest.TabIndex = 118
        Me.ChkAllTest.Text = "Print Only Selected Tests"
        Me.ChkAllTest.UseVisualStyleBackColor = True
        Me.ChkAllTest.Visible = False
        '
        'LabSmplDate
        '
        Me.LabSmplDate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabSmplDate.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabSmplDate.Location = New System.Drawing.Point(109, 467)
        Me.LabSmplDate.Name = "LabSmplDate"
        Me.LabSmplDate.Size = New System.Drawing.Size(238, 24)
        Me.LabSmplDate.TabIndex = 98
        Me.LabSmplDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.Controls.Add(Me.ChkHighLight)
        Me.Panel1.Controls.Add(Me.Button15)
        Me.Panel1.Controls.Add(Me.Button13)
        Me.Panel1.Controls.Add(Me.TxtResult)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.TxtUnit)
        Me.Panel1.Controls.Add(Me.TxtNValue)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Location = New System.Drawing.Point(460, 133)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(470, 317)
        Me.Panel1.TabIndex = 116
        Me.Panel1.Visible = False
        '
        'ChkHighLight
        '
        Me.ChkHighLight.AutoSize = True
        Me.ChkHighLight.Location = New System.Drawing.Point(11, 291)
        Me.ChkHighLight.Name = "ChkHighLight"
        Me.ChkHighLight.Size = New System.Drawing.Size(100, 17)
        Me.ChkHighLight.TabIndex = 142
        Me.ChkHighLight.Text = "Highlight Result"
        Me.ChkHighLight.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.SteelBlue
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.ForeColor = System.Drawing.Color.White
        Me.Button15.Location = New System.Drawing.Point(379, 286)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(83, 26)
        Me.Button15.TabIndex = 141
        Me.Button15.Text = "OK"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button13.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.ForeColor = System.Drawing.Color.White
        Me.Button13.Location = New System.Drawing.Point(440, 2)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(21, 21)
        Me.Button13.TabIndex = 140
        Me.Button13.Text = "X"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'TxtResult
        '
        Me.TxtResult.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtResult.ForeColor = System.Drawing.Color.Maroon
        Me.TxtResult.Location = New System.Drawing.Point(7, 45)
        Me.TxtResult.Multiline = True
        Me.TxtResult.Name = "TxtResult"
        Me.TxtResult.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtResult.Size = New System.Drawing.Size(455, 83)
        Me.TxtResult.TabIndex = 111
        Me.TxtResult.WordWrap = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(4, 26)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(46, 19)
        Me.Label29.TabIndex = 115
        Me.Label29.Text = "Result"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Purple
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(0, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(470, 25)
        Me.Label18.TabIndex = 114
        Me.Label18.Text = "Edit Results"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtUnit
        '
        Me.TxtUnit.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUnit.ForeColor = System.Drawing.Color.Maroon
        Me.TxtUnit.Location = New System.Drawing.Point(7, 148)
        Me.TxtUnit.Name = "TxtUnit"
        Me.TxtUnit.Size = New System.Drawing.Size(455, 26)
        Me.TxtUnit.TabIndex = 112
        '
        'TxtNValue
        '
        Me.TxtNValue.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNValue.ForeColor = System.Drawing.Color.Maroon
        Me.TxtNValue.Location = New System.Drawing.Point(7, 195)
        Me.TxtNValue.Multiline = True
        Me.TxtNValue.Name = "TxtNValue"
        Me.TxtNValue.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtNValue.Size = New System.Drawing.Size(455, 87)
        Me.TxtNValue.TabIndex = 113
        Me.TxtNValue.WordWrap = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(6, 176)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(92, 19)
        Me.Label13.TabIndex = 105
        Me.Label13.Text = "Normal Value"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(5, 130)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 19)
        Me.Label17.TabIndex = 111
        Me.Label17.Text = "Unit"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label20.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label20.Location = New System.Drawing.Point(17, 472)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(78, 16)
        Me.Label20.TabIndex = 99
        Me.Label20.Text = "Sample On"
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.Lavender
        Me.BtnClose.FlatAppearance.BorderColor = System.Drawing.Color.LightSteelBlue
        Me.BtnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.ForeColor = System.Drawing.Color.Blue
        Me.BtnClose.Image = CType(resources.GetObject("BtnClose.Image"), System.Drawing.Image)
        Me.BtnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnClose.Location = New System.Drawing.Point(969, 478)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(84, 48)
        Me.BtnClose.TabIndex = 95
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.BtnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'PanelPResult
        '
        Me.PanelPResult.BackColor = System.Drawing.Color.Maroon
        Me.PanelPResult.Controls.Add(Me.Label16)
        Me.PanelPResult.Controls.Add(Me.CmbResult)
        Me.PanelPResult.Location = New System.Drawing.Point(447, 584)
        Me.PanelPResult.Name = "PanelPResult"
        Me.PanelPResult.Size = New System.Drawing.Size(331, 59)
        Me.PanelPResult.TabIndex = 115
        Me.PanelPResult.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(4, 3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(98, 19)
        Me.Label16.TabIndex = 114
        Me.Label16.Text = "Select Result"
        '
        'CmbResult
        '
        Me.CmbResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbResult.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbResult.FormattingEnabled = True
        Me.CmbResult.Location = New System.Drawing.Point(10, 23)
        Me.CmbResult.Name = "CmbResult"
        Me.CmbResult.Size = New System.Drawing.Size(302, 27)
        Me.CmbResult.TabIndex = 113
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.Lavender
        Me.BtnSave.FlatAppearance.BorderColor = System.Drawing.Color.LightSteelBlue
        Me.BtnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.ForeColor = System.Drawing.Color.Blue
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(882, 478)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(84, 48)
        Me.BtnSave.TabIndex = 94
        Me.BtnSave.Text = "Save"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.BtnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'Dgv
        '
        Me.Dgv.AllowDrop = True
        Me.Dgv.AllowUserToAddRows = False
        Me.Dgv.AllowUserToDeleteRows = False
        Me.Dgv.BackgroundColor = System.Drawing.Color.White
        Me.Dgv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Dgv.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Dgv.ColumnHeadersHeight = 30
        Me.Dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tname, Me.tresult, Me.munit, Me.nvalues, Me.tcode, Me.slno, Me.iname, Me.ttype, Me.tnote, Me.Column6, Me.munit1, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.nunit, Me.rkey, Me.hflag})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Dgv.DefaultCellStyle = DataGridViewCellStyle17
        Me.Dgv.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Dgv.EnableHeadersVisualStyles = False
        Me.Dgv.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Dgv.Location = New System.Drawing.Point(361, 62)
        Me.Dgv.Name = "Dgv"
        Me.Dgv.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.Dgv.RowHeadersWidth = 20
        Me.Dgv.RowTemplate.Height = 30
        Me.Dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dgv.Size = New System.Drawing.Size(694, 411)
        Me.Dgv.TabIndex = 0
        '
        'BtnDelRow
        '
        Me.BtnDelRow.BackColor = System.Drawing.Color.Lavender
        Me.BtnDelRow.FlatAppearance.BorderColor = System.Drawing.Color.LightSteelBlue
        Me.BtnDelRow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.BtnDelRow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDelRow.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelRow.ForeColor = System.Drawing.Color.Red
        Me.BtnDelRow.Image = CType(resources.GetObject("BtnDelRow.Image"), System.Drawing.Image)
        Me.BtnDelRow.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelRow.Location = New System.Drawing.Point(355, 477)
        Me.BtnDelRow.Name = "BtnDelRow"
        Me.BtnDelRow.Size = New System.Drawing.Size(84, 48)
        Me.BtnDelRow.TabIndex = 109
        Me.BtnDelRow.Text = "Delete"
        Me.BtnDelRow.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.BtnDelRow.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnDelRow.UseVisualStyleBackColor = False
        '
        'BtnPrint
        '
        Me.BtnPrint.BackColor = System.Drawing.Color.Lavender
        Me.BtnPrint.FlatAppearance.BorderColor = System.Drawing.Color.LightSteelBlue
        Me.BtnPrint.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.BtnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrint.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrint.ForeColor = System.Drawing.Color.Blue
        Me.BtnPrint.Image = CType(resources.GetObject("BtnPrint.Image"), System.Drawing.Image)
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnPrint.Location = New System.Drawing.Point(795, 478)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(84, 48)
        Me.BtnPrint.TabIndex = 96
        Me.BtnPrint.Text = "Print"
        Me.BtnPrint.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.BtnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnPrint.UseVisualStyleBackColor = False
        '
        'LabStaff
        '
        Me.LabStaff.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabStaff.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabStaff.Location = New System.Drawing.Point(110, 131)
        Me.LabStaff.Name = "LabStaff"
        Me.LabStaff.Size = New System.Drawing.Size(247, 24)
        Me.LabStaff.TabIndex = 82
        Me.LabStaff.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label14.Location = New System.Drawing.Point(16, 136)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 17)
        Me.Label14.TabIndex = 81
        Me.Label14.Text = "Billing User"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Button16)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.LabPID)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.LabPassword)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.LabLogin)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.CmbLabName)
        Me.Panel2.Controls.Add(Me.LabStaff)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.LabPRefNo)
        Me.Panel2.Controls.Add(Me.BtnNew)
        Me.Panel2.Controls.Add(Me.TxtEMail)
        Me.Panel2.Controls.Add(Me.TxtAddr)
        Me.Panel2.Controls.Add(Me.TxtPAid)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.LabRefDtTime)
        Me.Panel2.Controls.Add(Me.ChkMiddle)
        Me.Panel2.Controls.Add(Me.LabMsg)
        Me.Panel2.Controls.Add(Me.ChkEco)
        Me.Panel2.Location = New System.Drawing.Point(359, 172)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(382, 199)
        Me.Panel2.TabIndex = 118
        Me.Panel2.Visible = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button16.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button16.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.ForeColor = System.Drawing.Color.White
        Me.Button16.Location = New System.Drawing.Point(354, 5)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(22, 21)
        Me.Button16.TabIndex = 151
        Me.Button16.Text = "X"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Purple
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(-7, 3)
        Me.Label31.Name = "Label31"
        Me.Label31.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.Label31.Size = New System.Drawing.Size(406, 26)
        Me.Label31.TabIndex = 150
        Me.Label31.Text = "Bill Details"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabPID
        '
        Me.LabPID.AutoSize = True
        Me.LabPID.BackColor = System.Drawing.Color.Transparent
        Me.LabPID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabPID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabPID.Location = New System.Drawing.Point(884, 1)
        Me.LabPID.Name = "LabPID"
        Me.LabPID.Size = New System.Drawing.Size(22, 16)
        Me.LabPID.TabIndex = 141
        Me.LabPID.Text = "00"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.SteelBlue
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(319, 236)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(38, 26)
        Me.Button5.TabIndex = 135
        Me.Button5.Text = "Save"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'LabPassword
        '
        Me.LabPassword.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabPassword.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabPassword.Location = New System.Drawing.Point(1148, 15)
        Me.LabPassword.Name = "LabPassword"
        Me.LabPassword.Size = New System.Drawing.Size(46, 26)
        Me.LabPassword.TabIndex = 143
        Me.LabPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label32.Location = New System.Drawing.Point(1131, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(74, 17)
        Me.Label32.TabIndex = 142
        Me.Label32.Text = "Password"
        '
        'LabLogin
        '
        Me.LabLogin.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabLogin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabLogin.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabLogin.Location = New System.Drawing.Point(1148, 46)
        Me.LabLogin.Name = "LabLogin"
        Me.LabLogin.Size = New System.Drawing.Size(55, 26)
        Me.LabLogin.TabIndex = 141
        Me.LabLogin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label23.Location = New System.Drawing.Point(14, 167)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(63, 17)
        Me.Label23.TabIndex = 134
        Me.Label23.Text = "Test Lab"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label30.Location = New System.Drawing.Point(1131, 41)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(61, 17)
        Me.Label30.TabIndex = 140
        Me.Label30.Text = "Login ID"
        '
        'CmbLabName
        '
        Me.CmbLabName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbLabName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbLabName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbLabName.FormattingEnabled = True
        Me.CmbLabName.Location = New System.Drawing.Point(110, 162)
        Me.CmbLabName.Name = "CmbLabName"
        Me.CmbLabName.Size = New System.Drawing.Size(247, 24)
        Me.CmbLabName.TabIndex = 115
        '
        'TxtEMail
        '
        Me.TxtEMail.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtEMail.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEMail.Location = New System.Drawing.Point(110, 71)
        Me.TxtEMail.Name = "TxtEMail"
        Me.TxtEMail.Size = New System.Drawing.Size(247, 24)
        Me.TxtEMail.TabIndex = 133
        Me.TxtEMail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label24.Location = New System.Drawing.Point(16, 74)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(91, 22)
        Me.Label24.TabIndex = 134
        Me.Label24.Text = "E-mail"
        '
        'ChkMiddle
        '
        Me.ChkMiddle.AutoSize = True
        Me.ChkMiddle.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkMiddle.Location = New System.Drawing.Point(17, 246)
        Me.ChkMiddle.Name = "ChkMiddle"
        Me.ChkMiddle.Size = New System.Drawing.Size(63, 19)
        Me.ChkMiddle.TabIndex = 131
        Me.ChkMiddle.Text = "Middle"
        Me.ChkMiddle.UseVisualStyleBackColor = True
        Me.ChkMiddle.Visible = False
        '
        'LabMsg
        '
        Me.LabMsg.AutoSize = True
        Me.LabMsg.BackColor = System.Drawing.Color.Transparent
        Me.LabMsg.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabMsg.Location = New System.Drawing.Point(300, 211)
        Me.LabMsg.Name = "LabMsg"
        Me.LabMsg.Size = New System.Drawing.Size(36, 16)
        Me.LabMsg.TabIndex = 132
        Me.LabMsg.Text = "xxxx"
        Me.LabMsg.Visible = False
        '
        'ChkAuto
        '
        Me.ChkAuto.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChkAuto.BackColor = System.Drawing.Color.Lavender
        Me.ChkAuto.FlatAppearance.BorderColor = System.Drawing.Color.LightSteelBlue
        Me.ChkAuto.FlatAppearance.BorderSize = 2
        Me.ChkAuto.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ChkAuto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkAuto.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAuto.ForeColor = System.Drawing.Color.Blue
        Me.ChkAuto.Image = CType(resources.GetObject("ChkAuto.Image"), System.Drawing.Image)
        Me.ChkAuto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkAuto.Location = New System.Drawing.Point(613, 477)
        Me.ChkAuto.Name = "ChkAuto"
        Me.ChkAuto.Size = New System.Drawing.Size(84, 48)
        Me.ChkAuto.TabIndex = 135
        Me.ChkAuto.Text = "Calc: OFF"
        Me.ChkAuto.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ChkAuto.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ChkAuto.UseVisualStyleBackColor = False
        '
        'BtnPdfWhatsApp
        '
        Me.BtnPdfWhatsApp.BackColor = System.Drawing.Color.Indigo
        Me.BtnPdfWhatsApp.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnPdfWhatsApp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnPdfWhatsApp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPdfWhatsApp.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPdfWhatsApp.ForeColor = System.Drawing.Color.White
        Me.BtnPdfWhatsApp.Image = CType(resources.GetObject("BtnPdfWhatsApp.Image"), System.Drawing.Image)
        Me.BtnPdfWhatsApp.Location = New System.Drawing.Point(879, 6)
        Me.BtnPdfWhatsApp.Name = "BtnPdfWhatsApp"
        Me.BtnPdfWhatsApp.Size = New System.Drawing.Size(53, 48)
        Me.BtnPdfWhatsApp.TabIndex = 140
        Me.BtnPdfWhatsApp.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.SteelBlue
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.Location = New System.Drawing.Point(1188, 369)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(122, 33)
        Me.Button7.TabIndex = 136
        Me.Button7.Text = "Result SMS"
        Me.Button7.UseVisualStyleBackColor = False
        Me.Button7.Visible = False
        '
        'BtnSendReadySMS
        '
        Me.BtnSendReadySMS.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnSendReadySMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSendReadySMS.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSendReadySMS.ForeColor = System.Drawing.Color.White
        Me.BtnSendReadySMS.Location = New System.Drawing.Point(1188, 330)
        Me.BtnSendReadySMS.Name = "BtnSendReadySMS"
        Me.BtnSendReadySMS.Size = New System.Drawing.Size(122, 33)
        Me.BtnSendReadySMS.TabIndex = 135
        Me.BtnSendReadySMS.Text = "Ready SMS"
        Me.BtnSendReadySMS.UseVisualStyleBackColor = False
        Me.BtnSendReadySMS.Visible = False
        '
        'TxtCanNote
        '
        Me.TxtCanNote.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCanNote.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.TxtCanNote.ForeColor = System.Drawing.Color.Black
        Me.TxtCanNote.Location = New System.Drawing.Point(323, 13)
        Me.TxtCanNote.Name = "TxtCanNote"
        Me.TxtCanNote.Size = New System.Drawing.Size(372, 34)
        Me.TxtCanNote.TabIndex = 144
        Me.TxtCanNote.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TxtCanNote.Visible = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.SteelBlue
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.Color.White
        Me.Button11.Location = New System.Drawing.Point(13, 47)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(122, 33)
        Me.Button11.TabIndex = 145
        Me.Button11.Text = "Upload Report"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.SteelBlue
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.Location = New System.Drawing.Point(13, 86)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(122, 33)
        Me.Button8.TabIndex = 139
        Me.Button8.Text = "More Options"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'BtnLinkWhatsapp
        '
        Me.BtnLinkWhatsapp.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnLinkWhatsapp.Enabled = False
        Me.BtnLinkWhatsapp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLinkWhatsapp.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLinkWhatsapp.ForeColor = System.Drawing.Color.White
        Me.BtnLinkWhatsapp.Location = New System.Drawing.Point(30, 305)
        Me.BtnLinkWhatsapp.Name = "BtnLinkWhatsapp"
        Me.BtnLinkWhatsapp.Size = New System.Drawing.Size(208, 38)
        Me.BtnLinkWhatsapp.TabIndex = 132
        Me.BtnLinkWhatsapp.Text = "Send link of Report on WhatsApp"
        Me.BtnLinkWhatsapp.UseVisualStyleBackColor = False
        Me.BtnLinkWhatsapp.Visible = False
        '
        'ChkRepeated
        '
        Me.ChkRepeated.AutoSize = True
        Me.ChkRepeated.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkRepeated.Location = New System.Drawing.Point(21, 88)
        Me.ChkRepeated.Name = "ChkRepeated"
        Me.ChkRepeated.Size = New System.Drawing.Size(75, 19)
        Me.ChkRepeated.TabIndex = 100
        Me.ChkRepeated.Text = "Repeated"
        Me.ChkRepeated.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Controls.Add(Me.ChkRepeated)
        Me.Panel3.Controls.Add(Me.CheckBox1)
        Me.Panel3.Controls.Add(Me.ChkAllTest)
        Me.Panel3.Controls.Add(Me.TxtNote)
        Me.Panel3.Location = New System.Drawing.Point(1154, 182)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(309, 118)
        Me.Panel3.TabIndex = 119
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.AliceBlue
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(361, 13)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(11, 15)
        Me.Label26.TabIndex = 133
        Me.Label26.Text = "-"
        '
        'P2
        '
        Me.P2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P2.Controls.Add(Me.Button12)
        Me.P2.Controls.Add(Me.Lab1)
        Me.P2.Controls.Add(Me.BtnUpload)
        Me.P2.Controls.Add(Me.BtnBowse)
        Me.P2.Controls.Add(Me.LabLink)
        Me.P2.Controls.Add(Me.Button14)
        Me.P2.Controls.Add(Me.Label34)
        Me.P2.Controls.Add(Me.Button17)
        Me.P2.Location = New System.Drawing.Point(1154, 15)
        Me.P2.Name = "P2"
        Me.P2.Size = New System.Drawing.Size(493, 164)
        Me.P2.TabIndex = 137
        Me.P2.Visible = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.SteelBlue
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.Color.White
        Me.Button12.Location = New System.Drawing.Point(401, 88)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(84, 36)
        Me.Button12.TabIndex = 149
        Me.Button12.Text = "Close"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Lab1
        '
        Me.Lab1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Lab1.Location = New System.Drawing.Point(8, 128)
        Me.Lab1.Name = "Lab1"
        Me.Lab1.Size = New System.Drawing.Size(472, 31)
        Me.Lab1.TabIndex = 148
        Me.Lab1.Text = "Upload report to server"
        Me.Lab1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnUpload
        '
        Me.BtnUpload.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnUpload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUpload.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUpload.ForeColor = System.Drawing.Color.White
        Me.BtnUpload.Location = New System.Drawing.Point(315, 88)
        Me.BtnUpload.Name = "BtnUpload"
        Me.BtnUpload.Size = New System.Drawing.Size(84, 36)
        Me.BtnUpload.TabIndex = 147
        Me.BtnUpload.Text = "Upload"
        Me.BtnUpload.UseVisualStyleBackColor = False
        '
        'BtnBowse
        '
        Me.BtnBowse.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnBowse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBowse.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBowse.ForeColor = System.Drawing.Color.White
        Me.BtnBowse.Location = New System.Drawing.Point(232, 88)
        Me.BtnBowse.Name = "BtnBowse"
        Me.BtnBowse.Size = New System.Drawing.Size(81, 36)
        Me.BtnBowse.TabIndex = 146
        Me.BtnBowse.Text = "Open File"
        Me.BtnBowse.UseVisualStyleBackColor = False
        '
        'LabLink
        '
        Me.LabLink.BackColor = System.Drawing.Color.White
        Me.LabLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabLink.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabLink.Location = New System.Drawing.Point(6, 40)
        Me.LabLink.Name = "LabLink"
        Me.LabLink.Size = New System.Drawing.Size(479, 40)
        Me.LabLink.TabIndex = 141
        Me.LabLink.TabStop = True
        Me.LabLink.Text = "LinkLabel1"
        Me.LabLink.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.SteelBlue
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.White
        Me.Button14.Location = New System.Drawing.Point(458, 2)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(24, 24)
        Me.Button14.TabIndex = 139
        Me.Button14.Text = "X"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label34.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label34.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(0, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(491, 29)
        Me.Label34.TabIndex = 138
        Me.Label34.Text = "Uplad Report"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.SteelBlue
        Me.Button17.Enabled = False
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.ForeColor = System.Drawing.Color.White
        Me.Button17.Location = New System.Drawing.Point(30, 305)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(208, 38)
        Me.Button17.TabIndex = 132
        Me.Button17.Text = "Send link of Report on WhatsApp"
        Me.Button17.UseVisualStyleBackColor = False
        Me.Button17.Visible = False
        '
        'PanResHint
        '
        Me.PanResHint.BackColor = System.Drawing.Color.Silver
        Me.PanResHint.Controls.Add(Me.ListBox1)
        Me.PanResHint.Location = New System.Drawing.Point(826, 240)
        Me.PanResHint.Name = "PanResHint"
        Me.PanResHint.Size = New System.Drawing.Size(208, 211)
        Me.PanResHint.TabIndex = 139
        Me.PanResHint.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 20
        Me.ListBox1.Items.AddRange(New Object() {"bcbcv", "vcbvcb", "vbcb"})
        Me.ListBox1.Location = New System.Drawing.Point(3, 4)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(202, 204)
        Me.ListBox1.TabIndex = 138
        '
        'P1
        '
        Me.P1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P1.Controls.Add(Me.Panel4)
        Me.P1.Controls.Add(Me.Button9)
        Me.P1.Controls.Add(Me.Label27)
        Me.P1.Controls.Add(Me.Button11)
        Me.P1.Controls.Add(Me.Button4)
        Me.P1.Controls.Add(Me.Button8)
        Me.P1.Controls.Add(Me.BtnLinkWhatsapp)
        Me.P1.Location = New System.Drawing.Point(810, 584)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(152, 130)
        Me.P1.TabIndex = 136
        Me.P1.Visible = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Button10)
        Me.Panel4.Controls.Add(Me.LabSMS)
        Me.Panel4.Controls.Add(Me.Label28)
        Me.Panel4.Location = New System.Drawing.Point(263, 84)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(318, 165)
        Me.Panel4.TabIndex = 144
        Me.Panel4.Visible = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.SteelBlue
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.ForeColor = System.Drawing.Color.White
        Me.Button10.Location = New System.Drawing.Point(216, 128)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(96, 34)
        Me.Button10.TabIndex = 143
        Me.Button10.Text = "Send"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'LabSMS
        '
        Me.LabSMS.BackColor = System.Drawing.Color.White
        Me.LabSMS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabSMS.Location = New System.Drawing.Point(9, 25)
        Me.LabSMS.Name = "LabSMS"
        Me.LabSMS.Size = New System.Drawing.Size(303, 58)
        Me.LabSMS.TabIndex = 142
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(8, 8)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(109, 16)
        Me.Label28.TabIndex = 144
        Me.Label28.Text = "Message Preview"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.SteelBlue
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Location = New System.Drawing.Point(149, 13)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(24, 24)
        Me.Button9.TabIndex = 139
        Me.Button9.Text = "X"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label27.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label27.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(0, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(150, 29)
        Me.Label27.TabIndex = 138
        Me.Label27.Text = "More Report Options"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.SteelBlue
        Me.Button4.Enabled = False
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(30, 266)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(208, 38)
        Me.Button4.TabIndex = 137
        Me.Button4.Text = "Send link of Report on SMS"
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Lavender
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.LightSteelBlue
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Blue
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button6.Location = New System.Drawing.Point(441, 477)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(84, 48)
        Me.Button6.TabIndex = 136
        Me.Button6.Text = "Note ..."
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button6.UseVisualStyleBackColor = False
        '
        'labmsg1
        '
        Me.labmsg1.BackColor = System.Drawing.Color.DarkViolet
        Me.labmsg1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.labmsg1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labmsg1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.labmsg1.Location = New System.Drawing.Point(12, 529)
        Me.labmsg1.Name = "labmsg1"
        Me.labmsg1.Size = New System.Drawing.Size(331, 24)
        Me.labmsg1.TabIndex = 134
        Me.labmsg1.Text = "---"
        Me.labmsg1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnSearchRef
        '
        Me.BtnSearchRef.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnSearchRef.FlatAppearance.BorderSize = 0
        Me.BtnSearchRef.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSearchRef.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSearchRef.ForeColor = System.Drawing.Color.Black
        Me.BtnSearchRef.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSearchRef.Location = New System.Drawing.Point(245, 16)
        Me.BtnSearchRef.Name = "BtnSearchRef"
        Me.BtnSearchRef.Size = New System.Drawing.Size(71, 26)
        Me.BtnSearchRef.TabIndex = 72
        Me.BtnSearchRef.Text = "Search"
        Me.BtnSearchRef.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnSearchRef.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Purple
        Me.Label3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(-17, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1123, 60)
        Me.Label3.TabIndex = 146
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Purple
        Me.Label21.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Bold)
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(935, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(111, 21)
        Me.Label21.TabIndex = 147
        Me.Label21.Text = "Test Report"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.SteelBlue
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(268, 167)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 26)
        Me.Button3.TabIndex = 144
        Me.Button3.Text = "Details  > >"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Purple
        Me.Label22.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(-13, 529)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(1146, 24)
        Me.Label22.TabIndex = 148
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabResHints
        '
        Me.LabResHints.BackColor = System.Drawing.Color.Purple
        Me.LabResHints.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LabResHints.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabResHints.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabResHints.Location = New System.Drawing.Point(360, 529)
        Me.LabResHints.Name = "LabResHints"
        Me.LabResHints.Size = New System.Drawing.Size(695, 24)
        Me.LabResHints.TabIndex = 149
        Me.LabResHints.Text = "---"
        Me.LabResHints.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnRepStatus
        '
        Me.BtnRepStatus.BackColor = System.Drawing.Color.Indigo
        Me.BtnRepStatus.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnRepStatus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnRepStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRepStatus.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRepStatus.ForeColor = System.Drawing.Color.White
        Me.BtnRepStatus.Image = My.Resources.Resources.administrative_tools
        Me.BtnRepStatus.Location = New System.Drawing.Point(768, 6)
        Me.BtnRepStatus.Name = "BtnRepStatus"
        Me.BtnRepStatus.Size = New System.Drawing.Size(53, 48)
        Me.BtnRepStatus.TabIndex = 150
        Me.BtnRepStatus.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel5.Controls.Add(Me.Button22)
        Me.Panel5.Controls.Add(Me.Button19)
        Me.Panel5.Controls.Add(Me.Label25)
        Me.Panel5.Controls.Add(Me.Label33)
        Me.Panel5.Controls.Add(Me.Button20)
        Me.Panel5.Controls.Add(Me.Label35)
        Me.Panel5.Controls.Add(Me.Label36)
        Me.Panel5.Controls.Add(Me.Label37)
        Me.Panel5.Controls.Add(Me.Label39)
        Me.Panel5.Controls.Add(Me.CmbRepSatatus)
        Me.Panel5.Controls.Add(Me.Label41)
        Me.Panel5.Controls.Add(Me.Label43)
        Me.Panel5.Controls.Add(Me.Button21)
        Me.Panel5.Controls.Add(Me.CheckBox2)
        Me.Panel5.Controls.Add(Me.Label46)
        Me.Panel5.Controls.Add(Me.Label48)
        Me.Panel5.Controls.Add(Me.CheckBox3)
        Me.Panel5.Controls.Add(Me.Label51)
        Me.Panel5.Controls.Add(Me.CheckBox4)
        Me.Panel5.Location = New System.Drawing.Point(456, 89)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(297, 128)
        Me.Panel5.TabIndex = 152
        Me.Panel5.Visible = False
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.SteelBlue
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.ForeColor = System.Drawing.Color.White
        Me.Button22.Location = New System.Drawing.Point(188, 88)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(83, 26)
        Me.Button22.TabIndex = 152
        Me.Button22.Text = "Update"
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button19.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button19.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.ForeColor = System.Drawing.Color.White
        Me.Button19.Location = New System.Drawing.Point(268, 5)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(22, 21)
        Me.Button19.TabIndex = 151
        Me.Button19.Text = "X"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Purple
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(-7, 3)
        Me.Label25.Name = "Label25"
        Me.Label25.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.Label25.Size = New System.Drawing.Size(406, 26)
        Me.Label25.TabIndex = 150
        Me.Label25.Text = "Report Status"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(884, 1)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(22, 16)
        Me.Label33.TabIndex = 141
        Me.Label33.Text = "00"
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.SteelBlue
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.ForeColor = System.Drawing.Color.White
        Me.Button20.Location = New System.Drawing.Point(263, 217)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(69, 26)
        Me.Button20.TabIndex = 135
        Me.Button20.Text = "Save"
        Me.Button20.UseVisualStyleBackColor = False
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(1148, 15)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(46, 26)
        Me.Label35.TabIndex = 143
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label36.Location = New System.Drawing.Point(1131, 8)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(74, 17)
        Me.Label36.TabIndex = 142
        Me.Label36.Text = "Password"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(1148, 46)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(55, 26)
        Me.Label37.TabIndex = 141
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label39.Location = New System.Drawing.Point(1131, 41)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(61, 17)
        Me.Label39.TabIndex = 140
        Me.Label39.Text = "Login ID"
        '
        'CmbRepSatatus
        '
        Me.CmbRepSatatus.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbRepSatatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbRepSatatus.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbRepSatatus.FormattingEnabled = True
        Me.CmbRepSatatus.Items.AddRange(New Object() {"Pending", "Printed", "Delivered", "Whatsapp", "Email"})
        Me.CmbRepSatatus.Location = New System.Drawing.Point(24, 58)
        Me.CmbRepSatatus.Name = "CmbRepSatatus"
        Me.CmbRepSatatus.Size = New System.Drawing.Size(247, 24)
        Me.CmbRepSatatus.TabIndex = 115
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label41.Location = New System.Drawing.Point(113, 217)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(61, 17)
        Me.Label41.TabIndex = 75
        Me.Label41.Text = "Balance"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(263, 241)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(119, 25)
        Me.Label43.TabIndex = 94
        Me.Label43.Text = "0000"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label43.Visible = False
        '
        'Button21
        '
        Me.Button21.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.Location = New System.Drawing.Point(194, 241)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(63, 27)
        Me.Button21.TabIndex = 93
        Me.Button21.Text = "New"
        Me.Button21.UseVisualStyleBackColor = True
        Me.Button21.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(17, 217)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(90, 19)
        Me.CheckBox2.TabIndex = 135
        Me.CheckBox2.Text = "Auto CALC"
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.Visible = False
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(89, 242)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(92, 23)
        Me.Label46.TabIndex = 89
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label48.Location = New System.Drawing.Point(20, 38)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(127, 17)
        Me.Label48.TabIndex = 69
        Me.Label48.Text = "Report Status"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(17, 246)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(63, 19)
        Me.CheckBox3.TabIndex = 131
        Me.CheckBox3.Text = "Middle"
        Me.CheckBox3.UseVisualStyleBackColor = True
        Me.CheckBox3.Visible = False
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label51.Location = New System.Drawing.Point(300, 211)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(36, 16)
        Me.Label51.TabIndex = 132
        Me.Label51.Text = "xxxx"
        Me.Label51.Visible = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(180, 218)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(77, 19)
        Me.CheckBox4.TabIndex = 99
        Me.CheckBox4.Text = "Economy "
        Me.CheckBox4.UseVisualStyleBackColor = True
        Me.CheckBox4.Visible = False
        '
        'LabPatNote
        '
        Me.LabPatNote.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabPatNote.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.LabPatNote.ForeColor = System.Drawing.Color.Navy
        Me.LabPatNote.Location = New System.Drawing.Point(14, 426)
        Me.LabPatNote.Name = "LabPatNote"
        Me.LabPatNote.Size = New System.Drawing.Size(333, 34)
        Me.LabPatNote.TabIndex = 153
        Me.LabPatNote.Text = "Note"
        Me.LabPatNote.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.Lavender
        Me.Button18.FlatAppearance.BorderColor = System.Drawing.Color.LightSteelBlue
        Me.Button18.FlatAppearance.MouseOverBackColor = System.Drawing.Color.AliceBlue
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.ForeColor = System.Drawing.Color.Blue
        Me.Button18.Image = CType(resources.GetObject("Button18.Image"), System.Drawing.Image)
        Me.Button18.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button18.Location = New System.Drawing.Point(527, 477)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(84, 48)
        Me.Button18.TabIndex = 154
        Me.Button18.Text = "Edit"
        Me.Button18.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Button18.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button18.UseVisualStyleBackColor = False
        '
        'PanelMsg
        '
        Me.PanelMsg.BackColor = System.Drawing.Color.AliceBlue
        Me.PanelMsg.Controls.Add(Me.ImgTel)
        Me.PanelMsg.Controls.Add(Me.PanelMsgLabel)
        Me.PanelMsg.Controls.Add(Me.PanelMsgAnimated)
        Me.PanelMsg.Location = New System.Drawing.Point(661, 374)
        Me.PanelMsg.Name = "PanelMsg"
        Me.PanelMsg.Size = New System.Drawing.Size(392, 41)
        Me.PanelMsg.TabIndex = 155
        Me.PanelMsg.Visible = False
        '
        'ImgTel
        '
        Me.ImgTel.BackColor = System.Drawing.Color.AliceBlue
        Me.ImgTel.Image = CType(resources.GetObject("ImgTel.Image"), System.Drawing.Image)
        Me.ImgTel.Location = New System.Drawing.Point(-2, -1)
        Me.ImgTel.Margin = New System.Windows.Forms.Padding(13, 3, 3, 3)
        Me.ImgTel.Name = "ImgTel"
        Me.ImgTel.Padding = New System.Windows.Forms.Padding(5, 2, 0, 0)
        Me.ImgTel.Size = New System.Drawing.Size(46, 41)
        Me.ImgTel.TabIndex = 150
        Me.ImgTel.TabStop = False
        '
        'PanelMsgLabel
        '
        Me.PanelMsgLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMsgLabel.BackColor = System.Drawing.Color.AliceBlue
        Me.PanelMsgLabel.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.PanelMsgLabel.ForeColor = System.Drawing.Color.DarkGreen
        Me.PanelMsgLabel.Location = New System.Drawing.Point(37, -1)
        Me.PanelMsgLabel.Name = "PanelMsgLabel"
        Me.PanelMsgLabel.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.PanelMsgLabel.Size = New System.Drawing.Size(355, 35)
        Me.PanelMsgLabel.TabIndex = 0
        Me.PanelMsgLabel.Text = "Label38" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dsgsgsdgs"
        Me.PanelMsgLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelMsgAnimated
        '
        Me.PanelMsgAnimated.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMsgAnimated.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PanelMsgAnimated.Location = New System.Drawing.Point(0, 22)
        Me.PanelMsgAnimated.Name = "PanelMsgAnimated"
        Me.PanelMsgAnimated.Size = New System.Drawing.Size(391, 15)
        Me.PanelMsgAnimated.TabIndex = 1
        Me.PanelMsgAnimated.Text = "."
        '
        'Timer1
        '
        Me.Timer1.Interval = 20
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.Indigo
        Me.Button23.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button23.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.ForeColor = System.Drawing.Color.White
        Me.Button23.Image = My.Resources.Resources.bookmark_edit
        Me.Button23.Location = New System.Drawing.Point(712, 5)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(53, 48)
        Me.Button23.TabIndex = 156
        Me.Button23.UseVisualStyleBackColor = False
        Me.Button23.Visible = False
        '
        'tname
        '
        Me.tname.DataPropertyName = "tname"
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tname.DefaultCellStyle = DataGridViewCellStyle2
        Me.tname.HeaderText = "Test Name"
        Me.tname.Name = "tname"
        Me.tname.ReadOnly = True
        Me.tname.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.tname.Width = 235
        '
        'tresult
        '
        Me.tresult.DataPropertyName = "tresult"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        Me.tresult.DefaultCellStyle = DataGridViewCellStyle3
        Me.tresult.HeaderText = "Observed Value"
        Me.tresult.Name = "tresult"
        Me.tresult.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.tresult.Width = 185
        '
        'munit
        '
        Me.munit.DataPropertyName = "munit"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.munit.DefaultCellStyle = DataGridViewCellStyle4
        Me.munit.HeaderText = "Unit"
        Me.munit.Name = "munit"
        Me.munit.ReadOnly = True
        Me.munit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.munit.Width = 145
        '
        'nvalues
        '
        Me.nvalues.DataPropertyName = "nvalues"
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nvalues.DefaultCellStyle = DataGridViewCellStyle5
        Me.nvalues.HeaderText = "Reference Range"
        Me.nvalues.Name = "nvalues"
        Me.nvalues.ReadOnly = True
        Me.nvalues.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.nvalues.Width = 200
        '
        'tcode
        '
        Me.tcode.DataPropertyName = "tcode"
        Me.tcode.HeaderText = "tcode"
        Me.tcode.Name = "tcode"
        Me.tcode.ReadOnly = True
        Me.tcode.Visible = False
        '
        'slno
        '
        Me.slno.DataPropertyName = "slno"
        Me.slno.HeaderText = "slno"
        Me.slno.Name = "slno"
        Me.slno.ReadOnly = True
        Me.slno.Visible = False
        '
        'iname
        '
        Me.iname.DataPropertyName = "iname"
        Me.iname.HeaderText = "iname"
        Me.iname.Name = "iname"
        Me.iname.ReadOnly = True
        Me.iname.Visible = False
        '
        'ttype
        '
        Me.ttype.DataPropertyName = "ttype"
        Me.ttype.HeaderText = "ttype"
        Me.ttype.Name = "ttype"
        Me.ttype.ReadOnly = True
        Me.ttype.Visible = False
        '
        'tnote
        '
        Me.tnote.DataPropertyName = "tnote"
        Me.tnote.HeaderText = "tnote"
        Me.tnote.Name = "tnote"
        Me.tnote.ReadOnly = True
        Me.tnote.Visible = False
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "nvaluet"
        Me.Column6.HeaderText = "nvaluet"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Visible = False
        '
        'munit1
        '
        Me.munit1.DataPropertyName = "munit"
        Me.munit1.HeaderText = "munit"
        Me.munit1.Name = "munit1"
        Me.munit1.ReadOnly = True
        Me.munit1.Visible = False
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "refno"
        Me.Column7.HeaderText = "refno"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Visible = False
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "idept"
        Me.Column8.HeaderText = "idept"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Visible = False
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "icateg"
        Me.Column9.HeaderText = "icateg"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Visible = False
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "resunit"
        Me.Column10.HeaderText = "resunit"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Visible = False
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "bslno"
        Me.Column11.HeaderText = "bslno"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Visible = False
        '
        'nunit
        '
        Me.nunit.DataPropertyName = "nunit"
        Me.nunit.HeaderText = "nunit"
        Me.nunit.Name = "nunit"
        Me.nunit.ReadOnly = True
        Me.nunit.Visible = False
        '
        'rkey
        '
        Me.rkey.DataPropertyName = "rkey"
        Me.rkey.HeaderText = "rkey"
        Me.rkey.Name = "rkey"
        Me.rkey.ReadOnly = True
        '
        'hflag
        '
        Me.hflag.DataPropertyName = "hflag"
        DataGridViewCellStyle6.NullValue = "0"
        Me.hflag.DefaultCellStyle = DataGridViewCellStyle6
        Me.hflag.HeaderText = "Highlight Flag"
        Me.hflag.Name = "hflag"
        Me.hflag.ReadOnly = True
        '
        'FrmResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1059, 557)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.PanelMsg)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.labmsg1)
        Me.Controls.Add(Me.LabPatNote)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.BtnRepStatus)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LabResHints)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.P2)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.PanResHint)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.TxtCanNote)
        Me.Controls.Add(Me.BtnPdfWhatsApp)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.ChkAuto)
        Me.Controls.Add(Me.LabBal)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.LabSmplDate)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Dgv)
        Me.Controls.Add(Me.P1)
        Me.Controls.Add(Me.CmbDName)
        Me.Controls.Add(Me.BtnSendReadySMS)
        Me.Controls.Add(Me.LabTotal)
        Me.Controls.Add(Me.TxtRefNo)
        Me.Controls.Add(Me.BTnToPDF)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.PanelPResult)
        Me.Controls.Add(Me.BtnDelRow)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.TxtPName)
        Me.Controls.Add(Me.CmbSex)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.TxtAge)
        Me.Controls.Add(Me.v1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LabRDate)
        Me.Controls.Add(Me.BtnSaveRow)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.BtnSearchRef)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.LabTest)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label22)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmResults"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Test Reports"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelPResult.ResumeLayout(False)
        Me.PanelPResult.PerformLayout()
        CType(Me.Dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.P2.ResumeLayout(False)
        Me.PanResHint.ResumeLayout(False)
        Me.P1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.PanelMsg.ResumeLayout(False)
        CType(Me.ImgTel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
