<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReports
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmReports))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        Me.PayRecTableStyle1 = New System.Windows.Forms.DataGridTableStyle()
        Me.SlipNoBoxColumn40 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.aDateBoxColumn41 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.scodeBoxColumn42 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.CnameBoxColumn43 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.SNameTextBoxColumn47 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.RamtBoxColumn44 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.PAMtTextBoxColumn47 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.pmodeBoxColumn45 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.pnameBoxColumn46 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.pdateBoxColumn47 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.pdescBoxColumn48 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.TableDrReport = New System.Windows.Forms.DataGridTableStyle()
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn17 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn3 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn4 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn5 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn6 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn7 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn13 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn14 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn15 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn16 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn18 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn21 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.key = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.TableDeptReports = New System.Windows.Forms.DataGridTableStyle()
        Me.ClmRefNo = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn9 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn22 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn10 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn24 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn23 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn11 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn27 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn12 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn25 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn26 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridDrDeptReport = New System.Windows.Forms.DataGridTableStyle()
        Me.DataGridTextBoxColumn19 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn20 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn30 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGriddrlxe = New System.Windows.Forms.DataGridTableStyle()
        Me.TextBoxRefNo = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dTextbdate = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.TextBoxpname = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.TextBoxLabAmt = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.TextBoxXRay = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.TextBoxECG = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.TextBoxUSG = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.TextBoxTot = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.MonthlyStyle1 = New System.Windows.Forms.DataGridTableStyle()
        Me.DataGridTextBoxColumn28 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn29 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.Dtp1 = New System.Windows.Forms.DateTimePicker()
        Me.Lab2 = New System.Windows.Forms.Label()
        Me.Dtp2 = New System.Windows.Forms.DateTimePicker()
        Me.LabFoot = New System.Windows.Forms.Label()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.PDlg = New System.Windows.Forms.PrintPreviewDialog()
        Me.Prn = New System.Windows.Forms.PrintDialog()
        Me.PDoc = New System.Drawing.Printing.PrintDocument()
        Me.G3 = New System.Windows.Forms.GroupBox()
        Me.ButExp = New System.Windows.Forms.Button()
        Me.BtnPrintD = New System.Windows.Forms.Button()
        Me.BtnPrintC = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Lab1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DgvBillDetails = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PAGE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PGender = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.damt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PAmt1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BAmt1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bank_amt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CashAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.billed_user = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.can_note = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.LabFilter = New System.Windows.Forms.Label()
        Me.CmbFilter = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.G3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DgvBillDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGrid1
        '
        Me.DataGrid1.AlternatingBackColor = System.Drawing.Color.SkyBlue
        Me.DataGrid1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ' Mono paints the rows of a table style in the grid's own colours (.NET in the style's, Window),
        ' so black here would hide the black text of every other row.
        Me.DataGrid1.BackColor = System.Drawing.SystemColors.Window
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.DataGrid1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DataGrid1.CaptionBackColor = System.Drawing.Color.SteelBlue
        Me.DataGrid1.CaptionFont = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGrid1.CaptionForeColor = System.Drawing.Color.White
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.FlatMode = True
        Me.DataGrid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGrid1.ForeColor = System.Drawing.Color.Black
        Me.DataGrid1.GridLineColor = System.Drawing.Color.DimGray
        Me.DataGrid1.GridLineStyle = System.Windows.Forms.DataGridLineStyle.None
        Me.DataGrid1.HeaderBackColor = System.Drawing.Color.MidnightBlue
        Me.DataGrid1.HeaderFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGrid1.HeaderForeColor = System.Drawing.Color.White
        Me.DataGrid1.LinkColor = System.Drawing.Color.MidnightBlue
        Me.DataGrid1.Location = New System.Drawing.Point(6, 23)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ParentRowsBackColor = System.Drawing.Color.DarkGray
        Me.DataGrid1.ParentRowsForeColor = System.Drawing.Color.Black
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.SelectionBackColor = System.Drawing.Color.CadetBlue
        Me.DataGrid1.SelectionForeColor = System.Drawing.Color.White
        Me.DataGrid1.Size = New System.Drawing.Size(804, 357)
        Me.DataGrid1.TabIndex = 1
        Me.DataGrid1.Visible = False
        '
        'PayRecTableStyle1
        '
        Me.PayRecTableStyle1.AlternatingBackColor = System.Drawing.Color.Khaki
        Me.PayRecTableStyle1.DataGrid = Me.DataGrid1
        Me.PayRecTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.SlipNoBoxColumn40, Me.aDateBoxColumn41, Me.scodeBoxColumn42, Me.CnameBoxColumn43, Me.SNameTextBoxColumn47, Me.RamtBoxColumn44, Me.PAMtTextBoxColumn47, Me.pmodeBoxColumn45, Me.pnameBoxColumn46, Me.pdateBoxColumn47, Me.pdescBoxColumn48})
        Me.PayRecTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.PayRecTableStyle1.MappingName = "PayRec"
        '
        'SlipNoBoxColumn40
        '
        Me.SlipNoBoxColumn40.Format = ""
        Me.SlipNoBoxColumn40.FormatInfo = Nothing
        Me.SlipNoBoxColumn40.HeaderText = "Slip No."
        Me.SlipNoBoxColumn40.MappingName = "slipno"
        Me.SlipNoBoxColumn40.Width = 75
        '
        'aDateBoxColumn41
        '
        Me.aDateBoxColumn41.Format = "dd-MMM-yy"
        Me.aDateBoxColumn41.FormatInfo = Nothing
        Me.aDateBoxColumn41.HeaderText = "Date"
        Me.aDateBoxColumn41.MappingName = "adate"
        Me.aDateBoxColumn41.Width = 80
        '
        'scodeBoxColumn42
        '
        Me.scodeBoxColumn42.Format = ""
        Me.scodeBoxColumn42.FormatInfo = Nothing
        Me.scodeBoxColumn42.HeaderText = "Code"
        Me.scodeBoxColumn42.MappingName = "scode"
        Me.scodeBoxColumn42.Width = 75
        '
        'CnameBoxColumn43
        '
        Me.CnameBoxColumn43.Format = ""
        Me.CnameBoxColumn43.FormatInfo = Nothing
        Me.CnameBoxColumn43.HeaderText = "Customer Name"
        Me.CnameBoxColumn43.MappingName = "cname"
        Me.CnameBoxColumn43.Width = 175
        '
        'SNameTextBoxColumn47
        '
        Me.SNameTextBoxColumn47.Format = ""
        Me.SNameTextBoxColumn47.FormatInfo = Nothing
        Me.SNameTextBoxColumn47.HeaderText = "Supplier Name"
        Me.SNameTextBoxColumn47.MappingName = "sname"
        Me.SNameTextBoxColumn47.Width = 175
        '
        'RamtBoxColumn44
        '
        Me.RamtBoxColumn44.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.RamtBoxColumn44.Format = "##,###.00"
        Me.RamtBoxColumn44.FormatInfo = Nothing
        Me.RamtBoxColumn44.HeaderText = "Amount"
        Me.RamtBoxColumn44.MappingName = "ramt"
        Me.RamtBoxColumn44.NullText = "0"
        Me.RamtBoxColumn44.Width = 75
        '
        'PAMtTextBoxColumn47
        '
        Me.PAMtTextBoxColumn47.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.PAMtTextBoxColumn47.Format = "##,###.00"
        Me.PAMtTextBoxColumn47.FormatInfo = Nothing
        Me.PAMtTextBoxColumn47.HeaderText = "Payment Amount"
        Me.PAMtTextBoxColumn47.MappingName = "pamt"
        Me.PAMtTextBoxColumn47.NullText = "0"
        Me.PAMtTextBoxColumn47.Width = 75
        '
        'pmodeBoxColumn45
        '
        Me.pmodeBoxColumn45.Format = ""
        Me.pmodeBoxColumn45.FormatInfo = Nothing
        Me.pmodeBoxColumn45.HeaderText = "Mode"
        Me.pmodeBoxColumn45.MappingName = "pmode"
        Me.pmodeBoxColumn45.Width = 75
        '
        'pnameBoxColumn46
        '
        Me.pnameBoxColumn46.Format = ""
        Me.pnameBoxColumn46.FormatInfo = Nothing
        Me.pnameBoxColumn46.HeaderText = "Bank Name"
        Me.pnameBoxColumn46.MappingName = "pname"
        Me.pnameBoxColumn46.Width = 175
        '
        'pdateBoxColumn47
        '
        Me.pdateBoxColumn47.Format = ""
        Me.pdateBoxColumn47.FormatInfo = Nothing
        Me.pdateBoxColumn47.HeaderText = "Cheque/DD Date"
        Me.pdateBoxColumn47.MappingName = "pdate"
        Me.pdateBoxColumn47.Width = 80
        '
        'pdescBoxColumn48
        '
        Me.pdescBoxColumn48.Format = ""
        Me.pdescBoxColumn48.FormatInfo = Nothing
        Me.pdescBoxColumn48.HeaderText = "Cheque/DD No."
        Me.pdescBoxColumn48.MappingName = "pdesc"
        Me.pdescBoxColumn48.Width = 150
        '
        'TableDrReport
        '
        Me.TableDrReport.AlternatingBackColor = System.Drawing.Color.Gainsboro
        Me.TableDrReport.BackColor = System.Drawing.Color.MintCream
        Me.TableDrReport.DataGrid = Me.DataGrid1
        Me.TableDrReport.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn1, Me.DataGridTextBoxColumn2, Me.DataGridTextBoxColumn17, Me.DataGridTextBoxColumn3, Me.DataGridTextBoxColumn4, Me.DataGridTextBoxColumn5, Me.DataGridTextBoxColumn6, Me.DataGridTextBoxColumn7, Me.DataGridTextBoxColumn13, Me.DataGridTextBoxColumn14, Me.DataGridTextBoxColumn15, Me.DataGridTextBoxColumn16, Me.DataGridTextBoxColumn18, Me.DataGridTextBoxColumn21, Me.key})
        Me.TableDrReport.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.TableDrReport.MappingName = "DrReport"
        Me.TableDrReport.PreferredRowHeight = 25
        Me.TableDrReport.ReadOnly = True
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Format = ""
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "Ref.No."
        Me.DataGridTextBoxColumn1.MappingName = "refno"
        Me.DataGridTextBoxColumn1.Width = 80
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Format = "dd-MMM-yy"
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "Ref. Date"
        Me.DataGridTextBoxColumn2.MappingName = "rdate"
        Me.DataGridTextBoxColumn2.Width = 90
        '
        'DataGridTextBoxColumn17
        '
        Me.DataGridTextBoxColumn17.Format = ""
        Me.DataGridTextBoxColumn17.FormatInfo = Nothing
        Me.DataGridTextBoxColumn17.HeaderText = "Item Name"
        Me.DataGridTextBoxColumn17.MappingName = "iname"
        Me.DataGridTextBoxColumn17.Width = 200
        '
        'DataGridTextBoxColumn3
        '
        Me.DataGridTextBoxColumn3.Format = ""
        Me.DataGridTextBoxColumn3.FormatInfo = Nothing
        Me.DataGridTextBoxColumn3.HeaderText = "Name"
        Me.DataGridTextBoxColumn3.MappingName = "pname"
        Me.DataGridTextBoxColumn3.Width = 200
        '
        'DataGridTextBoxColumn4
        '
        Me.DataGridTextBoxColumn4.Format = ""
        Me.DataGridTextBoxColumn4.FormatInfo = Nothing
        Me.DataGridTextBoxColumn4.HeaderText = "Ref. Dr. Name"
        Me.DataGridTextBoxColumn4.MappingName = "dname"
        Me.DataGridTextBoxColumn4.Width = 200
        '
        'DataGridTextBoxColumn5
        '
        Me.DataGridTextBoxColumn5.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn5.Format = "#0.00"
        Me.DataGridTextBoxColumn5.FormatInfo = Nothing
        Me.DataGridTextBoxColumn5.HeaderText = "Total Amt."
        Me.DataGridTextBoxColumn5.MappingName = "tamt"
        Me.DataGridTextBoxColumn5.Width = 80
        '
        'DataGridTextBoxColumn6
        '
        Me.DataGridTextBoxColumn6.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn6.Format = "#0.00"
        Me.DataGridTextBoxColumn6.FormatInfo = Nothing
        Me.DataGridTextBoxColumn6.HeaderText = "Discount."
        Me.DataGridTextBoxColumn6.MappingName = "damt"
        Me.DataGridTextBoxColumn6.Width = 75
        '
        'DataGridTextBoxColumn7
        '
        Me.DataGridTextBoxColumn7.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn7.Format = "#0.00"
        Me.DataGridTextBoxColumn7.FormatInfo = Nothing
        Me.DataGridTextBoxColumn7.HeaderText = "Net Amt."
        Me.DataGridTextBoxColumn7.MappingName = "namt"
        Me.DataGridTextBoxColumn7.Width = 75
        '
        'DataGridTextBoxColumn13
        '
        Me.DataGridTextBoxColumn13.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn13.Format = "##,##0.00"
        Me.DataGridTextBoxColumn13.FormatInfo = Nothing
        Me.DataGridTextBoxColumn13.HeaderText = "Paid Amt"
        Me.DataGridTextBoxColumn13.MappingName = "pamt"
        Me.DataGridTextBoxColumn13.Width = 80
        '
        'DataGridTextBoxColumn14
        '
        Me.DataGridTextBoxColumn14.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn14.Format = "##,##0.00"
        Me.DataGridTextBoxColumn14.FormatInfo = Nothing
        Me.DataGridTextBoxColumn14.HeaderText = "Balance"
        Me.DataGridTextBoxColumn14.MappingName = "bamt"
        Me.DataGridTextBoxColumn14.Width = 80
        '
        'DataGridTextBoxColumn15
        '
        Me.DataGridTextBoxColumn15.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn15.Format = ""
        Me.DataGridTextBoxColumn15.FormatInfo = Nothing
        Me.DataGridTextBoxColumn15.HeaderText = "No.of Tests"
        Me.DataGridTextBoxColumn15.MappingName = "tcount"
        Me.DataGridTextBoxColumn15.Width = 80
        '
        'DataGridTextBoxColumn16
        '
        Me.DataGridTextBoxColumn16.Format = "dd-MM-yy , hh:mm:ss"
        Me.DataGridTextBoxColumn16.FormatInfo = Nothing
        Me.DataGridTextBoxColumn16.HeaderText = "Result Date"
        Me.DataGridTextBoxColumn16.MappingName = "resdate"
        Me.DataGridTextBoxColumn16.Width = 150
        '
        'DataGridTextBoxColumn18
        '
        Me.DataGridTextBoxColumn18.Format = "#.00"
        Me.DataGridTextBoxColumn18.FormatInfo = Nothing
        Me.DataGridTextBoxColumn18.HeaderText = "Rate"
        Me.DataGridTextBoxColumn18.MappingName = "irate"
        Me.DataGridTextBoxColumn18.Width = 75
        '
        'DataGridTextBoxColumn21
        '
        Me.DataGridTextBoxColumn21.Format = ""
        Me.DataGridTextBoxColumn21.FormatInfo = Nothing
        Me.DataGridTextBoxColumn21.HeaderText = "Billing User"
        Me.DataGridTextBoxColumn21.MappingName = "scode"
        Me.DataGridTextBoxColumn21.Width = 150
        '
        'key
        '
        Me.key.Format = ""
        Me.key.FormatInfo = Nothing
        Me.key.MappingName = "key"
        Me.key.Width = 75
        '
        'TableDeptReports
        '
        Me.TableDeptReports.AlternatingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TableDeptReports.BackColor = System.Drawing.Color.White
        Me.TableDeptReports.DataGrid = Me.DataGrid1
        Me.TableDeptReports.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.ClmRefNo, Me.DataGridTextBoxColumn9, Me.DataGridTextBoxColumn22, Me.DataGridTextBoxColumn10, Me.DataGridTextBoxColumn24, Me.DataGridTextBoxColumn23, Me.DataGridTextBoxColumn11, Me.DataGridTextBoxColumn27, Me.DataGridTextBoxColumn12, Me.DataGridTextBoxColumn25, Me.DataGridTextBoxColumn26})
        Me.TableDeptReports.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.TableDeptReports.MappingName = "DeptReports"
        '
        'ClmRefNo
        '
        Me.ClmRefNo.Format = ""
        Me.ClmRefNo.FormatInfo = Nothing
        Me.ClmRefNo.HeaderText = "Ref.No"
        Me.ClmRefNo.MappingName = "refno"
        Me.ClmRefNo.Width = 75
        '
        'DataGridTextBoxColumn9
        '
        Me.DataGridTextBoxColumn9.Format = "dd-MMM-yy"
        Me.DataGridTextBoxColumn9.FormatInfo = Nothing
        Me.DataGridTextBoxColumn9.HeaderText = "Ref.Date"
        Me.DataGridTextBoxColumn9.MappingName = "rdate"
        Me.DataGridTextBoxColumn9.Width = 75
        '
        'DataGridTextBoxColumn22
        '
        Me.DataGridTextBoxColumn22.Format = ""
        Me.DataGridTextBoxColumn22.FormatInfo = Nothing
        Me.DataGridTextBoxColumn22.HeaderText = "Patient Name"
        Me.DataGridTextBoxColumn22.MappingName = "pname"
        Me.DataGridTextBoxColumn22.Width = 200
        '
        'DataGridTextBoxColumn10
        '
        Me.DataGridTextBoxColumn10.Format = ""
        Me.DataGridTextBoxColumn10.FormatInfo = Nothing
        Me.DataGridTextBoxColumn10.HeaderText = "Test Name"
        Me.DataGridTextBoxColumn10.MappingName = "iname"
        Me.DataGridTextBoxColumn10.Width = 250
        '
        'DataGridTextBoxColumn24
        '
        Me.DataGridTextBoxColumn24.Format = ""
        Me.DataGridTextBoxColumn24.FormatInfo = Nothing
        Me.DataGridTextBoxColumn24.HeaderText = "Billing User"
        Me.DataGridTextBoxColumn24.MappingName = "buser"
        Me.DataGridTextBoxColumn24.Width = 150
        '
        'DataGridTextBoxColumn23
        '
        Me.DataGridTextBoxColumn23.Format = ""
        Me.DataGridTextBoxColumn23.FormatInfo = Nothing
        Me.DataGridTextBoxColumn23.HeaderText = "Result By"
        Me.DataGridTextBoxColumn23.MappingName = "ruser"
        Me.DataGridTextBoxColumn23.Width = 150
        '
        'DataGridTextBoxColumn11
        '
        Me.DataGridTextBoxColumn11.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn11.Format = "#0.00"
        Me.DataGridTextBoxColumn11.FormatInfo = Nothing
        Me.DataGridTextBoxColumn11.HeaderText = "Amount"
        Me.DataGridTextBoxColumn11.MappingName = "irate"
        Me.DataGridTextBoxColumn11.Width = 75
        '
        'DataGridTextBoxColumn27
        '
        Me.DataGridTextBoxColumn27.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn27.Format = "#0.00"
        Me.DataGridTextBoxColumn27.FormatInfo = Nothing
        Me.DataGridTextBoxColumn27.HeaderText = "Amount"
        Me.DataGridTextBoxColumn27.MappingName = "irate1"
        Me.DataGridTextBoxColumn27.Width = 75
        '
        'DataGridTextBoxColumn12
        '
        Me.DataGridTextBoxColumn12.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn12.Format = ""
        Me.DataGridTextBoxColumn12.FormatInfo = Nothing
        Me.DataGridTextBoxColumn12.HeaderText = "No. of Tests"
        Me.DataGridTextBoxColumn12.MappingName = "tcount"
        Me.DataGridTextBoxColumn12.Width = 80
        '
        'DataGridTextBoxColumn25
        '
        Me.DataGridTextBoxColumn25.Format = "dd-MM-yy : hh:mm:tt"
        Me.DataGridTextBoxColumn25.FormatInfo = Nothing
        Me.DataGridTextBoxColumn25.HeaderText = "Ref. Date and Time"
        Me.DataGridTextBoxColumn25.MappingName = "rdate1"
        Me.DataGridTextBoxColumn25.Width = 200
        '
        'DataGridTextBoxColumn26
        '
        Me.DataGridTextBoxColumn26.Format = "dd-MM-yy : hh:mm:tt"
        Me.DataGridTextBoxColumn26.FormatInfo = Nothing
        Me.DataGridTextBoxColumn26.HeaderText = "Result Date and Time"
        Me.DataGridTextBoxColumn26.MappingName = "resdate"
        Me.DataGridTextBoxColumn26.Width = 200
        '
        'DataGridDrDeptReport
        '
        Me.DataGridDrDeptReport.DataGrid = Me.DataGrid1
        Me.DataGridDrDeptReport.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn19, Me.DataGridTextBoxColumn20, Me.DataGridTextBoxColumn30})
        Me.DataGridDrDeptReport.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDrDeptReport.MappingName = "DrDeptReport"
        Me.DataGridDrDeptReport.PreferredRowHeight = 25
        '
        'DataGridTextBoxColumn19
        '
        Me.DataGridTextBoxColumn19.Format = ""
        Me.DataGridTextBoxColumn19.FormatInfo = Nothing
        Me.DataGridTextBoxColumn19.HeaderText = "Test Name"
        Me.DataGridTextBoxColumn19.MappingName = "iname"
        Me.DataGridTextBoxColumn19.NullText = "0"
        Me.DataGridTextBoxColumn19.ReadOnly = True
        Me.DataGridTextBoxColumn19.Width = 300
        '
        'DataGridTextBoxColumn20
        '
        Me.DataGridTextBoxColumn20.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn20.Format = "##,###.00"
        Me.DataGridTextBoxColumn20.FormatInfo = Nothing
        Me.DataGridTextBoxColumn20.HeaderText = "Amount"
        Me.DataGridTextBoxColumn20.MappingName = "namt"
        Me.DataGridTextBoxColumn20.NullText = "0"
        Me.DataGridTextBoxColumn20.Width = 150
        '
        'DataGridTextBoxColumn30
        '
        Me.DataGridTextBoxColumn30.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn30.Format = ""
        Me.DataGridTextBoxColumn30.FormatInfo = Nothing
        Me.DataGridTextBoxColumn30.HeaderText = "No of Test"
        Me.DataGridTextBoxColumn30.MappingName = "c"
        Me.DataGridTextBoxColumn30.Width = 150
        '
        'DataGriddrlxe
        '
        Me.DataGriddrlxe.DataGrid = Me.DataGrid1
        Me.DataGriddrlxe.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.TextBoxRefNo, Me.dTextbdate, Me.TextBoxpname, Me.TextBoxLabAmt, Me.TextBoxXRay, Me.TextBoxECG, Me.TextBoxUSG, Me.TextBoxTot})
        Me.DataGriddrlxe.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGriddrlxe.MappingName = "drlxe"
        '
        'TextBoxRefNo
        '
        Me.TextBoxRefNo.Format = ""
        Me.TextBoxRefNo.FormatInfo = Nothing
        Me.TextBoxRefNo.HeaderText = "Ref.No."
        Me.TextBoxRefNo.MappingName = "refno"
        Me.TextBoxRefNo.Width = 110
        '
        'dTextbdate
        '
        Me.dTextbdate.Format = ""
        Me.dTextbdate.FormatInfo = Nothing
        Me.dTextbdate.HeaderText = "Bill Date"
        Me.dTextbdate.MappingName = "bdate"
        Me.dTextbdate.Width = 110
        '
        'TextBoxpname
        '
        Me.TextBoxpname.Format = ""
        Me.TextBoxpname.FormatInfo = Nothing
        Me.TextBoxpname.HeaderText = "Patient Name"
        Me.TextBoxpname.MappingName = "pname"
        Me.TextBoxpname.Width = 220
        '
        'TextBoxLabAmt
        '
        Me.TextBoxLabAmt.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxLabAmt.Format = "#0.00"
        Me.TextBoxLabAmt.FormatInfo = Nothing
        Me.TextBoxLabAmt.HeaderText = "Lab Amt"
        Me.TextBoxLabAmt.MappingName = "lamt"
        Me.TextBoxLabAmt.NullText = "0"
        Me.TextBoxLabAmt.Width = 75
        '
        'TextBoxXRay
        '
        Me.TextBoxXRay.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxXRay.Format = "#0.00"
        Me.TextBoxXRay.FormatInfo = Nothing
        Me.TextBoxXRay.HeaderText = "X-Ray Amt"
        Me.TextBoxXRay.MappingName = "xamt"
        Me.TextBoxXRay.NullText = "0"
        Me.TextBoxXRay.Width = 75
        '
        'TextBoxECG
        '
        Me.TextBoxECG.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxECG.Format = "#0.00"
        Me.TextBoxECG.FormatInfo = Nothing
        Me.TextBoxECG.HeaderText = "ECG Amt"
        Me.TextBoxECG.MappingName = "eamt"
        Me.TextBoxECG.NullText = "0"
        Me.TextBoxECG.Width = 75
        '
        'TextBoxUSG
        '
        Me.TextBoxUSG.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxUSG.Format = "#0.00"
        Me.TextBoxUSG.FormatInfo = Nothing
        Me.TextBoxUSG.HeaderText = "USG"
        Me.TextBoxUSG.MappingName = "scamt"
        Me.TextBoxUSG.Width = 75
        '
        'TextBoxTot
        '
        Me.TextBoxTot.Format = ""
        Me.TextBoxTot.FormatInfo = Nothing
        Me.TextBoxTot.HeaderText = "Total"
        Me.TextBoxTot.MappingName = "totamt"
        Me.TextBoxTot.Width = 75
        '
        'MonthlyStyle1
        '
        Me.MonthlyStyle1.DataGrid = Me.DataGrid1
        Me.MonthlyStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn28, Me.DataGridTextBoxColumn29})
        Me.MonthlyStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.MonthlyStyle1.MappingName = "monthly"
        '
        'DataGridTextBoxColumn28
        '
        Me.DataGridTextBoxColumn28.Format = ""
        Me.DataGridTextBoxColumn28.FormatInfo = Nothing
        Me.DataGridTextBoxColumn28.HeaderText = "Month"
        Me.DataGridTextBoxColumn28.MappingName = "rdate1"
        Me.DataGridTextBoxColumn28.Width = 120
        '
        'DataGridTextBoxColumn29
        '
        Me.DataGridTextBoxColumn29.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.DataGridTextBoxColumn29.Format = "#0.00"
        Me.DataGridTextBoxColumn29.FormatInfo = Nothing
        Me.DataGridTextBoxColumn29.HeaderText = "Net Amount"
        Me.DataGridTextBoxColumn29.MappingName = "namt"
        Me.DataGridTextBoxColumn29.Width = 200
        ' The table styles join the grid once their mapping names are set: Mono refuses a second
        ' style with the same (still empty) mapping name.
        Me.DataGrid1.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.PayRecTableStyle1, Me.TableDrReport, Me.TableDeptReports, Me.DataGridDrDeptReport, Me.DataGriddrlxe, Me.MonthlyStyle1})
        '
        'Dtp1
        '
        Me.Dtp1.CustomFormat = "dd-MMM-yy"
        Me.Dtp1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtp1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dtp1.Location = New System.Drawing.Point(62, 25)
        Me.Dtp1.Name = "Dtp1"
        Me.Dtp1.Size = New System.Drawing.Size(122, 26)
        Me.Dtp1.TabIndex = 4
        Me.Dtp1.Value = New Date(2001, 11, 1, 0, 0, 0, 0)
        '
        'Lab2
        '
        Me.Lab2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab2.ForeColor = System.Drawing.Color.White
        Me.Lab2.Location = New System.Drawing.Point(14, 5)
        Me.Lab2.Name = "Lab2"
        Me.Lab2.Size = New System.Drawing.Size(322, 20)
        Me.Lab2.TabIndex = 3
        Me.Lab2.Text = "Select Date Range"
        '
        'Dtp2
        '
        Me.Dtp2.CustomFormat = "dd-MMM-yy"
        Me.Dtp2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtp2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dtp2.Location = New System.Drawing.Point(226, 25)
        Me.Dtp2.Name = "Dtp2"
        Me.Dtp2.Size = New System.Drawing.Size(122, 26)
        Me.Dtp2.TabIndex = 5
        Me.Dtp2.Value = New Date(2001, 1, 1, 23, 59, 0, 0)
        '
        'LabFoot
        '
        Me.LabFoot.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabFoot.BackColor = System.Drawing.Color.Transparent
        Me.LabFoot.Font = New System.Drawing.Font("Consolas", 11.0!)
        Me.LabFoot.ForeColor = System.Drawing.Color.White
        Me.LabFoot.Location = New System.Drawing.Point(6, 10)
        Me.LabFoot.Name = "LabFoot"
        Me.LabFoot.Size = New System.Drawing.Size(792, 54)
        Me.LabFoot.TabIndex = 1
        Me.LabFoot.Text = "Net Amt: "
        Me.LabFoot.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnOk
        '
        Me.BtnOk.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOk.ForeColor = System.Drawing.Color.White
        Me.BtnOk.Location = New System.Drawing.Point(626, 25)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(101, 27)
        Me.BtnOk.TabIndex = 6
        Me.BtnOk.Text = "OK"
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
        'Prn
        '
        Me.Prn.UseEXDialog = True
        '
        'G3
        '
        Me.G3.BackColor = System.Drawing.Color.DodgerBlue
        Me.G3.Controls.Add(Me.ButExp)
        Me.G3.Controls.Add(Me.BtnPrintD)
        Me.G3.Controls.Add(Me.BtnPrintC)
        Me.G3.Controls.Add(Me.BtnClose)
        Me.G3.Controls.Add(Me.LabFoot)
        Me.G3.Controls.Add(Me.Label26)
        Me.G3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.G3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.G3.Location = New System.Drawing.Point(0, 497)
        Me.G3.Name = "G3"
        Me.G3.Size = New System.Drawing.Size(1168, 70)
        Me.G3.TabIndex = 9
        Me.G3.TabStop = False
        '
        'ButExp
        '
        Me.ButExp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButExp.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButExp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButExp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButExp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButExp.Location = New System.Drawing.Point(804, 21)
        Me.ButExp.Name = "ButExp"
        Me.ButExp.Size = New System.Drawing.Size(87, 33)
        Me.ButExp.TabIndex = 8
        Me.ButExp.Text = "Export"
        Me.ButExp.Visible = False
        '
        'BtnPrintD
        '
        Me.BtnPrintD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrintD.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnPrintD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrintD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrintD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnPrintD.Location = New System.Drawing.Point(894, 21)
        Me.BtnPrintD.Name = "BtnPrintD"
        Me.BtnPrintD.Size = New System.Drawing.Size(87, 33)
        Me.BtnPrintD.TabIndex = 3
        Me.BtnPrintD.Text = "Print D"
        '
        'BtnPrintC
        '
        Me.BtnPrintC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrintC.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnPrintC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrintC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrintC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnPrintC.Location = New System.Drawing.Point(984, 21)
        Me.BtnPrintC.Name = "BtnPrintC"
        Me.BtnPrintC.Size = New System.Drawing.Size(87, 33)
        Me.BtnPrintC.TabIndex = 2
        Me.BtnPrintC.Text = "Print C"
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnClose.Location = New System.Drawing.Point(1074, 21)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(87, 33)
        Me.BtnClose.TabIndex = 0
        Me.BtnClose.Text = "Close"
        '
        'Label26
        '
        Me.Label26.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(-21, 2)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(1259, 2)
        Me.Label26.TabIndex = 108
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(6, 23)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(235, 22)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.Text = "TYPE HERE TO SEARCH ..."
        '
        'List1
        '
        Me.List1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.List1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.FormattingEnabled = True
        Me.List1.ItemHeight = 20
        Me.List1.Location = New System.Drawing.Point(4, 47)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(236, 384)
        Me.List1.TabIndex = 2
        '
        'Label25
        '
        Me.Label25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(-125, 60)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(1294, 2)
        Me.Label25.TabIndex = 106
        '
        'Label17
        '
        Me.Label17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label17.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(894, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(289, 43)
        Me.Label17.TabIndex = 107
        Me.Label17.Text = "Reports- Billing"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lab1
        '
        Me.Lab1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lab1.BackColor = System.Drawing.Color.SteelBlue
        Me.Lab1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab1.ForeColor = System.Drawing.Color.White
        Me.Lab1.Location = New System.Drawing.Point(3, 2)
        Me.Lab1.Name = "Lab1"
        Me.Lab1.Size = New System.Drawing.Size(239, 20)
        Me.Lab1.TabIndex = 7
        Me.Lab1.Text = "Select A Supplier "
        Me.Lab1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.DataGrid1)
        Me.Panel2.Controls.Add(Me.DgvBillDetails)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(244, 64)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(924, 433)
        Me.Panel2.TabIndex = 108
        '
        'DgvBillDetails
        '
        Me.DgvBillDetails.AllowUserToAddRows = False
        Me.DgvBillDetails.AllowUserToDeleteRows = False
        Me.DgvBillDetails.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Lavender
        Me.DgvBillDetails.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DgvBillDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvBillDetails.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.DgvBillDetails.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DgvBillDetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DgvBillDetails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvBillDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvBillDetails.ColumnHeadersHeight = 30
        Me.DgvBillDetails.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.PAGE, Me.PGender, Me.DataGridViewTextBoxColumn5, Me.tamt, Me.damt, Me.DataGridViewTextBoxColumn6, Me.PAmt1, Me.BAmt1, Me.Bank_amt, Me.CashAmt, Me.billed_user, Me.can_note})
        Me.DgvBillDetails.EnableHeadersVisualStyles = False
        Me.DgvBillDetails.Location = New System.Drawing.Point(2, 2)
        Me.DgvBillDetails.Name = "DgvBillDetails"
        Me.DgvBillDetails.RowHeadersVisible = False
        Me.DgvBillDetails.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvBillDetails.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.LightSlateGray
        Me.DgvBillDetails.RowTemplate.Height = 30
        Me.DgvBillDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvBillDetails.Size = New System.Drawing.Size(921, 431)
        Me.DgvBillDetails.TabIndex = 3
        Me.DgvBillDetails.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "refno"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Ref.No."
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 80
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "rdate"
        DataGridViewCellStyle2.Format = "dd-MMM-yy"
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn2.HeaderText = "Ref.Date"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 90
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "pname"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Patient Name"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 190
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "paddr"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Mobile No"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'PAGE
        '
        Me.PAGE.DataPropertyName = "page"
        Me.PAGE.HeaderText = "Age"
        Me.PAGE.Name = "PAGE"
        Me.PAGE.ReadOnly = True
        Me.PAGE.Width = 60
        '
        'PGender
        '
        Me.PGender.DataPropertyName = "psex"
        Me.PGender.HeaderText = "Gender"
        Me.PGender.Name = "PGender"
        Me.PGender.ReadOnly = True
        Me.PGender.Width = 60
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "dname"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Ref. By"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 190
        '
        'tamt
        '
        Me.tamt.DataPropertyName = "tamt"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "##,##0.00"
        DataGridViewCellStyle3.NullValue = "0"
        Me.tamt.DefaultCellStyle = DataGridViewCellStyle3
        Me.tamt.HeaderText = "Total"
        Me.tamt.Name = "tamt"
        Me.tamt.ReadOnly = True
        Me.tamt.Width = 80
        '
        'damt
        '
        Me.damt.DataPropertyName = "damt"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "##,##0.00"
        DataGridViewCellStyle4.NullValue = "0"
        Me.damt.DefaultCellStyle = DataGridViewCellStyle4
        Me.damt.HeaderText = "Discount"
        Me.damt.Name = "damt"
        Me.damt.ReadOnly = True
        Me.damt.Width = 60
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "namt"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "##,##0.00"
        DataGridViewCellStyle5.NullValue = "0"
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn6.HeaderText = "Net Amt"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 80
        '
        'PAmt1
        '
        Me.PAmt1.DataPropertyName = "paid_amt"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "##,##0.00"
        Me.PAmt1.DefaultCellStyle = DataGridViewCellStyle6
        Me.PAmt1.HeaderText = "Paid"
        Me.PAmt1.Name = "PAmt1"
        Me.PAmt1.ReadOnly = True
        Me.PAmt1.Width = 80
        '
        'BAmt1
        '
        Me.BAmt1.DataPropertyName = "bamt"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "##,##0.00"
        DataGridViewCellStyle7.NullValue = "0"
        Me.BAmt1.DefaultCellStyle = DataGridViewCellStyle7
        Me.BAmt1.HeaderText = "Balance"
        Me.BAmt1.Name = "BAmt1"
        Me.BAmt1.ReadOnly = True
        Me.BAmt1.Width = 60
        '
        'Bank_amt
        '
        Me.Bank_amt.DataPropertyName = "bank_amt"
        Me.Bank_amt.HeaderText = "Bank"
        Me.Bank_amt.Name = "Bank_amt"
        Me.Bank_amt.ReadOnly = True
        '
        'CashAmt
        '
        Me.CashAmt.DataPropertyName = "pamt"
        Me.CashAmt.HeaderText = "Cash"
        Me.CashAmt.Name = "CashAmt"
        Me.CashAmt.ReadOnly = True
        '
        'billed_user
        '
        Me.billed_user.DataPropertyName = "scode"
        Me.billed_user.HeaderText = "Billed By"
        Me.billed_user.Name = "billed_user"
        Me.billed_user.ReadOnly = True
        '
        'can_note
        '
        Me.can_note.DataPropertyName = "can_note"
        Me.can_note.HeaderText = "can_note"
        Me.can_note.Name = "can_note"
        Me.can_note.ReadOnly = True
        Me.can_note.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DodgerBlue
        Me.Panel3.Controls.Add(Me.LabFilter)
        Me.Panel3.Controls.Add(Me.CmbFilter)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.BtnOk)
        Me.Panel3.Controls.Add(Me.Dtp2)
        Me.Panel3.Controls.Add(Me.Dtp1)
        Me.Panel3.Controls.Add(Me.Lab2)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1168, 64)
        Me.Panel3.TabIndex = 109
        '
        'LabFilter
        '
        Me.LabFilter.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabFilter.ForeColor = System.Drawing.Color.White
        Me.LabFilter.Location = New System.Drawing.Point(368, 7)
        Me.LabFilter.Name = "LabFilter"
        Me.LabFilter.Size = New System.Drawing.Size(240, 20)
        Me.LabFilter.TabIndex = 111
        Me.LabFilter.Text = "Select Filter Type"
        '
        'CmbFilter
        '
        Me.CmbFilter.BackColor = System.Drawing.Color.White
        Me.CmbFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbFilter.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.CmbFilter.FormattingEnabled = True
        Me.CmbFilter.Location = New System.Drawing.Point(372, 26)
        Me.CmbFilter.Name = "CmbFilter"
        Me.CmbFilter.Size = New System.Drawing.Size(236, 25)
        Me.CmbFilter.TabIndex = 108
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(14, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 21)
        Me.Label2.TabIndex = 110
        Me.Label2.Text = "From"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(200, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 21)
        Me.Label1.TabIndex = 109
        Me.Label1.Text = "To"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Azure
        Me.Panel1.Controls.Add(Me.List1)
        Me.Panel1.Controls.Add(Me.Lab1)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(244, 433)
        Me.Panel1.TabIndex = 8
        '
        'FrmReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.ClientSize = New System.Drawing.Size(1168, 567)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.G3)
        Me.Controls.Add(Me.Panel3)
        Me.Name = "FrmReports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Receipt View and Delete"
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.G3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.DgvBillDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PayRecTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents SlipNoBoxColumn40 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents aDateBoxColumn41 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents scodeBoxColumn42 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents CnameBoxColumn43 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents SNameTextBoxColumn47 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents RamtBoxColumn44 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents PAMtTextBoxColumn47 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents pmodeBoxColumn45 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents pnameBoxColumn46 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents pdateBoxColumn47 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents pdescBoxColumn48 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents TableDrReport As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn2 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn17 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn3 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn4 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn5 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn6 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn7 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn13 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn14 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn15 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn16 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn18 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn21 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents TableDeptReports As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents ClmRefNo As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn9 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn22 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn10 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn24 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn23 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn11 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn27 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn12 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn25 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn26 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridDrDeptReport As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn19 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn20 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGriddrlxe As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents TextBoxRefNo As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dTextbdate As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents TextBoxpname As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents TextBoxLabAmt As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents TextBoxXRay As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents TextBoxECG As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents TextBoxTot As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Lab2 As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents PDlg As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Prn As System.Windows.Forms.PrintDialog
    Friend WithEvents PDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents G3 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnPrintD As System.Windows.Forms.Button
    Friend WithEvents BtnPrintC As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
