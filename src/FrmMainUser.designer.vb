Partial Class FrmMainUser
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMainUser))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TestWiseSummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabCName = New System.Windows.Forms.Label()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DueBillsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DueResultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuAccounts = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewDeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupSummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewBillSummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DoctorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvenortyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewRefToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BillingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAnalys = New System.Windows.Forms.ToolStripMenuItem()
        Me.DoctorReferenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DoctorReferenceDeptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DepartmentWiseTestDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepartmentWiseTestSummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepartmentWiseNetCollectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DoctorReferenceLabCardioXRayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PatientHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.UserResultEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserSettingsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.UserBillingEntriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserLogDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BillingToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripSeparator()
        Me.ResultEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ViewDueBillsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PatientHistoryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DueResultToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripSeparator()
        Me.TestDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LabDayDue = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LabTotBill = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.LabGrossDue = New System.Windows.Forms.Label()
        Me.LabGrossDueCaption = New System.Windows.Forms.Label()
        Me.LabResPendingCaption = New System.Windows.Forms.Label()
        Me.LabResPending = New System.Windows.Forms.Label()
        Me.LabTotTest = New System.Windows.Forms.Label()
        Me.LabTotTestCaption = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.LabRecBank = New System.Windows.Forms.Label()
        Me.LabRecCash = New System.Windows.Forms.Label()
        Me.LabTotBank = New System.Windows.Forms.Label()
        Me.LabBillBank = New System.Windows.Forms.Label()
        Me.LabTotCash = New System.Windows.Forms.Label()
        Me.LabBillCash = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LabTotRColl = New System.Windows.Forms.Label()
        Me.LabTotColl = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LabTotBColl = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Dtp1 = New System.Windows.Forms.MonthCalendar()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LabSmplDate = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LabRefDtTime = New System.Windows.Forms.Label()
        Me.LabStaff = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtPAid = New System.Windows.Forms.Label()
        Me.LabBal = New System.Windows.Forms.Label()
        Me.LabBillTotal = New System.Windows.Forms.Label()
        Me.TxtAddr = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.DgvBill = New System.Windows.Forms.DataGridView()
        Me.slno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.scod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.ChkPrintAll = New System.Windows.Forms.CheckBox()
        Me.ChkHeadder = New System.Windows.Forms.CheckBox()
        Me.ChkEco = New System.Windows.Forms.CheckBox()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.GVRef = New System.Windows.Forms.DataGridView()
        Me.RefDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RefNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.DgvBill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GVRef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel1.Controls.Add(Me.Button16)
        Me.Panel1.Controls.Add(Me.Button11)
        Me.Panel1.Controls.Add(Me.Button12)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button13)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 66)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(95, 556)
        Me.Panel1.TabIndex = 167
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button16.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.Button16.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button16.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightBlue
        Me.Button16.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Me.Button16.Location = New System.Drawing.Point(8, 78)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(78, 53)
        Me.Button16.TabIndex = 111
        Me.Button16.Text = "Home"
        Me.Button16.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button16.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button11.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.Button11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightBlue
        Me.Button11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.Color.Navy
        Me.Button11.Image = My.Resources.Resources.dollars
        Me.Button11.Location = New System.Drawing.Point(9, 355)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(78, 53)
        Me.Button11.TabIndex = 110
        Me.Button11.Text = "View Collections"
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button11.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button12.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.Button12.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightBlue
        Me.Button12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Button12.Image = My.Resources.Resources.report_user
        Me.Button12.Location = New System.Drawing.Point(8, 186)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(78, 53)
        Me.Button12.TabIndex = 108
        Me.Button12.Text = "Result (F9)"
        Me.Button12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button12.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightBlue
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button3.Image = My.Resources.Resources.settings
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.Location = New System.Drawing.Point(9, 608)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(86, 49)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "Backup"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button3.UseVisualStyleBackColor = False
        Me.Button3.Visible = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightBlue
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Navy
        Me.Button7.Image = My.Resources.Resources.download
        Me.Button7.Location = New System.Drawing.Point(9, 301)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(78, 53)
        Me.Button7.TabIndex = 109
        Me.Button7.Text = "View Bills"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightBlue
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button5.Image = My.Resources.Resources.gnome_logout
        Me.Button5.Location = New System.Drawing.Point(8, 470)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(78, 53)
        Me.Button5.TabIndex = 7
        Me.Button5.Text = "Exit"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button13.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.Button13.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightBlue
        Me.Button13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Button13.Image = My.Resources.Resources.money
        Me.Button13.Location = New System.Drawing.Point(8, 240)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(78, 53)
        Me.Button13.TabIndex = 2
        Me.Button13.Text = "Receipt"
        Me.Button13.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button13.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.Button9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightBlue
        Me.Button9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button9.Image = My.Resources.Resources.key
        Me.Button9.Location = New System.Drawing.Point(9, 593)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(86, 49)
        Me.Button9.TabIndex = 4
        Me.Button9.Text = "Switch User"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button9.UseVisualStyleBackColor = False
        Me.Button9.Visible = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightBlue
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button6.Image = My.Resources.Resources.book
        Me.Button6.Location = New System.Drawing.Point(10, 581)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(78, 53)
        Me.Button6.TabIndex = 6
        Me.Button6.Text = "History"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button6.UseVisualStyleBackColor = False
        Me.Button6.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.Image = My.Resources.Resources.logo1
        Me.PictureBox2.Location = New System.Drawing.Point(14, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(67, 57)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 19
        Me.PictureBox2.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Location = New System.Drawing.Point(13, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 59)
        Me.Label2.TabIndex = 20
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.Button4.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightBlue
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(8, 416)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(78, 53)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Test"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.Button1.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SteelBlue
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Red
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(3, 666)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(81, 51)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Result"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.Button2.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightBlue
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Button2.Image = My.Resources.Resources.user_male_add
        Me.Button2.Location = New System.Drawing.Point(8, 132)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(78, 53)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "Billing (F8)"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(756, 216)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 49)
        Me.Label1.TabIndex = 18
        Me.Label1.Visible = False
        '
        'Button10
        '
        Me.Button10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button10.BackColor = System.Drawing.Color.AliceBlue
        Me.Button10.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lavender
        Me.Button10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.ForeColor = System.Drawing.Color.SteelBlue
        Me.Button10.Location = New System.Drawing.Point(676, 2)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(79, 26)
        Me.Button10.TabIndex = 171
        Me.Button10.Text = "Log Off"
        Me.Button10.UseVisualStyleBackColor = False
        Me.Button10.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox1.BackColor = System.Drawing.Color.AliceBlue
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CheckBox1.FlatAppearance.CheckedBackColor = System.Drawing.Color.Azure
        Me.CheckBox1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.CheckBox1.Location = New System.Drawing.Point(429, 2)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(155, 26)
        Me.CheckBox1.TabIndex = 170
        Me.CheckBox1.Text = "Dashboard"
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.AliceBlue
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.Location = New System.Drawing.Point(1112, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(122, 27)
        Me.Label10.TabIndex = 173
        Me.Label10.Text = " 5550 12 34 56"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 60000
        '
        'Button14
        '
        Me.Button14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button14.BackColor = System.Drawing.Color.AliceBlue
        Me.Button14.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button14.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lavender
        Me.Button14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.SteelBlue
        Me.Button14.Location = New System.Drawing.Point(590, 3)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(79, 26)
        Me.Button14.TabIndex = 172
        Me.Button14.Text = "About"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gold
        Me.Label4.Location = New System.Drawing.Point(1158, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 36)
        Me.Label4.TabIndex = 124
        Me.Label4.Text = "00:00:00"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TestWiseSummaryToolStripMenuItem
        '
        Me.TestWiseSummaryToolStripMenuItem.Name = "TestWiseSummaryToolStripMenuItem"
        Me.TestWiseSummaryToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.TestWiseSummaryToolStripMenuItem.Text = "Test wise Summary"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.LabCName)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 30)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1246, 36)
        Me.Panel3.TabIndex = 168
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Gold
        Me.Label8.Location = New System.Drawing.Point(62, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(106, 23)
        Me.Label8.TabIndex = 102
        Me.Label8.Text = "XYZ"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gold
        Me.Label3.Location = New System.Drawing.Point(3, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 23)
        Me.Label3.TabIndex = 104
        Me.Label3.Text = "User : "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabCName
        '
        Me.LabCName.BackColor = System.Drawing.Color.SteelBlue
        Me.LabCName.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabCName.ForeColor = System.Drawing.Color.Gold
        Me.LabCName.Location = New System.Drawing.Point(229, 1)
        Me.LabCName.Name = "LabCName"
        Me.LabCName.Size = New System.Drawing.Size(940, 36)
        Me.LabCName.TabIndex = 22
        Me.LabCName.Text = "Label4"
        Me.LabCName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(222, 22)
        Me.ToolStripMenuItem9.Text = "Monthly Summary"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(219, 6)
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(219, 6)
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(222, 22)
        Me.ToolStripMenuItem14.Text = "Sample Send to Other Labs"
        '
        'DueBillsToolStripMenuItem
        '
        Me.DueBillsToolStripMenuItem.Name = "DueBillsToolStripMenuItem"
        Me.DueBillsToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.DueBillsToolStripMenuItem.Text = "Due Bills Details"
        '
        'DueResultToolStripMenuItem
        '
        Me.DueResultToolStripMenuItem.Name = "DueResultToolStripMenuItem"
        Me.DueResultToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.DueResultToolStripMenuItem.Text = "Due Result"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(222, 22)
        Me.ToolStripMenuItem16.Text = "Collections Details"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(161, 6)
        '
        'MenuAccounts
        '
        Me.MenuAccounts.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntryToolStripMenuItem, Me.ViewDeleteToolStripMenuItem, Me.ToolStripMenuItem5, Me.SummaryToolStripMenuItem, Me.GroupSummaryToolStripMenuItem, Me.ToolStripMenuItem11, Me.CreateItemsToolStripMenuItem})
        Me.MenuAccounts.ForeColor = System.Drawing.Color.SteelBlue
        Me.MenuAccounts.Name = "MenuAccounts"
        Me.MenuAccounts.Size = New System.Drawing.Size(70, 26)
        Me.MenuAccounts.Text = "Accounts"
        Me.MenuAccounts.Visible = False
        '
        'EntryToolStripMenuItem
        '
        Me.EntryToolStripMenuItem.Name = "EntryToolStripMenuItem"
        Me.EntryToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.EntryToolStripMenuItem.Text = "Entry"
        '
        'ViewDeleteToolStripMenuItem
        '
        Me.ViewDeleteToolStripMenuItem.Name = "ViewDeleteToolStripMenuItem"
        Me.ViewDeleteToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.ViewDeleteToolStripMenuItem.Text = "View Delete"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(161, 6)
        '
        'SummaryToolStripMenuItem
        '
        Me.SummaryToolStripMenuItem.Name = "SummaryToolStripMenuItem"
        Me.SummaryToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.SummaryToolStripMenuItem.Text = "Summary"
        '
        'GroupSummaryToolStripMenuItem
        '
        Me.GroupSummaryToolStripMenuItem.Name = "GroupSummaryToolStripMenuItem"
        Me.GroupSummaryToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.GroupSummaryToolStripMenuItem.Text = "Group Summary"
        '
        'CreateItemsToolStripMenuItem
        '
        Me.CreateItemsToolStripMenuItem.Name = "CreateItemsToolStripMenuItem"
        Me.CreateItemsToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.CreateItemsToolStripMenuItem.Text = "Create Items"
        '
        'ViewBillSummaryToolStripMenuItem
        '
        Me.ViewBillSummaryToolStripMenuItem.Name = "ViewBillSummaryToolStripMenuItem"
        Me.ViewBillSummaryToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ViewBillSummaryToolStripMenuItem.Text = "Bill Summary"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(195, 22)
        Me.ToolStripMenuItem15.Text = "SMS Options"
        Me.ToolStripMenuItem15.Visible = False
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(219, 6)
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(195, 22)
        Me.ToolStripMenuItem10.Text = "Result Settings"
        Me.ToolStripMenuItem10.Visible = False
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(195, 22)
        Me.ToolStripMenuItem4.Text = "Collection Labs"
        '
        'DoctorsToolStripMenuItem
        '
        Me.DoctorsToolStripMenuItem.Name = "DoctorsToolStripMenuItem"
        Me.DoctorsToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.DoctorsToolStripMenuItem.Text = "Doctors List"
        '
        'LabTestToolStripMenuItem
        '
        Me.LabTestToolStripMenuItem.Name = "LabTestToolStripMenuItem"
        Me.LabTestToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.LabTestToolStripMenuItem.Text = "Test && Normal Values"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(195, 22)
        Me.ToolStripMenuItem2.Text = "User Settings"
        Me.ToolStripMenuItem2.Visible = False
        '
        'InvenortyToolStripMenuItem
        '
        Me.InvenortyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LabTestToolStripMenuItem, Me.DoctorsToolStripMenuItem, Me.ToolStripMenuItem10, Me.ToolStripMenuItem15, Me.ToolStripMenuItem4, Me.ToolStripMenuItem2, Me.ToolStripMenuItem22, Me.ToolStripMenuItem3, Me.ToolStripMenuItem19, Me.ExitToolStripMenuItem1})
        Me.InvenortyToolStripMenuItem.ForeColor = System.Drawing.Color.SteelBlue
        Me.InvenortyToolStripMenuItem.Name = "InvenortyToolStripMenuItem"
        Me.InvenortyToolStripMenuItem.Size = New System.Drawing.Size(67, 26)
        Me.InvenortyToolStripMenuItem.Text = "Register"
        Me.InvenortyToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(195, 22)
        Me.ToolStripMenuItem22.Text = "Home Screen"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(195, 22)
        Me.ToolStripMenuItem3.Text = "Back Up"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(192, 6)
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(195, 22)
        Me.ExitToolStripMenuItem1.Text = "Exit"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(222, 22)
        Me.ToolStripMenuItem20.Text = "Result Entry"
        '
        'NewRefToolStripMenuItem
        '
        Me.NewRefToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewRefToolStripMenuItem.Name = "NewRefToolStripMenuItem"
        Me.NewRefToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.NewRefToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.NewRefToolStripMenuItem.Text = "New Reference"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(222, 22)
        Me.ToolStripMenuItem12.Text = "Receipt Entry"
        '
        'BillingToolStripMenuItem
        '
        Me.BillingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewRefToolStripMenuItem, Me.ToolStripMenuItem20, Me.ToolStripMenuItem12, Me.ToolStripMenuItem7, Me.ViewBillSummaryToolStripMenuItem, Me.ToolStripMenuItem14, Me.ToolStripMenuItem16, Me.DueBillsToolStripMenuItem, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.TestWiseSummaryToolStripMenuItem, Me.ToolStripMenuItem21, Me.DueResultToolStripMenuItem})
        Me.BillingToolStripMenuItem.ForeColor = System.Drawing.Color.SteelBlue
        Me.BillingToolStripMenuItem.Name = "BillingToolStripMenuItem"
        Me.BillingToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.BillingToolStripMenuItem.Size = New System.Drawing.Size(58, 26)
        Me.BillingToolStripMenuItem.Text = "Billing"
        Me.BillingToolStripMenuItem.Visible = False
        '
        'MenuAnalys
        '
        Me.MenuAnalys.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DoctorReferenceToolStripMenuItem, Me.ToolStripMenuItem6, Me.DoctorReferenceDeptToolStripMenuItem, Me.ToolStripMenuItem1, Me.DepartmentWiseTestDetailsToolStripMenuItem, Me.DepartmentWiseTestSummaryToolStripMenuItem, Me.DepartmentWiseNetCollectionToolStripMenuItem, Me.DoctorReferenceLabCardioXRayToolStripMenuItem, Me.PatientHistoryToolStripMenuItem})
        Me.MenuAnalys.ForeColor = System.Drawing.Color.SteelBlue
        Me.MenuAnalys.Name = "MenuAnalys"
        Me.MenuAnalys.Size = New System.Drawing.Size(86, 26)
        Me.MenuAnalys.Text = "Bill Analyse"
        Me.MenuAnalys.Visible = False
        '
        'DoctorReferenceToolStripMenuItem
        '
        Me.DoctorReferenceToolStripMenuItem.Name = "DoctorReferenceToolStripMenuItem"
        Me.DoctorReferenceToolStripMenuItem.Size = New System.Drawing.Size(310, 22)
        Me.DoctorReferenceToolStripMenuItem.Text = "Doctor wise Statement"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(310, 22)
        Me.ToolStripMenuItem6.Text = "Doctor wise Statement (Lab, Cardio, X-Ray)"
        '
        'DoctorReferenceDeptToolStripMenuItem
        '
        Me.DoctorReferenceDeptToolStripMenuItem.Name = "DoctorReferenceDeptToolStripMenuItem"
        Me.DoctorReferenceDeptToolStripMenuItem.Size = New System.Drawing.Size(310, 22)
        Me.DoctorReferenceDeptToolStripMenuItem.Text = "Doctor wise Test Summary"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(307, 6)
        '
        'DepartmentWiseTestDetailsToolStripMenuItem
        '
        Me.DepartmentWiseTestDetailsToolStripMenuItem.Name = "DepartmentWiseTestDetailsToolStripMenuItem"
        Me.DepartmentWiseTestDetailsToolStripMenuItem.Size = New System.Drawing.Size(310, 22)
        Me.DepartmentWiseTestDetailsToolStripMenuItem.Text = "Department wise Test Details"
        '
        'DepartmentWiseTestSummaryToolStripMenuItem
        '
        Me.DepartmentWiseTestSummaryToolStripMenuItem.Name = "DepartmentWiseTestSummaryToolStripMenuItem"
        Me.DepartmentWiseTestSummaryToolStripMenuItem.Size = New System.Drawing.Size(310, 22)
        Me.DepartmentWiseTestSummaryToolStripMenuItem.Text = "Department wise Test Summary"
        '
        'DepartmentWiseNetCollectionToolStripMenuItem
        '
        Me.DepartmentWiseNetCollectionToolStripMenuItem.Name = "DepartmentWiseNetCollectionToolStripMenuItem"
        Me.DepartmentWiseNetCollectionToolStripMenuItem.Size = New System.Drawing.Size(310, 22)
        Me.DepartmentWiseNetCollectionToolStripMenuItem.Text = "Department wise Net Collection"
        '
        'DoctorReferenceLabCardioXRayToolStripMenuItem
        '
        Me.DoctorReferenceLabCardioXRayToolStripMenuItem.Enabled = False
        Me.DoctorReferenceLabCardioXRayToolStripMenuItem.Name = "DoctorReferenceLabCardioXRayToolStripMenuItem"
        Me.DoctorReferenceLabCardioXRayToolStripMenuItem.Size = New System.Drawing.Size(310, 22)
        Me.DoctorReferenceLabCardioXRayToolStripMenuItem.Text = "Doctor Reference(Lab, Cardio, X-Ray)"
        '
        'PatientHistoryToolStripMenuItem
        '
        Me.PatientHistoryToolStripMenuItem.Name = "PatientHistoryToolStripMenuItem"
        Me.PatientHistoryToolStripMenuItem.Size = New System.Drawing.Size(310, 22)
        Me.PatientHistoryToolStripMenuItem.Text = "Patient History"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "a11.gif")
        Me.ImageList1.Images.SetKeyName(1, "a16.ico")
        Me.ImageList1.Images.SetKeyName(2, "book3c.gif")
        Me.ImageList1.Images.SetKeyName(3, "chart25.gif")
        Me.ImageList1.Images.SetKeyName(4, "cog&bit.ico")
        Me.ImageList1.Images.SetKeyName(5, "doc12.ico")
        Me.ImageList1.Images.SetKeyName(6, "door2.gif")
        Me.ImageList1.Images.SetKeyName(7, "EColl.bmp")
        Me.ImageList1.Images.SetKeyName(8, "man01.gif")
        Me.ImageList1.Images.SetKeyName(9, "money2.ico")
        Me.ImageList1.Images.SetKeyName(10, "note02.gif")
        Me.ImageList1.Images.SetKeyName(11, "note003.gif")
        Me.ImageList1.Images.SetKeyName(12, "Note 2.ico")
        Me.ImageList1.Images.SetKeyName(13, "QUESTION.ICO")
        Me.ImageList1.Images.SetKeyName(14, "type001.gif")
        Me.ImageList1.Images.SetKeyName(15, "write1a.gif")
        '
        'UserResultEntryToolStripMenuItem
        '
        Me.UserResultEntryToolStripMenuItem.Name = "UserResultEntryToolStripMenuItem"
        Me.UserResultEntryToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.UserResultEntryToolStripMenuItem.Text = "User Result Entries"
        '
        'UserToolStripMenuItem
        '
        Me.UserToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserSettingsToolStripMenuItem1, Me.ToolStripMenuItem17, Me.ToolStripMenuItem18, Me.ToolStripSeparator8, Me.UserBillingEntriesToolStripMenuItem, Me.UserResultEntryToolStripMenuItem, Me.UserLogDetailsToolStripMenuItem})
        Me.UserToolStripMenuItem.ForeColor = System.Drawing.Color.SteelBlue
        Me.UserToolStripMenuItem.Name = "UserToolStripMenuItem"
        Me.UserToolStripMenuItem.Size = New System.Drawing.Size(94, 26)
        Me.UserToolStripMenuItem.Text = " User Analyse"
        Me.UserToolStripMenuItem.Visible = False
        '
        'UserSettingsToolStripMenuItem1
        '
        Me.UserSettingsToolStripMenuItem1.Name = "UserSettingsToolStripMenuItem1"
        Me.UserSettingsToolStripMenuItem1.Size = New System.Drawing.Size(217, 22)
        Me.UserSettingsToolStripMenuItem1.Text = "User Settings"
        Me.UserSettingsToolStripMenuItem1.Visible = False
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(217, 22)
        Me.ToolStripMenuItem17.Text = "View Bill Summary"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(217, 22)
        Me.ToolStripMenuItem18.Text = "User Analyse (Bill,Result)"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(214, 6)
        '
        'UserBillingEntriesToolStripMenuItem
        '
        Me.UserBillingEntriesToolStripMenuItem.Name = "UserBillingEntriesToolStripMenuItem"
        Me.UserBillingEntriesToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.UserBillingEntriesToolStripMenuItem.Text = "User Billing Entries"
        '
        'UserLogDetailsToolStripMenuItem
        '
        Me.UserLogDetailsToolStripMenuItem.Name = "UserLogDetailsToolStripMenuItem"
        Me.UserLogDetailsToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.UserLogDetailsToolStripMenuItem.Text = "User Log Details"
        '
        'MenuStrip
        '
        Me.MenuStrip.AutoSize = False
        Me.MenuStrip.BackColor = System.Drawing.Color.AliceBlue
        Me.MenuStrip.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuToolStripMenuItem, Me.InvenortyToolStripMenuItem, Me.BillingToolStripMenuItem, Me.MenuAccounts, Me.MenuAnalys, Me.UserToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1246, 30)
        Me.MenuStrip.Stretch = False
        Me.MenuStrip.TabIndex = 166
        Me.MenuStrip.Text = "MenuStrip"
        '
        'MenuToolStripMenuItem
        '
        Me.MenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BillingToolStripMenuItem1, Me.ReceiptToolStripMenuItem, Me.ToolStripMenuItem25, Me.ResultEntryToolStripMenuItem, Me.AccountEntryToolStripMenuItem, Me.ToolStripMenuItem13, Me.ViewDueBillsToolStripMenuItem, Me.PatientHistoryToolStripMenuItem1, Me.DueResultToolStripMenuItem1, Me.ToolStripMenuItem23, Me.TestDetailsToolStripMenuItem, Me.ToolStripMenuItem24, Me.AboutToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.MenuToolStripMenuItem.Name = "MenuToolStripMenuItem"
        Me.MenuToolStripMenuItem.Size = New System.Drawing.Size(50, 26)
        Me.MenuToolStripMenuItem.Text = "Menu"
        '
        'BillingToolStripMenuItem1
        '
        Me.BillingToolStripMenuItem1.Name = "BillingToolStripMenuItem1"
        Me.BillingToolStripMenuItem1.Size = New System.Drawing.Size(157, 22)
        Me.BillingToolStripMenuItem1.Text = "Billing"
        '
        'ReceiptToolStripMenuItem
        '
        Me.ReceiptToolStripMenuItem.Name = "ReceiptToolStripMenuItem"
        Me.ReceiptToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.ReceiptToolStripMenuItem.Text = "Receipt"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(154, 6)
        '
        'ResultEntryToolStripMenuItem
        '
        Me.ResultEntryToolStripMenuItem.Name = "ResultEntryToolStripMenuItem"
        Me.ResultEntryToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.ResultEntryToolStripMenuItem.Text = "Result Entry"
        '
        'AccountEntryToolStripMenuItem
        '
        Me.AccountEntryToolStripMenuItem.Name = "AccountEntryToolStripMenuItem"
        Me.AccountEntryToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.AccountEntryToolStripMenuItem.Text = "Account Entry"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(154, 6)
        '
        'ViewDueBillsToolStripMenuItem
        '
        Me.ViewDueBillsToolStripMenuItem.Name = "ViewDueBillsToolStripMenuItem"
        Me.ViewDueBillsToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.ViewDueBillsToolStripMenuItem.Text = "View Due Bills"
        '
        'PatientHistoryToolStripMenuItem1
        '
        Me.PatientHistoryToolStripMenuItem1.Name = "PatientHistoryToolStripMenuItem1"
        Me.PatientHistoryToolStripMenuItem1.Size = New System.Drawing.Size(157, 22)
        Me.PatientHistoryToolStripMenuItem1.Text = "Patient History"
        '
        'DueResultToolStripMenuItem1
        '
        Me.DueResultToolStripMenuItem1.Name = "DueResultToolStripMenuItem1"
        Me.DueResultToolStripMenuItem1.Size = New System.Drawing.Size(157, 22)
        Me.DueResultToolStripMenuItem1.Text = "Due Result"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(154, 6)
        '
        'TestDetailsToolStripMenuItem
        '
        Me.TestDetailsToolStripMenuItem.Name = "TestDetailsToolStripMenuItem"
        Me.TestDetailsToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.TestDetailsToolStripMenuItem.Text = "Test Details"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(154, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel2.Controls.Add(Me.Button8)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.PictureBox4)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Dtp1)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Button17)
        Me.Panel2.Controls.Add(Me.Button15)
        Me.Panel2.Controls.Add(Me.Button19)
        Me.Panel2.Controls.Add(Me.Button18)
        Me.Panel2.Controls.Add(Me.ChkPrintAll)
        Me.Panel2.Controls.Add(Me.ChkHeadder)
        Me.Panel2.Controls.Add(Me.ChkEco)
        Me.Panel2.Controls.Add(Me.Button20)
        Me.Panel2.Controls.Add(Me.GVRef)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.PictureBox3)
        Me.Panel2.Location = New System.Drawing.Point(101, 88)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1081, 534)
        Me.Panel2.TabIndex = 175
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button8.BackColor = System.Drawing.Color.SteelBlue
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.Location = New System.Drawing.Point(328, 505)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(128, 25)
        Me.Button8.TabIndex = 132
        Me.Button8.Text = "Backup Now"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label26.Location = New System.Drawing.Point(6, 507)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(301, 18)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Last Backup on : "
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.LabDayDue)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.LabTotBill)
        Me.Panel5.Controls.Add(Me.Label46)
        Me.Panel5.Controls.Add(Me.LabGrossDue)
        Me.Panel5.Controls.Add(Me.LabGrossDueCaption)
        Me.Panel5.Controls.Add(Me.LabResPendingCaption)
        Me.Panel5.Controls.Add(Me.LabResPending)
        Me.Panel5.Controls.Add(Me.LabTotTest)
        Me.Panel5.Controls.Add(Me.LabTotTestCaption)
        Me.Panel5.Controls.Add(Me.Label39)
        Me.Panel5.Controls.Add(Me.Label38)
        Me.Panel5.Controls.Add(Me.LabRecBank)
        Me.Panel5.Controls.Add(Me.LabRecCash)
        Me.Panel5.Controls.Add(Me.LabTotBank)
        Me.Panel5.Controls.Add(Me.LabBillBank)
        Me.Panel5.Controls.Add(Me.LabTotCash)
        Me.Panel5.Controls.Add(Me.LabBillCash)
        Me.Panel5.Controls.Add(Me.Label37)
        Me.Panel5.Controls.Add(Me.Label36)
        Me.Panel5.Controls.Add(Me.Label35)
        Me.Panel5.Controls.Add(Me.Label29)
        Me.Panel5.Controls.Add(Me.Label27)
        Me.Panel5.Controls.Add(Me.Label24)
        Me.Panel5.Controls.Add(Me.LabTotRColl)
        Me.Panel5.Controls.Add(Me.LabTotColl)
        Me.Panel5.Controls.Add(Me.Label22)
        Me.Panel5.Controls.Add(Me.LabTotBColl)
        Me.Panel5.Controls.Add(Me.Label23)
        Me.Panel5.Controls.Add(Me.Label28)
        Me.Panel5.Controls.Add(Me.Label30)
        Me.Panel5.Location = New System.Drawing.Point(587, 377)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(484, 156)
        Me.Panel5.TabIndex = 173
        '
        'LabDayDue
        '
        Me.LabDayDue.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabDayDue.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabDayDue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabDayDue.Location = New System.Drawing.Point(274, 39)
        Me.LabDayDue.Name = "LabDayDue"
        Me.LabDayDue.Size = New System.Drawing.Size(96, 18)
        Me.LabDayDue.TabIndex = 193
        Me.LabDayDue.Text = "425.00"
        Me.LabDayDue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(301, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 16)
        Me.Label11.TabIndex = 192
        Me.Label11.Text = "Daily Due"
        '
        'LabTotBill
        '
        Me.LabTotBill.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabTotBill.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTotBill.ForeColor = System.Drawing.Color.Black
        Me.LabTotBill.Location = New System.Drawing.Point(10, 39)
        Me.LabTotBill.Name = "LabTotBill"
        Me.LabTotBill.Size = New System.Drawing.Size(72, 18)
        Me.LabTotBill.TabIndex = 191
        Me.LabTotBill.Text = "127"
        Me.LabTotBill.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label46.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(8, 22)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(33, 16)
        Me.Label46.TabIndex = 190
        Me.Label46.Text = "Bills"
        '
        'LabGrossDue
        '
        Me.LabGrossDue.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabGrossDue.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabGrossDue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabGrossDue.Location = New System.Drawing.Point(385, 38)
        Me.LabGrossDue.Name = "LabGrossDue"
        Me.LabGrossDue.Size = New System.Drawing.Size(96, 18)
        Me.LabGrossDue.TabIndex = 180
        Me.LabGrossDue.Text = "425.00"
        Me.LabGrossDue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabGrossDueCaption
        '
        Me.LabGrossDueCaption.AutoSize = True
        Me.LabGrossDueCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabGrossDueCaption.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.LabGrossDueCaption.ForeColor = System.Drawing.Color.Black
        Me.LabGrossDueCaption.Location = New System.Drawing.Point(404, 22)
        Me.LabGrossDueCaption.Name = "LabGrossDueCaption"
        Me.LabGrossDueCaption.Size = New System.Drawing.Size(76, 16)
        Me.LabGrossDueCaption.TabIndex = 188
        Me.LabGrossDueCaption.Text = "Gross Due"
        '
        'LabResPendingCaption
        '
        Me.LabResPendingCaption.AutoSize = True
        Me.LabResPendingCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabResPendingCaption.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.LabResPendingCaption.ForeColor = System.Drawing.Color.Black
        Me.LabResPendingCaption.Location = New System.Drawing.Point(179, 22)
        Me.LabResPendingCaption.Name = "LabResPendingCaption"
        Me.LabResPendingCaption.Size = New System.Drawing.Size(60, 16)
        Me.LabResPendingCaption.TabIndex = 187
        Me.LabResPendingCaption.Text = "Pending"
        '
        'LabResPending
        '
        Me.LabResPending.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabResPending.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabResPending.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabResPending.Location = New System.Drawing.Point(178, 39)
        Me.LabResPending.Name = "LabResPending"
        Me.LabResPending.Size = New System.Drawing.Size(65, 18)
        Me.LabResPending.TabIndex = 17
        Me.LabResPending.Text = "17"
        Me.LabResPending.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabTotTest
        '
        Me.LabTotTest.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabTotTest.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTotTest.ForeColor = System.Drawing.Color.Black
        Me.LabTotTest.Location = New System.Drawing.Point(94, 39)
        Me.LabTotTest.Name = "LabTotTest"
        Me.LabTotTest.Size = New System.Drawing.Size(72, 18)
        Me.LabTotTest.TabIndex = 185
        Me.LabTotTest.Text = "206"
        Me.LabTotTest.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabTotTestCaption
        '
        Me.LabTotTestCaption.AutoSize = True
        Me.LabTotTestCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabTotTestCaption.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.LabTotTestCaption.ForeColor = System.Drawing.Color.Black
        Me.LabTotTestCaption.Location = New System.Drawing.Point(91, 22)
        Me.LabTotTestCaption.Name = "LabTotTestCaption"
        Me.LabTotTestCaption.Size = New System.Drawing.Size(41, 16)
        Me.LabTotTestCaption.TabIndex = 184
        Me.LabTotTestCaption.Text = "Tests"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label39.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Location = New System.Drawing.Point(3, 20)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(481, 37)
        Me.Label39.TabIndex = 183
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.White
        Me.Label38.Font = New System.Drawing.Font("Times New Roman", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(3, -1)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(481, 20)
        Me.Label38.TabIndex = 182
        Me.Label38.Text = "Daily Summary"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabRecBank
        '
        Me.LabRecBank.BackColor = System.Drawing.Color.Gainsboro
        Me.LabRecBank.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabRecBank.ForeColor = System.Drawing.Color.Black
        Me.LabRecBank.Location = New System.Drawing.Point(249, 105)
        Me.LabRecBank.Name = "LabRecBank"
        Me.LabRecBank.Size = New System.Drawing.Size(115, 19)
        Me.LabRecBank.TabIndex = 172
        Me.LabRecBank.Text = "0.00"
        Me.LabRecBank.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabRecCash
        '
        Me.LabRecCash.BackColor = System.Drawing.Color.Gainsboro
        Me.LabRecCash.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabRecCash.ForeColor = System.Drawing.Color.Black
        Me.LabRecCash.Location = New System.Drawing.Point(131, 105)
        Me.LabRecCash.Name = "LabRecCash"
        Me.LabRecCash.Size = New System.Drawing.Size(115, 19)
        Me.LabRecCash.TabIndex = 180
        Me.LabRecCash.Text = "0.00"
        Me.LabRecCash.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabTotBank
        '
        Me.LabTotBank.BackColor = System.Drawing.Color.White
        Me.LabTotBank.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTotBank.ForeColor = System.Drawing.Color.Black
        Me.LabTotBank.Location = New System.Drawing.Point(250, 130)
        Me.LabTotBank.Name = "LabTotBank"
        Me.LabTotBank.Size = New System.Drawing.Size(115, 18)
        Me.LabTotBank.TabIndex = 173
        Me.LabTotBank.Text = "00.00"
        Me.LabTotBank.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabBillBank
        '
        Me.LabBillBank.BackColor = System.Drawing.Color.White
        Me.LabBillBank.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabBillBank.ForeColor = System.Drawing.Color.Black
        Me.LabBillBank.Location = New System.Drawing.Point(249, 80)
        Me.LabBillBank.Name = "LabBillBank"
        Me.LabBillBank.Size = New System.Drawing.Size(115, 21)
        Me.LabBillBank.TabIndex = 171
        Me.LabBillBank.Text = "0.00"
        Me.LabBillBank.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabTotCash
        '
        Me.LabTotCash.BackColor = System.Drawing.Color.White
        Me.LabTotCash.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTotCash.ForeColor = System.Drawing.Color.Black
        Me.LabTotCash.Location = New System.Drawing.Point(131, 130)
        Me.LabTotCash.Name = "LabTotCash"
        Me.LabTotCash.Size = New System.Drawing.Size(115, 18)
        Me.LabTotCash.TabIndex = 181
        Me.LabTotCash.Text = "00.00"
        Me.LabTotCash.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabBillCash
        '
        Me.LabBillCash.BackColor = System.Drawing.Color.White
        Me.LabBillCash.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabBillCash.ForeColor = System.Drawing.Color.Black
        Me.LabBillCash.Location = New System.Drawing.Point(131, 80)
        Me.LabBillCash.Name = "LabBillCash"
        Me.LabBillCash.Size = New System.Drawing.Size(115, 21)
        Me.LabBillCash.TabIndex = 179
        Me.LabBillCash.Text = "0.00"
        Me.LabBillCash.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.DarkTurquoise
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(366, 59)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(115, 19)
        Me.Label37.TabIndex = 178
        Me.Label37.Text = "Total"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.DarkTurquoise
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(249, 59)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(115, 19)
        Me.Label36.TabIndex = 177
        Me.Label36.Text = "Bank"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.DarkTurquoise
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(132, 59)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(115, 19)
        Me.Label35.TabIndex = 176
        Me.Label35.Text = "Cash"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.DarkTurquoise
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(2, 59)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(128, 19)
        Me.Label29.TabIndex = 172
        Me.Label29.Text = "Net Collection"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.White
        Me.Label27.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(8, 131)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(38, 17)
        Me.Label27.TabIndex = 171
        Me.Label27.Text = "Total"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Gainsboro
        Me.Label24.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(9, 105)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(58, 17)
        Me.Label24.TabIndex = 169
        Me.Label24.Text = "Receipt"
        '
        'LabTotRColl
        '
        Me.LabTotRColl.BackColor = System.Drawing.Color.Gainsboro
        Me.LabTotRColl.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTotRColl.ForeColor = System.Drawing.Color.Black
        Me.LabTotRColl.Location = New System.Drawing.Point(358, 106)
        Me.LabTotRColl.Name = "LabTotRColl"
        Me.LabTotRColl.Size = New System.Drawing.Size(115, 19)
        Me.LabTotRColl.TabIndex = 168
        Me.LabTotRColl.Text = "0.00"
        Me.LabTotRColl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabTotColl
        '
        Me.LabTotColl.BackColor = System.Drawing.Color.White
        Me.LabTotColl.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTotColl.ForeColor = System.Drawing.Color.Black
        Me.LabTotColl.Location = New System.Drawing.Point(361, 131)
        Me.LabTotColl.Name = "LabTotColl"
        Me.LabTotColl.Size = New System.Drawing.Size(115, 18)
        Me.LabTotColl.TabIndex = 170
        Me.LabTotColl.Text = "00.00"
        Me.LabTotColl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.White
        Me.Label22.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(9, 82)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 17)
        Me.Label22.TabIndex = 158
        Me.Label22.Text = "Billing"
        '
        'LabTotBColl
        '
        Me.LabTotBColl.BackColor = System.Drawing.Color.White
        Me.LabTotBColl.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTotBColl.ForeColor = System.Drawing.Color.Black
        Me.LabTotBColl.Location = New System.Drawing.Point(358, 80)
        Me.LabTotBColl.Name = "LabTotBColl"
        Me.LabTotBColl.Size = New System.Drawing.Size(115, 21)
        Me.LabTotBColl.TabIndex = 157
        Me.LabTotBColl.Text = "0.00"
        Me.LabTotBColl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.White
        Me.Label23.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(1, 80)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(482, 21)
        Me.Label23.TabIndex = 173
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Gainsboro
        Me.Label28.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(1, 103)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(482, 23)
        Me.Label28.TabIndex = 174
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.White
        Me.Label30.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(1, 128)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(482, 23)
        Me.Label30.TabIndex = 175
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.AliceBlue
        Me.Label21.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label21.Location = New System.Drawing.Point(933, 17)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(112, 24)
        Me.Label21.TabIndex = 167
        Me.Label21.Text = "Dashboard"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.addressbook_edit
        Me.PictureBox4.Location = New System.Drawing.Point(897, 13)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 166
        Me.PictureBox4.TabStop = False
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(-2, 495)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(536, 2)
        Me.Label7.TabIndex = 165
        '
        'Dtp1
        '
        Me.Dtp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtp1.Location = New System.Drawing.Point(10, 43)
        Me.Dtp1.Name = "Dtp1"
        Me.Dtp1.TabIndex = 134
        Me.Dtp1.TitleBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Dtp1.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Dtp1.Visible = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(-26, 51)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(876, 3)
        Me.Label25.TabIndex = 162
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(10, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(139, 28)
        Me.Label9.TabIndex = 139
        Me.Label9.Text = "00-00-0000"
        Me.Label9.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.LabSmplDate)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.LabRefDtTime)
        Me.Panel4.Controls.Add(Me.LabStaff)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.TxtPAid)
        Me.Panel4.Controls.Add(Me.LabBal)
        Me.Panel4.Controls.Add(Me.LabBillTotal)
        Me.Panel4.Controls.Add(Me.TxtAddr)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.DgvBill)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.Label31)
        Me.Panel4.Controls.Add(Me.Label32)
        Me.Panel4.Controls.Add(Me.Label33)
        Me.Panel4.Controls.Add(Me.Label34)
        Me.Panel4.Location = New System.Drawing.Point(587, 61)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(484, 312)
        Me.Panel4.TabIndex = 132
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.DarkTurquoise
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(2, 1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(481, 21)
        Me.Label12.TabIndex = 155
        Me.Label12.Text = "Bill Details"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Gainsboro
        Me.Label20.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(8, 48)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(78, 17)
        Me.Label20.TabIndex = 154
        Me.Label20.Text = "Smpl Time"
        '
        'LabSmplDate
        '
        Me.LabSmplDate.BackColor = System.Drawing.Color.Gainsboro
        Me.LabSmplDate.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabSmplDate.ForeColor = System.Drawing.Color.Black
        Me.LabSmplDate.Location = New System.Drawing.Point(91, 47)
        Me.LabSmplDate.Name = "LabSmplDate"
        Me.LabSmplDate.Size = New System.Drawing.Size(196, 22)
        Me.LabSmplDate.TabIndex = 153
        Me.LabSmplDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(8, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(75, 17)
        Me.Label13.TabIndex = 152
        Me.Label13.Text = "Date Time"
        '
        'LabRefDtTime
        '
        Me.LabRefDtTime.BackColor = System.Drawing.Color.White
        Me.LabRefDtTime.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabRefDtTime.ForeColor = System.Drawing.Color.Black
        Me.LabRefDtTime.Location = New System.Drawing.Point(91, 23)
        Me.LabRefDtTime.Name = "LabRefDtTime"
        Me.LabRefDtTime.Size = New System.Drawing.Size(196, 19)
        Me.LabRefDtTime.TabIndex = 151
        Me.LabRefDtTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabStaff
        '
        Me.LabStaff.BackColor = System.Drawing.Color.White
        Me.LabStaff.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabStaff.ForeColor = System.Drawing.Color.Black
        Me.LabStaff.Location = New System.Drawing.Point(91, 72)
        Me.LabStaff.Name = "LabStaff"
        Me.LabStaff.Size = New System.Drawing.Size(196, 21)
        Me.LabStaff.TabIndex = 148
        Me.LabStaff.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(8, 74)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 17)
        Me.Label14.TabIndex = 147
        Me.Label14.Text = "Billing User"
        '
        'TxtPAid
        '
        Me.TxtPAid.BackColor = System.Drawing.Color.Gainsboro
        Me.TxtPAid.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPAid.ForeColor = System.Drawing.Color.Black
        Me.TxtPAid.Location = New System.Drawing.Point(380, 48)
        Me.TxtPAid.Name = "TxtPAid"
        Me.TxtPAid.Size = New System.Drawing.Size(96, 21)
        Me.TxtPAid.TabIndex = 150
        Me.TxtPAid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabBal
        '
        Me.LabBal.BackColor = System.Drawing.Color.White
        Me.LabBal.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabBal.ForeColor = System.Drawing.Color.Black
        Me.LabBal.Location = New System.Drawing.Point(380, 72)
        Me.LabBal.Name = "LabBal"
        Me.LabBal.Size = New System.Drawing.Size(96, 23)
        Me.LabBal.TabIndex = 145
        Me.LabBal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabBillTotal
        '
        Me.LabBillTotal.BackColor = System.Drawing.Color.White
        Me.LabBillTotal.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabBillTotal.ForeColor = System.Drawing.Color.Black
        Me.LabBillTotal.Location = New System.Drawing.Point(380, 21)
        Me.LabBillTotal.Name = "LabBillTotal"
        Me.LabBillTotal.Size = New System.Drawing.Size(96, 23)
        Me.LabBillTotal.TabIndex = 143
        Me.LabBillTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAddr
        '
        Me.TxtAddr.BackColor = System.Drawing.Color.Gainsboro
        Me.TxtAddr.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAddr.ForeColor = System.Drawing.Color.Black
        Me.TxtAddr.Location = New System.Drawing.Point(91, 99)
        Me.TxtAddr.Name = "TxtAddr"
        Me.TxtAddr.Size = New System.Drawing.Size(196, 20)
        Me.TxtAddr.TabIndex = 149
        Me.TxtAddr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Gainsboro
        Me.Label18.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(8, 99)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(91, 20)
        Me.Label18.TabIndex = 141
        Me.Label18.Text = "Phone"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.White
        Me.Label17.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(316, 25)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 17)
        Me.Label17.TabIndex = 142
        Me.Label17.Text = "Tot. Amt."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(316, 75)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(61, 17)
        Me.Label16.TabIndex = 144
        Me.Label16.Text = "Balance"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Gainsboro
        Me.Label15.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(316, 49)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(37, 17)
        Me.Label15.TabIndex = 146
        Me.Label15.Text = "Paid"
        '
        'DgvBill
        '
        Me.DgvBill.AllowUserToAddRows = False
        Me.DgvBill.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Lavender
        Me.DgvBill.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvBill.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.DgvBill.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DgvBill.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvBill.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DgvBill.ColumnHeadersHeight = 25
        Me.DgvBill.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.slno, Me.iname, Me.scod})
        Me.DgvBill.EnableHeadersVisualStyles = False
        Me.DgvBill.Location = New System.Drawing.Point(-1, 120)
        Me.DgvBill.Name = "DgvBill"
        Me.DgvBill.ReadOnly = True
        Me.DgvBill.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvBill.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DgvBill.RowHeadersVisible = False
        Me.DgvBill.RowHeadersWidth = 55
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(3)
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Blue
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        Me.DgvBill.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DgvBill.RowTemplate.Height = 30
        Me.DgvBill.RowTemplate.ReadOnly = True
        Me.DgvBill.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvBill.Size = New System.Drawing.Size(483, 188)
        Me.DgvBill.StandardTab = True
        Me.DgvBill.TabIndex = 29
        '
        'slno
        '
        Me.slno.DataPropertyName = "slno"
        Me.slno.FillWeight = 91.37056!
        Me.slno.HeaderText = "Sl.No."
        Me.slno.Name = "slno"
        Me.slno.ReadOnly = True
        Me.slno.Width = 70
        '
        'iname
        '
        Me.iname.DataPropertyName = "iname"
        Me.iname.FillWeight = 94.08266!
        Me.iname.HeaderText = "Test Name"
        Me.iname.Name = "iname"
        Me.iname.ReadOnly = True
        Me.iname.Width = 225
        '
        'scod
        '
        Me.scod.DataPropertyName = "scode"
        Me.scod.FillWeight = 114.5468!
        Me.scod.HeaderText = "Staff Name"
        Me.scod.Name = "scod"
        Me.scod.ReadOnly = True
        Me.scod.Width = 170
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(19, -5)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(489, 22)
        Me.Label19.TabIndex = 156
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.White
        Me.Label31.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(1, 21)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(482, 22)
        Me.Label31.TabIndex = 174
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Gainsboro
        Me.Label32.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(0, 44)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(482, 25)
        Me.Label32.TabIndex = 175
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.White
        Me.Label33.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(0, 70)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(482, 24)
        Me.Label33.TabIndex = 176
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Gainsboro
        Me.Label34.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(0, 96)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(482, 23)
        Me.Label34.TabIndex = 177
        '
        'Button17
        '
        Me.Button17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button17.BackColor = System.Drawing.Color.SteelBlue
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.ForeColor = System.Drawing.Color.White
        Me.Button17.Location = New System.Drawing.Point(716, 13)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(110, 29)
        Me.Button17.TabIndex = 131
        Me.Button17.Text = "Print"
        Me.Button17.UseVisualStyleBackColor = False
        Me.Button17.Visible = False
        '
        'Button15
        '
        Me.Button15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button15.BackColor = System.Drawing.Color.SteelBlue
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.ForeColor = System.Drawing.Color.White
        Me.Button15.Location = New System.Drawing.Point(603, 13)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(110, 29)
        Me.Button15.TabIndex = 130
        Me.Button15.Text = "Result"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.SteelBlue
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.ForeColor = System.Drawing.Color.White
        Me.Button19.Location = New System.Drawing.Point(310, 13)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(110, 29)
        Me.Button19.TabIndex = 128
        Me.Button19.Text = "Receipt"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.SteelBlue
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.ForeColor = System.Drawing.Color.White
        Me.Button18.Location = New System.Drawing.Point(197, 13)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(110, 29)
        Me.Button18.TabIndex = 127
        Me.Button18.Text = "Bill"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'ChkPrintAll
        '
        Me.ChkPrintAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChkPrintAll.AutoSize = True
        Me.ChkPrintAll.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.ChkPrintAll.Checked = True
        Me.ChkPrintAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrintAll.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPrintAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChkPrintAll.Location = New System.Drawing.Point(154, 451)
        Me.ChkPrintAll.Name = "ChkPrintAll"
        Me.ChkPrintAll.Size = New System.Drawing.Size(74, 19)
        Me.ChkPrintAll.TabIndex = 122
        Me.ChkPrintAll.Text = "Print All"
        Me.ChkPrintAll.UseVisualStyleBackColor = False
        Me.ChkPrintAll.Visible = False
        '
        'ChkHeadder
        '
        Me.ChkHeadder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChkHeadder.AutoSize = True
        Me.ChkHeadder.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.ChkHeadder.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkHeadder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChkHeadder.Location = New System.Drawing.Point(10, 451)
        Me.ChkHeadder.Name = "ChkHeadder"
        Me.ChkHeadder.Size = New System.Drawing.Size(97, 19)
        Me.ChkHeadder.TabIndex = 121
        Me.ChkHeadder.Text = "Print Header"
        Me.ChkHeadder.UseVisualStyleBackColor = False
        Me.ChkHeadder.Visible = False
        '
        'ChkEco
        '
        Me.ChkEco.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChkEco.AutoSize = True
        Me.ChkEco.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.ChkEco.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkEco.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChkEco.Location = New System.Drawing.Point(234, 451)
        Me.ChkEco.Name = "ChkEco"
        Me.ChkEco.Size = New System.Drawing.Size(77, 19)
        Me.ChkEco.TabIndex = 120
        Me.ChkEco.Text = "Economy "
        Me.ChkEco.UseVisualStyleBackColor = False
        Me.ChkEco.Visible = False
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.SteelBlue
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.ForeColor = System.Drawing.Color.White
        Me.Button20.Location = New System.Drawing.Point(470, 13)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(110, 29)
        Me.Button20.TabIndex = 27
        Me.Button20.Text = "Refresh"
        Me.Button20.UseVisualStyleBackColor = False
        '
        'GVRef
        '
        Me.GVRef.AllowUserToAddRows = False
        Me.GVRef.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Lavender
        Me.GVRef.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.GVRef.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GVRef.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.GVRef.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GVRef.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.GVRef.ColumnHeadersHeight = 25
        Me.GVRef.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RefDate, Me.RefNo, Me.PName, Me.DName, Me.TAmt, Me.pamt, Me.BAmt, Me.SCode})
        Me.GVRef.EnableHeadersVisualStyles = False
        Me.GVRef.Location = New System.Drawing.Point(9, 61)
        Me.GVRef.Name = "GVRef"
        Me.GVRef.ReadOnly = True
        Me.GVRef.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GVRef.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.GVRef.RowHeadersVisible = False
        Me.GVRef.RowHeadersWidth = 55
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.Padding = New System.Windows.Forms.Padding(3)
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Blue
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.White
        Me.GVRef.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.GVRef.RowTemplate.Height = 28
        Me.GVRef.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GVRef.Size = New System.Drawing.Size(571, 431)
        Me.GVRef.StandardTab = True
        Me.GVRef.TabIndex = 0
        '
        'RefDate
        '
        Me.RefDate.DataPropertyName = "rdate"
        DataGridViewCellStyle9.Format = "hh:mm tt"
        Me.RefDate.DefaultCellStyle = DataGridViewCellStyle9
        Me.RefDate.HeaderText = "Time"
        Me.RefDate.Name = "RefDate"
        Me.RefDate.ReadOnly = True
        Me.RefDate.Width = 80
        '
        'RefNo
        '
        Me.RefNo.DataPropertyName = "refno"
        Me.RefNo.HeaderText = "Ref. No."
        Me.RefNo.Name = "RefNo"
        Me.RefNo.ReadOnly = True
        Me.RefNo.Width = 80
        '
        'PName
        '
        Me.PName.DataPropertyName = "PNamet"
        Me.PName.HeaderText = "Patient Name"
        Me.PName.Name = "PName"
        Me.PName.ReadOnly = True
        Me.PName.Width = 200
        '
        'DName
        '
        Me.DName.DataPropertyName = "dname"
        Me.DName.HeaderText = "Dr. Name."
        Me.DName.Name = "DName"
        Me.DName.ReadOnly = True
        Me.DName.Width = 180
        '
        'TAmt
        '
        Me.TAmt.DataPropertyName = "namt"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "#0.00"
        Me.TAmt.DefaultCellStyle = DataGridViewCellStyle10
        Me.TAmt.HeaderText = "Total"
        Me.TAmt.Name = "TAmt"
        Me.TAmt.ReadOnly = True
        Me.TAmt.Visible = False
        Me.TAmt.Width = 70
        '
        'pamt
        '
        Me.pamt.DataPropertyName = "pamt"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "#0.00"
        Me.pamt.DefaultCellStyle = DataGridViewCellStyle11
        Me.pamt.HeaderText = "Paid"
        Me.pamt.Name = "pamt"
        Me.pamt.ReadOnly = True
        Me.pamt.Visible = False
        Me.pamt.Width = 70
        '
        'BAmt
        '
        Me.BAmt.DataPropertyName = "bamt"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "#0.00"
        Me.BAmt.DefaultCellStyle = DataGridViewCellStyle12
        Me.BAmt.HeaderText = "Balance"
        Me.BAmt.Name = "bamt"
        Me.BAmt.ReadOnly = True
        Me.BAmt.Visible = False
        Me.BAmt.Width = 70
        '
        'SCode
        '
        Me.SCode.DataPropertyName = "scode"
        Me.SCode.HeaderText = "Staff Name"
        Me.SCode.Name = "SCode"
        Me.SCode.ReadOnly = True
        Me.SCode.Visible = False
        Me.SCode.Width = 250
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(-3, -2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(848, 56)
        Me.Label5.TabIndex = 125
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.tit2
        Me.PictureBox1.Location = New System.Drawing.Point(811, -2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(250, 56)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 160
        Me.PictureBox1.TabStop = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(-5, 498)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(482, 42)
        Me.Label6.TabIndex = 164
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.Image = My.Resources.Resources.tit2
        Me.PictureBox3.Location = New System.Drawing.Point(452, 498)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(250, 58)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 163
        Me.PictureBox3.TabStop = False
        '
        'FrmMainUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1246, 622)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.MenuStrip)
        Me.IsMdiContainer = True
        Me.Name = "FrmMainUser"
        Me.Text = "FrmMainUser"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.DgvBill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GVRef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
