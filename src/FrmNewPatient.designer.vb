Partial Class FrmNewPatient
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmNewPatient))
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Dtp = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Dg = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn3 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn4 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Label12 = New System.Windows.Forms.Label
        Me.LabIName = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TxtRate = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.BtnAdd = New System.Windows.Forms.Button
        Me.LabTotal = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtRefNo = New System.Windows.Forms.TextBox
        Me.LabBal = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtPaid = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.CmbSex = New System.Windows.Forms.ComboBox
        Me.TxtMobile = New System.Windows.Forms.TextBox
        Me.TxtAge = New System.Windows.Forms.TextBox
        Me.TxtPName = New System.Windows.Forms.TextBox
        Me.PDoc = New System.Drawing.Printing.PrintDocument
        Me.CmbDRate = New System.Windows.Forms.ComboBox
        Me.TxtDAmt = New System.Windows.Forms.TextBox
        Me.LabNAmt = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.LabStaff = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.LabYear = New System.Windows.Forms.Label
        Me.LabRno = New System.Windows.Forms.Label
        Me.LabSText = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TxtPId = New System.Windows.Forms.TextBox
        Me.BtnSearchRef = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.TxtEmail = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.BtnSearchG = New System.Windows.Forms.Button
        Me.BtnRemove = New System.Windows.Forms.Button
        Me.BtnDel = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.MsgRefNo = New System.Windows.Forms.Label
        Me.Button8 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.MsgMobile = New System.Windows.Forms.Label
        Me.TxtPaidBank = New System.Windows.Forms.TextBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.CmbSuffix = New System.Windows.Forms.ComboBox
        Me.LabXAmt = New System.Windows.Forms.Label
        Me.Lablamt = New System.Windows.Forms.Label
        Me.LabEAmt = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Dtps = New System.Windows.Forms.DateTimePicker
        Me.Label24 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CmbAgeType = New System.Windows.Forms.ComboBox
        Me.ImgTel = New System.Windows.Forms.PictureBox
        Me.TxtCategName = New System.Windows.Forms.Label
        Me.LabMsg = New System.Windows.Forms.Label
        Me.LabSMSBal = New System.Windows.Forms.Label
        Me.LabMsg2 = New System.Windows.Forms.Label
        Me.TxtCost = New System.Windows.Forms.TextBox
        Me.LabMsg1 = New System.Windows.Forms.Label
        Me.ChkSMSAlert = New System.Windows.Forms.CheckBox
        Me.LstCateg = New System.Windows.Forms.ComboBox
        Me.TxtDName = New System.Windows.Forms.TextBox
        Me.LabUserId = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.LabPAss = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TxtICode = New System.Windows.Forms.Label
        Me.LabPaidBank = New System.Windows.Forms.Label
        Me.CmbPMode = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.TxtCancelNote = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.TxtTender = New System.Windows.Forms.TextBox
        Me.TxtBalRet = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.LstDName = New System.Windows.Forms.ListBox
        Me.ChkDotMatrix = New System.Windows.Forms.CheckBox
        Me.LabSCAmt = New System.Windows.Forms.Label
        Me.BtnWtsaApp = New System.Windows.Forms.Button
        Me.BtnSMS = New System.Windows.Forms.Button
        Me.BtnNew = New System.Windows.Forms.Button
        Me.BtnClose = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.TxtNote = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.LabTotAmtL = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.CmbScheme = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.PDocBC = New System.Drawing.Printing.PrintDocument
        CType(Me.Dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.ImgTel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(355, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 19)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(33, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 17)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Ref. No"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(349, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 17)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Ref. Date"
        '
        'Dtp
        '
        Me.Dtp.CustomFormat = "dd-MMM-yyyy, hh:mm tt"
        Me.Dtp.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dtp.Location = New System.Drawing.Point(350, 28)
        Me.Dtp.Name = "Dtp"
        Me.Dtp.Size = New System.Drawing.Size(209, 24)
        Me.Dtp.TabIndex = 0
        Me.Dtp.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(893, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 19)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Age"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(353, 59)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 19)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Ref.By"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(37, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 19)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Mobile"
        '
        'Dg
        '
        Me.Dg.AlternatingBackColor = System.Drawing.Color.White
        Me.Dg.BackColor = System.Drawing.Color.Gainsboro
        Me.Dg.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.Dg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Dg.CaptionVisible = False
        Me.Dg.DataMember = ""
        Me.Dg.FlatMode = True
        Me.Dg.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dg.GridLineColor = System.Drawing.Color.Silver
        Me.Dg.HeaderBackColor = System.Drawing.Color.SteelBlue
        Me.Dg.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dg.HeaderForeColor = System.Drawing.Color.White
        Me.Dg.Location = New System.Drawing.Point(36, 41)
        Me.Dg.Name = "Dg"
        Me.Dg.PreferredRowHeight = 20
        Me.Dg.Size = New System.Drawing.Size(649, 251)
        Me.Dg.TabIndex = 26
        Me.Dg.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.AlternatingBackColor = System.Drawing.Color.White
        Me.DataGridTableStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridTableStyle1.DataGrid = Me.Dg
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn1, Me.DataGridTextBoxColumn2, Me.DataGridTextBoxColumn3, Me.DataGridTextBoxColumn4})
        Me.DataGridTableStyle1.GridLineColor = System.Drawing.Color.Silver
        Me.DataGridTableStyle1.HeaderBackColor = System.Drawing.Color.SteelBlue
        Me.DataGridTableStyle1.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.Color.White
        Me.DataGridTableStyle1.PreferredRowHeight = 30
        Me.DataGridTableStyle1.ReadOnly = True
        Me.DataGridTableStyle1.RowHeadersVisible = False
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Format = ""
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "Sl.No."
        Me.DataGridTextBoxColumn1.MappingName = "slno"
        Me.DataGridTextBoxColumn1.NullText = ""
        Me.DataGridTextBoxColumn1.Width = 60
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Format = ""
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "Test Name"
        Me.DataGridTextBoxColumn2.MappingName = "iname"
        Me.DataGridTextBoxColumn2.NullText = ""
        Me.DataGridTextBoxColumn2.Width = 340
        '
        'DataGridTextBoxColumn3
        '
        Me.DataGridTextBoxColumn3.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn3.Format = "0.00"
        Me.DataGridTextBoxColumn3.FormatInfo = Nothing
        Me.DataGridTextBoxColumn3.HeaderText = "Rate ."
        Me.DataGridTextBoxColumn3.MappingName = "irate"
        Me.DataGridTextBoxColumn3.NullText = "0"
        Me.DataGridTextBoxColumn3.Width = 80
        '
        'DataGridTextBoxColumn4
        '
        Me.DataGridTextBoxColumn4.Format = ""
        Me.DataGridTextBoxColumn4.FormatInfo = Nothing
        Me.DataGridTextBoxColumn4.HeaderText = "Department"
        Me.DataGridTextBoxColumn4.MappingName = "idept"
        Me.DataGridTextBoxColumn4.Width = 130
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(756, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 19)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "Gender"
        '
        'LabIName
        '
        Me.LabIName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabIName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabIName.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabIName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabIName.Location = New System.Drawing.Point(1086, 74)
        Me.LabIName.Name = "LabIName"
        Me.LabIName.Size = New System.Drawing.Size(80, 25)
        Me.LabIName.TabIndex = 40
        Me.LabIName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabIName.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(1077, 43)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(78, 17)
        Me.Label15.TabIndex = 39
        Me.Label15.Text = "Test Name"
        Me.Label15.Visible = False
        '
        'TxtRate
        '
        Me.TxtRate.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRate.Location = New System.Drawing.Point(1091, 158)
        Me.TxtRate.Name = "TxtRate"
        Me.TxtRate.Size = New System.Drawing.Size(77, 25)
        Me.TxtRate.TabIndex = 9
        Me.TxtRate.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(1093, 121)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(39, 17)
        Me.Label16.TabIndex = 42
        Me.Label16.Text = "Rate"
        Me.Label16.Visible = False
        '
        'BtnAdd
        '
        Me.BtnAdd.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnAdd.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BtnAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAdd.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.ForeColor = System.Drawing.Color.White
        Me.BtnAdd.Location = New System.Drawing.Point(1188, 72)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(46, 28)
        Me.BtnAdd.TabIndex = 7
        Me.BtnAdd.Text = "Add"
        Me.BtnAdd.UseVisualStyleBackColor = False
        Me.BtnAdd.Visible = False
        '
        'LabTotal
        '
        Me.LabTotal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabTotal.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabTotal.Location = New System.Drawing.Point(850, 12)
        Me.LabTotal.Name = "LabTotal"
        Me.LabTotal.Size = New System.Drawing.Size(177, 25)
        Me.LabTotal.TabIndex = 48
        Me.LabTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(710, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 17)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Total Amount"
        '
        'TxtRefNo
        '
        Me.TxtRefNo.BackColor = System.Drawing.Color.White
        Me.TxtRefNo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRefNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtRefNo.Location = New System.Drawing.Point(33, 26)
        Me.TxtRefNo.Name = "TxtRefNo"
        Me.TxtRefNo.Size = New System.Drawing.Size(224, 26)
        Me.TxtRefNo.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.TxtRefNo, "Type Ref.No and press Enter Key to load a bill.")
        '
        'LabBal
        '
        Me.LabBal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabBal.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabBal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabBal.Location = New System.Drawing.Point(850, 200)
        Me.LabBal.Name = "LabBal"
        Me.LabBal.Size = New System.Drawing.Size(175, 23)
        Me.LabBal.TabIndex = 52
        Me.LabBal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(710, 203)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 19)
        Me.Label7.TabIndex = 51
        Me.Label7.Text = "Balance Amount"
        '
        'TxtPaid
        '
        Me.TxtPaid.BackColor = System.Drawing.Color.White
        Me.TxtPaid.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPaid.ForeColor = System.Drawing.Color.DimGray
        Me.TxtPaid.Location = New System.Drawing.Point(850, 142)
        Me.TxtPaid.Name = "TxtPaid"
        Me.TxtPaid.Size = New System.Drawing.Size(175, 26)
        Me.TxtPaid.TabIndex = 10
        Me.TxtPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TxtPaid, "Amount receved from the customer")
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(710, 142)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(147, 22)
        Me.Label10.TabIndex = 54
        Me.Label10.Text = "Paid Amt (CASH)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(29, 577)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 19)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "Note"
        Me.Label3.Visible = False
        '
        'CmbSex
        '
        Me.CmbSex.BackColor = System.Drawing.Color.White
        Me.CmbSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSex.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbSex.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.CmbSex.FormattingEnabled = True
        Me.CmbSex.Items.AddRange(New Object() {"MALE", "FEMALE"})
        Me.CmbSex.Location = New System.Drawing.Point(762, 29)
        Me.CmbSex.Name = "CmbSex"
        Me.CmbSex.Size = New System.Drawing.Size(125, 25)
        Me.CmbSex.TabIndex = 3
        '
        'TxtMobile
        '
        Me.TxtMobile.BackColor = System.Drawing.Color.White
        Me.TxtMobile.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.TxtMobile.Location = New System.Drawing.Point(40, 26)
        Me.TxtMobile.Name = "TxtMobile"
        Me.TxtMobile.Size = New System.Drawing.Size(263, 26)
        Me.TxtMobile.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TxtMobile, "Enter Mobile Number correctly without Country code" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to send Whatsapp messages and SMS Notifications." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & _
                Global.Microsoft.VisualBasic.ChrW(10) & "Press F1 here to Search with phone number from the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "existing Patient register.")
        '
        'TxtAge
        '
        Me.TxtAge.BackColor = System.Drawing.Color.White
        Me.TxtAge.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtAge.Font = New System.Drawing.Font("Arial", 13.0!)
        Me.TxtAge.Location = New System.Drawing.Point(898, 32)
        Me.TxtAge.Name = "TxtAge"
        Me.TxtAge.Size = New System.Drawing.Size(128, 20)
        Me.TxtAge.TabIndex = 4
        '
        'TxtPName
        '
        Me.TxtPName.BackColor = System.Drawing.Color.White
        Me.TxtPName.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPName.Location = New System.Drawing.Point(457, 28)
        Me.TxtPName.MaxLength = 25
        Me.TxtPName.Name = "TxtPName"
        Me.TxtPName.Size = New System.Drawing.Size(252, 25)
        Me.TxtPName.TabIndex = 2
        '
        'CmbDRate
        '
        Me.CmbDRate.BackColor = System.Drawing.Color.White
        Me.CmbDRate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbDRate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbDRate.FormattingEnabled = True
        Me.CmbDRate.Items.AddRange(New Object() {"0", "5", "10", "15", "20", "25", "30", "35", "40", "45", "50"})
        Me.CmbDRate.Location = New System.Drawing.Point(855, 42)
        Me.CmbDRate.Name = "CmbDRate"
        Me.CmbDRate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbDRate.Size = New System.Drawing.Size(78, 24)
        Me.CmbDRate.TabIndex = 8
        '
        'TxtDAmt
        '
        Me.TxtDAmt.BackColor = System.Drawing.Color.White
        Me.TxtDAmt.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDAmt.Location = New System.Drawing.Point(935, 41)
        Me.TxtDAmt.Name = "TxtDAmt"
        Me.TxtDAmt.Size = New System.Drawing.Size(89, 25)
        Me.TxtDAmt.TabIndex = 9
        Me.TxtDAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TxtDAmt, "Add discount amount if any." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You can add discount in percentage also.")
        '
        'LabNAmt
        '
        Me.LabNAmt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabNAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabNAmt.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabNAmt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabNAmt.Location = New System.Drawing.Point(850, 114)
        Me.LabNAmt.Name = "LabNAmt"
        Me.LabNAmt.Size = New System.Drawing.Size(175, 25)
        Me.LabNAmt.TabIndex = 74
        Me.LabNAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(710, 115)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(178, 20)
        Me.Label19.TabIndex = 75
        Me.Label19.Text = "Net Payable"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(710, 45)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(126, 18)
        Me.Label20.TabIndex = 76
        Me.Label20.Text = "Discount(if any)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(667, 585)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 19)
        Me.Label14.TabIndex = 59
        Me.Label14.Text = "User ID"
        '
        'LabStaff
        '
        Me.LabStaff.BackColor = System.Drawing.Color.LightBlue
        Me.LabStaff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabStaff.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabStaff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabStaff.Location = New System.Drawing.Point(722, 582)
        Me.LabStaff.Name = "LabStaff"
        Me.LabStaff.Size = New System.Drawing.Size(68, 24)
        Me.LabStaff.TabIndex = 60
        Me.LabStaff.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.LightGray
        Me.Label18.Location = New System.Drawing.Point(1073, 44)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 17)
        Me.Label18.TabIndex = 82
        Me.Label18.Text = "Print Option"
        '
        'LabYear
        '
        Me.LabYear.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabYear.ForeColor = System.Drawing.Color.Silver
        Me.LabYear.Location = New System.Drawing.Point(354, 585)
        Me.LabYear.Name = "LabYear"
        Me.LabYear.Size = New System.Drawing.Size(69, 19)
        Me.LabYear.TabIndex = 83
        Me.LabYear.Text = "xx"
        '
        'LabRno
        '
        Me.LabRno.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabRno.ForeColor = System.Drawing.Color.Silver
        Me.LabRno.Location = New System.Drawing.Point(805, 585)
        Me.LabRno.Name = "LabRno"
        Me.LabRno.Size = New System.Drawing.Size(53, 18)
        Me.LabRno.TabIndex = 84
        Me.LabRno.Text = "xx"
        '
        'LabSText
        '
        Me.LabSText.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabSText.Location = New System.Drawing.Point(415, 585)
        Me.LabSText.Name = "LabSText"
        Me.LabSText.Size = New System.Drawing.Size(49, 21)
        Me.LabSText.TabIndex = 85
        Me.LabSText.Text = "x"
        Me.LabSText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 100
        Me.ToolTip1.AutoPopDelay = 100000
        Me.ToolTip1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 20
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Quick Help"
        '
        'TxtPId
        '
        Me.TxtPId.BackColor = System.Drawing.Color.White
        Me.TxtPId.Enabled = False
        Me.TxtPId.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPId.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtPId.Location = New System.Drawing.Point(1188, 41)
        Me.TxtPId.Name = "TxtPId"
        Me.TxtPId.Size = New System.Drawing.Size(41, 25)
        Me.TxtPId.TabIndex = 93
        Me.ToolTip1.SetToolTip(Me.TxtPId, "Reference no")
        Me.TxtPId.Visible = False
        '
        'BtnSearchRef
        '
        Me.BtnSearchRef.BackColor = System.Drawing.Color.White
        Me.BtnSearchRef.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnSearchRef.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSearchRef.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSearchRef.ForeColor = System.Drawing.Color.White
        Me.BtnSearchRef.Image = My.Resources.Resources.search_button
        Me.BtnSearchRef.Location = New System.Drawing.Point(261, 27)
        Me.BtnSearchRef.Name = "BtnSearchRef"
        Me.BtnSearchRef.Size = New System.Drawing.Size(25, 25)
        Me.BtnSearchRef.TabIndex = 57
        Me.ToolTip1.SetToolTip(Me.BtnSearchRef, "Click here to Search for a Bill with Mobile No, Bill No, Name etc on Date wise")
        Me.BtnSearchRef.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.AliceBlue
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.AliceBlue
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = My.Resources.Resources.search_button
        Me.Button2.Location = New System.Drawing.Point(273, 27)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(29, 24)
        Me.Button2.TabIndex = 94
        Me.ToolTip1.SetToolTip(Me.Button2, "Search with phone number " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from the existing Patient register")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'TxtEmail
        '
        Me.TxtEmail.BackColor = System.Drawing.Color.White
        Me.TxtEmail.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEmail.Location = New System.Drawing.Point(40, 77)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(263, 25)
        Me.TxtEmail.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.TxtEmail, "Enete Email ID")
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.LightYellow
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.AliceBlue
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.Add_16x16
        Me.Button1.Location = New System.Drawing.Point(680, 78)
        Me.Button1.Margin = New System.Windows.Forms.Padding(0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(26, 24)
        Me.Button1.TabIndex = 88
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip1.SetToolTip(Me.Button1, "Click Here to add new doctors in to the list")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.LightYellow
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.AliceBlue
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.AliceBlue
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(996, 79)
        Me.Button3.Margin = New System.Windows.Forms.Padding(0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(24, 23)
        Me.Button3.TabIndex = 144
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip1.SetToolTip(Me.Button3, "Click here to add new item in to the categories list.")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'BtnSearchG
        '
        Me.BtnSearchG.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnSearchG.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnSearchG.FlatAppearance.CheckedBackColor = System.Drawing.Color.Red
        Me.BtnSearchG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSearchG.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSearchG.ForeColor = System.Drawing.Color.White
        Me.BtnSearchG.Location = New System.Drawing.Point(585, 9)
        Me.BtnSearchG.Name = "BtnSearchG"
        Me.BtnSearchG.Size = New System.Drawing.Size(91, 27)
        Me.BtnSearchG.TabIndex = 6
        Me.BtnSearchG.Text = "Add Test"
        Me.BtnSearchG.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.BtnSearchG, "Add a new Test to the bill.")
        Me.BtnSearchG.UseVisualStyleBackColor = False
        '
        'BtnRemove
        '
        Me.BtnRemove.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnRemove.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnRemove.FlatAppearance.CheckedBackColor = System.Drawing.Color.Red
        Me.BtnRemove.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRemove.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRemove.ForeColor = System.Drawing.Color.White
        Me.BtnRemove.Location = New System.Drawing.Point(488, 9)
        Me.BtnRemove.Name = "BtnRemove"
        Me.BtnRemove.Size = New System.Drawing.Size(91, 28)
        Me.BtnRemove.TabIndex = 12
        Me.BtnRemove.Text = "Remove"
        Me.BtnRemove.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.BtnRemove, "Select an item from the below list and click her to remove it from bill.")
        Me.BtnRemove.UseVisualStyleBackColor = False
        '
        'BtnDel
        '
        Me.BtnDel.BackColor = System.Drawing.Color.Crimson
        Me.BtnDel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BtnDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDel.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDel.ForeColor = System.Drawing.Color.White
        Me.BtnDel.Location = New System.Drawing.Point(370, 57)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(75, 30)
        Me.BtnDel.TabIndex = 49
        Me.BtnDel.Text = " OK"
        Me.BtnDel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.BtnDel, "You can cancel the bill." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cancellation is not allowed if the results are save.")
        Me.BtnDel.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.AliceBlue
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Image = My.Resources.Resources.arrow25251
        Me.Button4.Location = New System.Drawing.Point(554, 26)
        Me.Button4.Margin = New System.Windows.Forms.Padding(0)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(32, 26)
        Me.Button4.TabIndex = 145
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip1.SetToolTip(Me.Button4, "Click Here to view more details." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Like Sample ID, Sample Date, Patient Note)")
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.LightYellow
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.AliceBlue
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.AliceBlue
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(343, 3)
        Me.Button5.Margin = New System.Windows.Forms.Padding(0)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(22, 21)
        Me.Button5.TabIndex = 145
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip1.SetToolTip(Me.Button5, "Close this box")
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.LightYellow
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.AliceBlue
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.AliceBlue
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button6.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(422, 1)
        Me.Button6.Margin = New System.Windows.Forms.Padding(0)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(24, 23)
        Me.Button6.TabIndex = 145
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip1.SetToolTip(Me.Button6, "Close this box")
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.SteelBlue
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(580, 492)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(115, 42)
        Me.Button7.TabIndex = 146
        Me.Button7.Text = "Cancel"
        Me.Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Button7, "You can cancel the bill." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cancellation is not allowed if the results are save.")
        Me.Button7.UseVisualStyleBackColor = False
        '
        'MsgRefNo
        '
        Me.MsgRefNo.BackColor = System.Drawing.Color.White
        Me.MsgRefNo.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.MsgRefNo.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.MsgRefNo.Location = New System.Drawing.Point(137, 29)
        Me.MsgRefNo.Name = "MsgRefNo"
        Me.MsgRefNo.Size = New System.Drawing.Size(117, 18)
        Me.MsgRefNo.TabIndex = 142
        Me.MsgRefNo.Text = "Press F1 to Search"
        Me.MsgRefNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.MsgRefNo, "Type Ref.No and press Enter Key to load a bill. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Type F1 key here for more search options")
        Me.MsgRefNo.Visible = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Crimson
        Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.Location = New System.Drawing.Point(289, 57)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(75, 30)
        Me.Button8.TabIndex = 147
        Me.Button8.Text = "Close"
        Me.Button8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Button8, "You can cancel the bill." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cancellation is not allowed if the results are save.")
        Me.Button8.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(128, 149)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(234, 25)
        Me.TextBox1.TabIndex = 145
        Me.ToolTip1.SetToolTip(Me.TextBox1, "Enete Email ID")
        '
        'MsgMobile
        '
        Me.MsgMobile.BackColor = System.Drawing.Color.Transparent
        Me.MsgMobile.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.MsgMobile.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.MsgMobile.Location = New System.Drawing.Point(143, 30)
        Me.MsgMobile.Name = "MsgMobile"
        Me.MsgMobile.Size = New System.Drawing.Size(129, 18)
        Me.MsgMobile.TabIndex = 143
        Me.MsgMobile.Text = "Press F1 to Search..."
        Me.MsgMobile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.MsgMobile, "Enter Mobile Number correctly without Country code" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to send Whatsapp messages and SMS Notifications." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & _
                Global.Microsoft.VisualBasic.ChrW(10) & "Press F1 here to Search with phone number from the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "existing Patient register.")
        Me.MsgMobile.Visible = False
        '
        'TxtPaidBank
        '
        Me.TxtPaidBank.BackColor = System.Drawing.Color.White
        Me.TxtPaidBank.Enabled = False
        Me.TxtPaidBank.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPaidBank.ForeColor = System.Drawing.Color.DimGray
        Me.TxtPaidBank.Location = New System.Drawing.Point(850, 171)
        Me.TxtPaidBank.Name = "TxtPaidBank"
        Me.TxtPaidBank.Size = New System.Drawing.Size(175, 26)
        Me.TxtPaidBank.TabIndex = 120
        Me.TxtPaidBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TxtPaidBank, "Amount receved from the customer")
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.SteelBlue
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Image = My.Resources.Resources.report_user
        Me.Button9.Location = New System.Drawing.Point(348, 492)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(115, 42)
        Me.Button9.TabIndex = 154
        Me.Button9.Text = "Print BC"
        Me.Button9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Button9, "You can cancel the bill." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cancellation is not allowed if the results are save.")
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(573, 585)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 19)
        Me.Label21.TabIndex = 86
        Me.Label21.Text = "Bill No"
        Me.Label21.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(486, 585)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(37, 19)
        Me.Label22.TabIndex = 87
        Me.Label22.Text = "Year"
        '
        'CmbSuffix
        '
        Me.CmbSuffix.BackColor = System.Drawing.Color.White
        Me.CmbSuffix.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSuffix.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbSuffix.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSuffix.FormattingEnabled = True
        Me.CmbSuffix.Items.AddRange(New Object() {"Male", "Female"})
        Me.CmbSuffix.Location = New System.Drawing.Point(357, 28)
        Me.CmbSuffix.Margin = New System.Windows.Forms.Padding(1)
        Me.CmbSuffix.Name = "CmbSuffix"
        Me.CmbSuffix.Size = New System.Drawing.Size(98, 25)
        Me.CmbSuffix.TabIndex = 1
        '
        'LabXAmt
        '
        Me.LabXAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LabXAmt.ForeColor = System.Drawing.Color.White
        Me.LabXAmt.Location = New System.Drawing.Point(1053, 0)
        Me.LabXAmt.Name = "LabXAmt"
        Me.LabXAmt.Size = New System.Drawing.Size(92, 20)
        Me.LabXAmt.TabIndex = 90
        Me.LabXAmt.Text = "0"
        '
        'Lablamt
        '
        Me.Lablamt.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lablamt.ForeColor = System.Drawing.Color.White
        Me.Lablamt.Location = New System.Drawing.Point(1053, 63)
        Me.Lablamt.Name = "Lablamt"
        Me.Lablamt.Size = New System.Drawing.Size(97, 22)
        Me.Lablamt.TabIndex = 89
        Me.Lablamt.Text = "0"
        '
        'LabEAmt
        '
        Me.LabEAmt.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabEAmt.ForeColor = System.Drawing.Color.SkyBlue
        Me.LabEAmt.Location = New System.Drawing.Point(1059, 33)
        Me.LabEAmt.Name = "LabEAmt"
        Me.LabEAmt.Size = New System.Drawing.Size(73, 19)
        Me.LabEAmt.TabIndex = 91
        Me.LabEAmt.Text = "0"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(1163, 21)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(71, 17)
        Me.Label23.TabIndex = 92
        Me.Label23.Text = "Patient ID"
        Me.Label23.Visible = False
        '
        'Dtps
        '
        Me.Dtps.CustomFormat = "dd-MMM-yyyy, hh:mm tt"
        Me.Dtps.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtps.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dtps.Location = New System.Drawing.Point(637, 28)
        Me.Dtps.Name = "Dtps"
        Me.Dtps.Size = New System.Drawing.Size(205, 24)
        Me.Dtps.TabIndex = 8
        Me.Dtps.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(634, 10)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(82, 17)
        Me.Label24.TabIndex = 96
        Me.Label24.Text = "Sample On"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.CmbAgeType)
        Me.Panel1.Controls.Add(Me.ImgTel)
        Me.Panel1.Controls.Add(Me.MsgMobile)
        Me.Panel1.Controls.Add(Me.TxtCategName)
        Me.Panel1.Controls.Add(Me.LabMsg)
        Me.Panel1.Controls.Add(Me.LabSMSBal)
        Me.Panel1.Controls.Add(Me.LabMsg2)
        Me.Panel1.Controls.Add(Me.TxtCost)
        Me.Panel1.Controls.Add(Me.LabMsg1)
        Me.Panel1.Controls.Add(Me.ChkSMSAlert)
        Me.Panel1.Controls.Add(Me.TxtEmail)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.BtnAdd)
        Me.Panel1.Controls.Add(Me.LstCateg)
        Me.Panel1.Controls.Add(Me.CmbSuffix)
        Me.Panel1.Controls.Add(Me.CmbSex)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.TxtPId)
        Me.Panel1.Controls.Add(Me.TxtAge)
        Me.Panel1.Controls.Add(Me.TxtPName)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.LabEAmt)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.TxtMobile)
        Me.Panel1.Controls.Add(Me.TxtDName)
        Me.Panel1.Controls.Add(Me.LabUserId)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Location = New System.Drawing.Point(-9, 61)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1085, 117)
        Me.Panel1.TabIndex = 0
        '
        'CmbAgeType
        '
        Me.CmbAgeType.BackColor = System.Drawing.Color.Gainsboro
        Me.CmbAgeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAgeType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbAgeType.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.CmbAgeType.FormattingEnabled = True
        Me.CmbAgeType.Items.AddRange(New Object() {"Years", "Months", "Days"})
        Me.CmbAgeType.Location = New System.Drawing.Point(947, 30)
        Me.CmbAgeType.Name = "CmbAgeType"
        Me.CmbAgeType.Size = New System.Drawing.Size(80, 24)
        Me.CmbAgeType.TabIndex = 151
        '
        'ImgTel
        '
        Me.ImgTel.Image = CType(resources.GetObject("ImgTel.Image"), System.Drawing.Image)
        Me.ImgTel.Location = New System.Drawing.Point(308, 27)
        Me.ImgTel.Name = "ImgTel"
        Me.ImgTel.Size = New System.Drawing.Size(26, 24)
        Me.ImgTel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgTel.TabIndex = 149
        Me.ImgTel.TabStop = False
        Me.ImgTel.Visible = False
        '
        'TxtCategName
        '
        Me.TxtCategName.AutoSize = True
        Me.TxtCategName.BackColor = System.Drawing.Color.Transparent
        Me.TxtCategName.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCategName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCategName.Location = New System.Drawing.Point(756, 57)
        Me.TxtCategName.Name = "TxtCategName"
        Me.TxtCategName.Size = New System.Drawing.Size(67, 19)
        Me.TxtCategName.TabIndex = 141
        Me.TxtCategName.Text = "Category"
        '
        'LabMsg
        '
        Me.LabMsg.AutoSize = True
        Me.LabMsg.BackColor = System.Drawing.Color.White
        Me.LabMsg.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabMsg.ForeColor = System.Drawing.Color.Silver
        Me.LabMsg.Location = New System.Drawing.Point(1063, 60)
        Me.LabMsg.Name = "LabMsg"
        Me.LabMsg.Size = New System.Drawing.Size(36, 16)
        Me.LabMsg.TabIndex = 108
        Me.LabMsg.Text = "xxxx"
        Me.LabMsg.Visible = False
        '
        'LabSMSBal
        '
        Me.LabSMSBal.AutoSize = True
        Me.LabSMSBal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabSMSBal.ForeColor = System.Drawing.Color.Navy
        Me.LabSMSBal.Location = New System.Drawing.Point(1073, 91)
        Me.LabSMSBal.Name = "LabSMSBal"
        Me.LabSMSBal.Size = New System.Drawing.Size(112, 16)
        Me.LabSMSBal.TabIndex = 139
        Me.LabSMSBal.Text = "SMS Balance : 0"
        Me.LabSMSBal.Visible = False
        '
        'LabMsg2
        '
        Me.LabMsg2.AutoSize = True
        Me.LabMsg2.BackColor = System.Drawing.Color.White
        Me.LabMsg2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabMsg2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.LabMsg2.Location = New System.Drawing.Point(1060, 84)
        Me.LabMsg2.Name = "LabMsg2"
        Me.LabMsg2.Size = New System.Drawing.Size(36, 16)
        Me.LabMsg2.TabIndex = 109
        Me.LabMsg2.Text = "xxxx"
        Me.LabMsg2.Visible = False
        '
        'TxtCost
        '
        Me.TxtCost.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCost.Location = New System.Drawing.Point(1061, 54)
        Me.TxtCost.Name = "TxtCost"
        Me.TxtCost.Size = New System.Drawing.Size(85, 25)
        Me.TxtCost.TabIndex = 110
        Me.TxtCost.Visible = False
        '
        'LabMsg1
        '
        Me.LabMsg1.AutoSize = True
        Me.LabMsg1.BackColor = System.Drawing.Color.White
        Me.LabMsg1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabMsg1.ForeColor = System.Drawing.Color.Silver
        Me.LabMsg1.Location = New System.Drawing.Point(1064, 81)
        Me.LabMsg1.Name = "LabMsg1"
        Me.LabMsg1.Size = New System.Drawing.Size(36, 16)
        Me.LabMsg1.TabIndex = 101
        Me.LabMsg1.Text = "xxxx"
        Me.LabMsg1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkSMSAlert
        '
        Me.ChkSMSAlert.AutoSize = True
        Me.ChkSMSAlert.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSMSAlert.ForeColor = System.Drawing.Color.LightGray
        Me.ChkSMSAlert.Location = New System.Drawing.Point(1076, 69)
        Me.ChkSMSAlert.Name = "ChkSMSAlert"
        Me.ChkSMSAlert.Size = New System.Drawing.Size(84, 19)
        Me.ChkSMSAlert.TabIndex = 137
        Me.ChkSMSAlert.Text = "SMS Alert"
        Me.ChkSMSAlert.UseVisualStyleBackColor = True
        '
        'LstCateg
        '
        Me.LstCateg.BackColor = System.Drawing.Color.White
        Me.LstCateg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LstCateg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LstCateg.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstCateg.FormattingEnabled = True
        Me.LstCateg.Location = New System.Drawing.Point(761, 78)
        Me.LstCateg.Name = "LstCateg"
        Me.LstCateg.Size = New System.Drawing.Size(230, 25)
        Me.LstCateg.TabIndex = 140
        '
        'TxtDName
        '
        Me.TxtDName.BackColor = System.Drawing.Color.White
        Me.TxtDName.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.TxtDName.Location = New System.Drawing.Point(356, 78)
        Me.TxtDName.Name = "TxtDName"
        Me.TxtDName.Size = New System.Drawing.Size(352, 26)
        Me.TxtDName.TabIndex = 7
        '
        'LabUserId
        '
        Me.LabUserId.BackColor = System.Drawing.Color.Transparent
        Me.LabUserId.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabUserId.ForeColor = System.Drawing.Color.Silver
        Me.LabUserId.Location = New System.Drawing.Point(962, 3)
        Me.LabUserId.Name = "LabUserId"
        Me.LabUserId.Size = New System.Drawing.Size(89, 19)
        Me.LabUserId.TabIndex = 103
        Me.LabUserId.Text = "0"
        Me.LabUserId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(37, 59)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(50, 19)
        Me.Label29.TabIndex = 99
        Me.Label29.Text = "E-mail"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label41.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(355, 26)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(356, 30)
        Me.Label41.TabIndex = 146
        Me.Label41.Text = "Mobile"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label40.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(759, 76)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(269, 30)
        Me.Label40.TabIndex = 147
        Me.Label40.Text = "Mobile"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label42.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(758, 28)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(132, 28)
        Me.Label42.TabIndex = 148
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label11.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(894, 28)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(136, 28)
        Me.Label11.TabIndex = 150
        '
        'LabPAss
        '
        Me.LabPAss.BackColor = System.Drawing.Color.Transparent
        Me.LabPAss.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabPAss.ForeColor = System.Drawing.Color.Silver
        Me.LabPAss.Location = New System.Drawing.Point(1050, 91)
        Me.LabPAss.Name = "LabPAss"
        Me.LabPAss.Size = New System.Drawing.Size(114, 21)
        Me.LabPAss.TabIndex = 104
        Me.LabPAss.Text = "0"
        Me.LabPAss.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.TxtICode)
        Me.Panel2.Controls.Add(Me.TxtPaidBank)
        Me.Panel2.Controls.Add(Me.LabPaidBank)
        Me.Panel2.Controls.Add(Me.BtnSearchG)
        Me.Panel2.Controls.Add(Me.BtnRemove)
        Me.Panel2.Controls.Add(Me.CmbPMode)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.TxtTender)
        Me.Panel2.Controls.Add(Me.TxtBalRet)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.Dg)
        Me.Panel2.Controls.Add(Me.TxtRate)
        Me.Panel2.Controls.Add(Me.LabNAmt)
        Me.Panel2.Controls.Add(Me.TxtDAmt)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.LabIName)
        Me.Panel2.Controls.Add(Me.CmbDRate)
        Me.Panel2.Controls.Add(Me.TxtPaid)
        Me.Panel2.Controls.Add(Me.LabBal)
        Me.Panel2.Controls.Add(Me.LabTotal)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label43)
        Me.Panel2.Location = New System.Drawing.Point(-5, 180)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1081, 305)
        Me.Panel2.TabIndex = 98
        '
        'TxtICode
        '
        Me.TxtICode.AutoSize = True
        Me.TxtICode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtICode.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtICode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtICode.Location = New System.Drawing.Point(363, 13)
        Me.TxtICode.Name = "TxtICode"
        Me.TxtICode.Size = New System.Drawing.Size(70, 17)
        Me.TxtICode.TabIndex = 151
        Me.TxtICode.Text = "Ref. Date"
        '
        'LabPaidBank
        '
        Me.LabPaidBank.BackColor = System.Drawing.Color.Transparent
        Me.LabPaidBank.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabPaidBank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabPaidBank.Location = New System.Drawing.Point(710, 174)
        Me.LabPaidBank.Name = "LabPaidBank"
        Me.LabPaidBank.Size = New System.Drawing.Size(147, 22)
        Me.LabPaidBank.TabIndex = 121
        Me.LabPaidBank.Text = "Paid Amt (BANK)"
        '
        'CmbPMode
        '
        Me.CmbPMode.BackColor = System.Drawing.Color.White
        Me.CmbPMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbPMode.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.CmbPMode.FormattingEnabled = True
        Me.CmbPMode.Location = New System.Drawing.Point(855, 71)
        Me.CmbPMode.Margin = New System.Windows.Forms.Padding(1)
        Me.CmbPMode.Name = "CmbPMode"
        Me.CmbPMode.Size = New System.Drawing.Size(166, 25)
        Me.CmbPMode.TabIndex = 105
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(710, 77)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(117, 19)
        Me.Label30.TabIndex = 117
        Me.Label30.Text = "Payment Mode"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label27.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(45, 13)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(82, 18)
        Me.Label27.TabIndex = 97
        Me.Label27.Text = "Bill Details"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightCoral
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.TxtCancelNote)
        Me.Panel4.Controls.Add(Me.Button8)
        Me.Panel4.Controls.Add(Me.Label39)
        Me.Panel4.Controls.Add(Me.Button6)
        Me.Panel4.Controls.Add(Me.Label37)
        Me.Panel4.Controls.Add(Me.BtnDel)
        Me.Panel4.Location = New System.Drawing.Point(229, 192)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(459, 94)
        Me.Panel4.TabIndex = 119
        Me.Panel4.Visible = False
        '
        'TxtCancelNote
        '
        Me.TxtCancelNote.BackColor = System.Drawing.Color.White
        Me.TxtCancelNote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TxtCancelNote.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCancelNote.FormattingEnabled = True
        Me.TxtCancelNote.Items.AddRange(New Object() {"Mistake in Patient Detaila.", "Mistake in Billed Items.", "Already billed."})
        Me.TxtCancelNote.Location = New System.Drawing.Point(9, 26)
        Me.TxtCancelNote.Name = "TxtCancelNote"
        Me.TxtCancelNote.Size = New System.Drawing.Size(436, 25)
        Me.TxtCancelNote.TabIndex = 148
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Location = New System.Drawing.Point(6, 56)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(277, 32)
        Me.Label39.TabIndex = 146
        Me.Label39.Text = "Once cancelled, it can not be restored and it " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "will be avilable in all statements as 'Cancelled'."
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(6, 5)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(125, 17)
        Me.Label37.TabIndex = 99
        Me.Label37.Text = "Reason to Cancel"
        '
        'TxtTender
        '
        Me.TxtTender.BackColor = System.Drawing.Color.White
        Me.TxtTender.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTender.ForeColor = System.Drawing.Color.DimGray
        Me.TxtTender.Location = New System.Drawing.Point(850, 238)
        Me.TxtTender.Name = "TxtTender"
        Me.TxtTender.Size = New System.Drawing.Size(175, 26)
        Me.TxtTender.TabIndex = 11
        Me.TxtTender.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtBalRet
        '
        Me.TxtBalRet.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtBalRet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBalRet.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBalRet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtBalRet.Location = New System.Drawing.Point(850, 267)
        Me.TxtBalRet.Name = "TxtBalRet"
        Me.TxtBalRet.Size = New System.Drawing.Size(175, 25)
        Me.TxtBalRet.TabIndex = 113
        Me.TxtBalRet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(710, 244)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(117, 19)
        Me.Label31.TabIndex = 114
        Me.Label31.Text = "Tender Amount"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(38, 6)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(645, 33)
        Me.Label32.TabIndex = 100
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(710, 275)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(117, 19)
        Me.Label33.TabIndex = 115
        Me.Label33.Text = "Balance Return"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label13.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(850, 70)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(176, 28)
        Me.Label13.TabIndex = 149
        Me.Label13.Text = "Mobile"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label43.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(851, 39)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(176, 30)
        Me.Label43.TabIndex = 150
        Me.Label43.Text = "Mobile"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(-379, 485)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(1494, 3)
        Me.Label26.TabIndex = 103
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(-33, 58)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(1093, 10)
        Me.Label25.TabIndex = 97
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(668, 71)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(264, 3)
        Me.Label28.TabIndex = 101
        '
        'LstDName
        '
        Me.LstDName.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstDName.FormattingEnabled = True
        Me.LstDName.ItemHeight = 17
        Me.LstDName.Location = New System.Drawing.Point(1053, 191)
        Me.LstDName.Name = "LstDName"
        Me.LstDName.Size = New System.Drawing.Size(295, 293)
        Me.LstDName.TabIndex = 98
        Me.LstDName.Visible = False
        '
        'ChkDotMatrix
        '
        Me.ChkDotMatrix.AutoSize = True
        Me.ChkDotMatrix.Location = New System.Drawing.Point(864, 588)
        Me.ChkDotMatrix.Name = "ChkDotMatrix"
        Me.ChkDotMatrix.Size = New System.Drawing.Size(71, 17)
        Me.ChkDotMatrix.TabIndex = 107
        Me.ChkDotMatrix.Text = "DotMatrix"
        Me.ChkDotMatrix.UseVisualStyleBackColor = True
        '
        'LabSCAmt
        '
        Me.LabSCAmt.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabSCAmt.ForeColor = System.Drawing.Color.White
        Me.LabSCAmt.Location = New System.Drawing.Point(1053, 30)
        Me.LabSCAmt.Name = "LabSCAmt"
        Me.LabSCAmt.Size = New System.Drawing.Size(51, 18)
        Me.LabSCAmt.TabIndex = 138
        Me.LabSCAmt.Text = "0"
        '
        'BtnWtsaApp
        '
        Me.BtnWtsaApp.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnWtsaApp.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BtnWtsaApp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnWtsaApp.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnWtsaApp.ForeColor = System.Drawing.Color.White
        Me.BtnWtsaApp.Image = My.Resources.Resources.info
        Me.BtnWtsaApp.Location = New System.Drawing.Point(1053, 488)
        Me.BtnWtsaApp.Name = "BtnWtsaApp"
        Me.BtnWtsaApp.Size = New System.Drawing.Size(107, 44)
        Me.BtnWtsaApp.TabIndex = 140
        Me.BtnWtsaApp.Text = "WhatsApp"
        Me.BtnWtsaApp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnWtsaApp.UseVisualStyleBackColor = False
        Me.BtnWtsaApp.Visible = False
        '
        'BtnSMS
        '
        Me.BtnSMS.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnSMS.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BtnSMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSMS.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSMS.ForeColor = System.Drawing.Color.White
        Me.BtnSMS.Image = My.Resources.Resources.info
        Me.BtnSMS.Location = New System.Drawing.Point(1048, 490)
        Me.BtnSMS.Name = "BtnSMS"
        Me.BtnSMS.Size = New System.Drawing.Size(107, 42)
        Me.BtnSMS.TabIndex = 136
        Me.BtnSMS.Text = "Send SMS"
        Me.BtnSMS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnSMS.UseVisualStyleBackColor = False
        Me.BtnSMS.Visible = False
        '
        'BtnNew
        '
        Me.BtnNew.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnNew.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BtnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNew.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNew.ForeColor = System.Drawing.Color.White
        Me.BtnNew.Image = CType(resources.GetObject("BtnNew.Image"), System.Drawing.Image)
        Me.BtnNew.Location = New System.Drawing.Point(701, 492)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(103, 42)
        Me.BtnNew.TabIndex = 9
        Me.BtnNew.Text = " New"
        Me.BtnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnNew.UseVisualStyleBackColor = False
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.ForeColor = System.Drawing.Color.White
        Me.BtnClose.Image = CType(resources.GetObject("BtnClose.Image"), System.Drawing.Image)
        Me.BtnClose.Location = New System.Drawing.Point(917, 492)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(103, 42)
        Me.BtnClose.TabIndex = 13
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.ForeColor = System.Drawing.Color.White
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.Location = New System.Drawing.Point(809, 492)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(103, 42)
        Me.BtnSave.TabIndex = 11
        Me.BtnSave.Text = " Save"
        Me.BtnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Lavender
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label35)
        Me.Panel3.Controls.Add(Me.Button5)
        Me.Panel3.Controls.Add(Me.TextBox1)
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Controls.Add(Me.TxtNote)
        Me.Panel3.Controls.Add(Me.Label38)
        Me.Panel3.Location = New System.Drawing.Point(46, 240)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(382, 126)
        Me.Panel3.TabIndex = 118
        Me.Panel3.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(13, 158)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(89, 16)
        Me.Label35.TabIndex = 146
        Me.Label35.Text = "Choose Client"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(13, 30)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(125, 16)
        Me.Label36.TabIndex = 99
        Me.Label36.Text = "Any Note on Patient"
        '
        'TxtNote
        '
        Me.TxtNote.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNote.Location = New System.Drawing.Point(14, 49)
        Me.TxtNote.Multiline = True
        Me.TxtNote.Name = "TxtNote"
        Me.TxtNote.Size = New System.Drawing.Size(351, 68)
        Me.TxtNote.TabIndex = 55
        Me.TxtNote.Text = "-"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(-2, -1)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(431, 27)
        Me.Label38.TabIndex = 147
        '
        'LabTotAmtL
        '
        Me.LabTotAmtL.AutoSize = True
        Me.LabTotAmtL.BackColor = System.Drawing.Color.Transparent
        Me.LabTotAmtL.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTotAmtL.ForeColor = System.Drawing.Color.White
        Me.LabTotAmtL.Location = New System.Drawing.Point(115, 497)
        Me.LabTotAmtL.Name = "LabTotAmtL"
        Me.LabTotAmtL.Size = New System.Drawing.Size(83, 32)
        Me.LabTotAmtL.TabIndex = 147
        Me.LabTotAmtL.Text = "00.00"
        Me.LabTotAmtL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(27, 495)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(96, 32)
        Me.Label34.TabIndex = 148
        Me.Label34.Text = "Total : "
        '
        'CmbScheme
        '
        Me.CmbScheme.BackColor = System.Drawing.Color.White
        Me.CmbScheme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbScheme.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbScheme.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.CmbScheme.FormattingEnabled = True
        Me.CmbScheme.Items.AddRange(New Object() {"No Scheme", "Scheme 1", "Scheme 2", "Scheme 3"})
        Me.CmbScheme.Location = New System.Drawing.Point(889, 27)
        Me.CmbScheme.Name = "CmbScheme"
        Me.CmbScheme.Size = New System.Drawing.Size(132, 25)
        Me.CmbScheme.TabIndex = 152
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(886, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(118, 17)
        Me.Label17.TabIndex = 153
        Me.Label17.Text = "Choose Scheem"
        '
        'FrmNewPatient
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DodgerBlue
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1047, 537)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.CmbScheme)
        Me.Controls.Add(Me.LabTotAmtL)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Dtps)
        Me.Controls.Add(Me.MsgRefNo)
        Me.Controls.Add(Me.BtnWtsaApp)
        Me.Controls.Add(Me.LabSCAmt)
        Me.Controls.Add(Me.BtnSMS)
        Me.Controls.Add(Me.LstDName)
        Me.Controls.Add(Me.BtnSearchRef)
        Me.Controls.Add(Me.ChkDotMatrix)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.LabStaff)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Dtp)
        Me.Controls.Add(Me.LabRno)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.BtnNew)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LabPAss)
        Me.Controls.Add(Me.LabSText)
        Me.Controls.Add(Me.LabYear)
        Me.Controls.Add(Me.Lablamt)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.TxtRefNo)
        Me.Controls.Add(Me.LabXAmt)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Maroon
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(10, 10)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmNewPatient"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Laboratory Billing"
        CType(Me.Dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.ImgTel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
