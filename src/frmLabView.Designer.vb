<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLabView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLabView))
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Lab1 = New System.Windows.Forms.Label()
        Me.Dtp2 = New System.Windows.Forms.DateTimePicker()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.Dtp1 = New System.Windows.Forms.DateTimePicker()
        Me.G3 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.LabFoot = New System.Windows.Forms.Label()
        Me.PDoc = New System.Drawing.Printing.PrintDocument()
        Me.PDlg = New System.Windows.Forms.PrintPreviewDialog()
        Me.Lab2 = New System.Windows.Forms.Label()
        Me.Prn = New System.Windows.Forms.PrintDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Cmb1 = New System.Windows.Forms.ComboBox()
        Me.Dg1 = New System.Windows.Forms.DataGridView()
        Me.clmbillno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmpdet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clminame = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmTotAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmlabname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmDName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dg2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BillDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmcateg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmPaidAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmbalamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgDueBill = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgDueBill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lab1
        '
        Me.Lab1.AutoSize = True
        Me.Lab1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab1.Location = New System.Drawing.Point(7, 10)
        Me.Lab1.Name = "Lab1"
        Me.Lab1.Size = New System.Drawing.Size(104, 15)
        Me.Lab1.TabIndex = 7
        Me.Lab1.Text = "Select A Supplier "
        '
        'Dtp2
        '
        Me.Dtp2.CustomFormat = "dd-MMM-yy"
        Me.Dtp2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtp2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dtp2.Location = New System.Drawing.Point(645, 5)
        Me.Dtp2.Name = "Dtp2"
        Me.Dtp2.Size = New System.Drawing.Size(111, 26)
        Me.Dtp2.TabIndex = 5
        Me.Dtp2.Value = New Date(2001, 1, 1, 23, 59, 0, 0)
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOk.Location = New System.Drawing.Point(981, 5)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(101, 25)
        Me.BtnOk.TabIndex = 6
        Me.BtnOk.Text = "OK"
        '
        'Dtp1
        '
        Me.Dtp1.CustomFormat = "dd-MMM-yy"
        Me.Dtp1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtp1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dtp1.Location = New System.Drawing.Point(527, 5)
        Me.Dtp1.Name = "Dtp1"
        Me.Dtp1.Size = New System.Drawing.Size(114, 26)
        Me.Dtp1.TabIndex = 4
        Me.Dtp1.Value = New Date(2001, 11, 1, 0, 0, 0, 0)
        '
        'G3
        '
        Me.G3.Controls.Add(Me.Label2)
        Me.G3.Controls.Add(Me.Label3)
        Me.G3.Controls.Add(Me.Label1)
        Me.G3.Controls.Add(Me.BtnPrint)
        Me.G3.Controls.Add(Me.BtnClose)
        Me.G3.Controls.Add(Me.LabFoot)
        Me.G3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.G3.Location = New System.Drawing.Point(0, 518)
        Me.G3.Name = "G3"
        Me.G3.Size = New System.Drawing.Size(1160, 50)
        Me.G3.TabIndex = 12
        Me.G3.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 15)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Total Rows"
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(84, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 27)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "00,000.00"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(193, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(153, 22)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Total  Due"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnPrint
        '
        Me.BtnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrint.Location = New System.Drawing.Point(1001, 16)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(75, 28)
        Me.BtnPrint.TabIndex = 2
        Me.BtnPrint.Text = "Print"
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.Location = New System.Drawing.Point(1078, 16)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 28)
        Me.BtnClose.TabIndex = 0
        Me.BtnClose.Text = "Close"
        '
        'LabFoot
        '
        Me.LabFoot.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabFoot.BackColor = System.Drawing.Color.White
        Me.LabFoot.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabFoot.Location = New System.Drawing.Point(352, 14)
        Me.LabFoot.Name = "LabFoot"
        Me.LabFoot.Size = New System.Drawing.Size(643, 29)
        Me.LabFoot.TabIndex = 1
        Me.LabFoot.Text = "00,000.00"
        Me.LabFoot.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PDoc
        '
        '
        'PDlg
        '
        Me.PDlg.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PDlg.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PDlg.ClientSize = New System.Drawing.Size(400, 300)
        Me.PDlg.Enabled = True
        Me.PDlg.Icon = CType(resources.GetObject("PDlg.Icon"), System.Drawing.Icon)
        Me.PDlg.Name = "PDlg"
        Me.PDlg.Visible = False
        '
        'Lab2
        '
        Me.Lab2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab2.Location = New System.Drawing.Point(449, 11)
        Me.Lab2.Name = "Lab2"
        Me.Lab2.Size = New System.Drawing.Size(151, 17)
        Me.Lab2.TabIndex = 3
        Me.Lab2.Text = "Select Dates"
        '
        'Prn
        '
        Me.Prn.UseEXDialog = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Cmb1)
        Me.Panel1.Controls.Add(Me.Lab1)
        Me.Panel1.Controls.Add(Me.Dtp2)
        Me.Panel1.Controls.Add(Me.BtnOk)
        Me.Panel1.Controls.Add(Me.Dtp1)
        Me.Panel1.Controls.Add(Me.Lab2)
        Me.Panel1.Location = New System.Drawing.Point(3, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1152, 35)
        Me.Panel1.TabIndex = 13
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(777, 7)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(198, 20)
        Me.TextBox1.TabIndex = 9
        '
        'Cmb1
        '
        Me.Cmb1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb1.FormattingEnabled = True
        Me.Cmb1.Location = New System.Drawing.Point(110, 6)
        Me.Cmb1.Name = "Cmb1"
        Me.Cmb1.Size = New System.Drawing.Size(326, 21)
        Me.Cmb1.TabIndex = 8
        '
        'Dg1
        '
        Me.Dg1.AllowUserToAddRows = False
        Me.Dg1.AllowUserToDeleteRows = False
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Dg1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle23
        Me.Dg1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dg1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.Dg1.ColumnHeadersHeight = 30
        Me.Dg1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmbillno, Me.ClmDate, Me.clmpdet, Me.clminame, Me.ClmTotAmt, Me.clmlabname, Me.ClmDName})
        Me.Dg1.Location = New System.Drawing.Point(3, 47)
        Me.Dg1.Name = "Dg1"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dg1.RowHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.Dg1.RowHeadersVisible = False
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.AliceBlue
        Me.Dg1.RowsDefaultCellStyle = DataGridViewCellStyle28
        Me.Dg1.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.AliceBlue
        Me.Dg1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dg1.RowTemplate.Height = 30
        Me.Dg1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Dg1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dg1.Size = New System.Drawing.Size(1152, 470)
        Me.Dg1.TabIndex = 3
        '
        'clmbillno
        '
        Me.clmbillno.DataPropertyName = "billno"
        Me.clmbillno.HeaderText = "Bill No"
        Me.clmbillno.Name = "clmbillno"
        Me.clmbillno.ReadOnly = True
        Me.clmbillno.Width = 90
        '
        'ClmDate
        '
        Me.ClmDate.DataPropertyName = "rdate"
        DataGridViewCellStyle25.Format = "dd-MM-yy"
        Me.ClmDate.DefaultCellStyle = DataGridViewCellStyle25
        Me.ClmDate.HeaderText = "Date"
        Me.ClmDate.Name = "ClmDate"
        Me.ClmDate.ReadOnly = True
        Me.ClmDate.Width = 90
        '
        'clmpdet
        '
        Me.clmpdet.DataPropertyName = "pdet"
        Me.clmpdet.HeaderText = "Patient Details"
        Me.clmpdet.Name = "clmpdet"
        Me.clmpdet.ReadOnly = True
        Me.clmpdet.Width = 350
        '
        'clminame
        '
        Me.clminame.DataPropertyName = "iname"
        Me.clminame.HeaderText = "Test Name"
        Me.clminame.Name = "clminame"
        Me.clminame.ReadOnly = True
        Me.clminame.Width = 300
        '
        'ClmTotAmt
        '
        Me.ClmTotAmt.DataPropertyName = "dueamt"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "#0.00"
        Me.ClmTotAmt.DefaultCellStyle = DataGridViewCellStyle26
        Me.ClmTotAmt.HeaderText = "Due Amt"
        Me.ClmTotAmt.Name = "ClmTotAmt"
        Me.ClmTotAmt.ReadOnly = True
        '
        'clmlabname
        '
        Me.clmlabname.DataPropertyName = "col_lab"
        Me.clmlabname.HeaderText = "Lab Name"
        Me.clmlabname.Name = "clmlabname"
        Me.clmlabname.ReadOnly = True
        Me.clmlabname.Width = 200
        '
        'ClmDName
        '
        Me.ClmDName.DataPropertyName = "dname"
        Me.ClmDName.HeaderText = "Dr. Name"
        Me.ClmDName.Name = "ClmDName"
        Me.ClmDName.ReadOnly = True
        Me.ClmDName.Width = 250
        '
        'dg2
        '
        Me.dg2.AllowUserToAddRows = False
        Me.dg2.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dg2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dg2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dg2.ColumnHeadersHeight = 30
        Me.dg2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.BillDate, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn5, Me.clmcateg, Me.ClmPaidAmt, Me.clmbalamt})
        Me.dg2.Location = New System.Drawing.Point(35, 65)
        Me.dg2.Name = "dg2"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg2.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dg2.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.AliceBlue
        Me.dg2.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dg2.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.AliceBlue
        Me.dg2.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.dg2.RowTemplate.Height = 30
        Me.dg2.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg2.Size = New System.Drawing.Size(1152, 470)
        Me.dg2.TabIndex = 14
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "refno"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Bill No"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 120
        '
        'BillDate
        '
        Me.BillDate.DataPropertyName = "rdate"
        DataGridViewCellStyle5.Format = "dd-MMM-yyyy"
        Me.BillDate.DefaultCellStyle = DataGridViewCellStyle5
        Me.BillDate.HeaderText = "Bill Date"
        Me.BillDate.Name = "BillDate"
        Me.BillDate.ReadOnly = True
        Me.BillDate.Width = 120
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "edate"
        DataGridViewCellStyle6.Format = "dd-MM-yy"
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn2.HeaderText = "Receipt Date"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 120
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "pdet"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Patient Details"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 350
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "incamt"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "#0.00"
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn5.HeaderText = "Amount"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 120
        '
        'clmcateg
        '
        Me.clmcateg.DataPropertyName = "entry_note"
        Me.clmcateg.HeaderText = "Category"
        Me.clmcateg.Name = "clmcateg"
        Me.clmcateg.ReadOnly = True
        Me.clmcateg.Width = 200
        '
        'ClmPaidAmt
        '
        Me.ClmPaidAmt.DataPropertyName = "pamt"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "#0.00"
        DataGridViewCellStyle12.NullValue = "0"
        Me.ClmPaidAmt.DefaultCellStyle = DataGridViewCellStyle12
        Me.ClmPaidAmt.HeaderText = "Paid Amt"
        Me.ClmPaidAmt.Name = "ClmPaidAmt"
        Me.ClmPaidAmt.ReadOnly = True
        '
        'clmbalamt
        '
        Me.clmbalamt.DataPropertyName = "bal"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "#0.00"
        DataGridViewCellStyle29.NullValue = "0"
        Me.clmbalamt.DefaultCellStyle = DataGridViewCellStyle29
        Me.clmbalamt.HeaderText = "Balance"
        Me.clmbalamt.Name = "clmbalamt"
        Me.clmbalamt.ReadOnly = True
        '
        'DgDueBill
        '
        Me.DgDueBill.AllowUserToAddRows = False
        Me.DgDueBill.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DgDueBill.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DgDueBill.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgDueBill.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DgDueBill.ColumnHeadersHeight = 30
        Me.DgDueBill.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12})
        Me.DgDueBill.Location = New System.Drawing.Point(79, 42)
        Me.DgDueBill.Name = "DgDueBill"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgDueBill.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DgDueBill.RowHeadersVisible = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.AliceBlue
        Me.DgDueBill.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DgDueBill.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.AliceBlue
        Me.DgDueBill.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.DgDueBill.RowTemplate.Height = 30
        Me.DgDueBill.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgDueBill.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgDueBill.Size = New System.Drawing.Size(1152, 470)
        Me.DgDueBill.TabIndex = 15
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "refno"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Bill No"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 120
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "rdate"
        DataGridViewCellStyle30.Format = "dd-MMM-yyyy"
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle30
        Me.DataGridViewTextBoxColumn6.HeaderText = "Bill Date"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 120
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "pdet"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Patient Details"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 350
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "net_amt"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "#0.00"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn9.HeaderText = "Amount"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 120
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "paid_amt"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "#0.00"
        DataGridViewCellStyle14.NullValue = "0"
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn11.HeaderText = "Paid Amt"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "bal_amt"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "#0.00"
        DataGridViewCellStyle15.NullValue = "0"
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn12.HeaderText = "Balance"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        '
        'FrmLabView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1160, 568)
        Me.Controls.Add(Me.DgDueBill)
        Me.Controls.Add(Me.G3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dg2)
        Me.Controls.Add(Me.Dg1)
        Me.Name = "FrmLabView"
        Me.Text = "0"
        Me.G3.ResumeLayout(False)
        Me.G3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Dg1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgDueBill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Lab1 As System.Windows.Forms.Label
    Friend WithEvents Dtp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents Dtp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents G3 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents LabFoot As System.Windows.Forms.Label
    Friend WithEvents PDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents PDlg As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Lab2 As System.Windows.Forms.Label
    Friend WithEvents Prn As System.Windows.Forms.PrintDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Cmb1 As System.Windows.Forms.ComboBox
    Friend WithEvents Dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents clmbillno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClmDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmpdet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clminame As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClmTotAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmlabname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClmDName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dg2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmcateg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClmPaidAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmbalamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DgDueBill As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
