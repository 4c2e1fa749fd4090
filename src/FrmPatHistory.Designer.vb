<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPatHistory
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtSearch = New System.Windows.Forms.TextBox()
        Me.DgvPatient = New System.Windows.Forms.DataGridView()
        Me.PatId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PatName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PatMobile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PatBills = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvBill = New System.Windows.Forms.DataGridView()
        Me.BillDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BillNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BillDr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BillAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvResult = New System.Windows.Forms.DataGridView()
        Me.ResDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResTest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResNormal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.DgvPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvBill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Mobile No / Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(362, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Bills"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(362, 212)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Tests and Results"
        '
        'TxtSearch
        '
        Me.TxtSearch.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSearch.Location = New System.Drawing.Point(12, 40)
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Size = New System.Drawing.Size(338, 26)
        Me.TxtSearch.TabIndex = 3
        '
        'DgvPatient
        '
        Me.DgvPatient.AllowUserToAddRows = False
        Me.DgvPatient.AllowUserToDeleteRows = False
        Me.DgvPatient.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.DgvPatient.BackgroundColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPatient.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvPatient.ColumnHeadersHeight = 25
        Me.DgvPatient.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PatId, Me.PatName, Me.PatMobile, Me.PatBills})
        Me.DgvPatient.EnableHeadersVisualStyles = False
        Me.DgvPatient.Location = New System.Drawing.Point(12, 75)
        Me.DgvPatient.MultiSelect = False
        Me.DgvPatient.Name = "DgvPatient"
        Me.DgvPatient.ReadOnly = True
        Me.DgvPatient.RowHeadersVisible = False
        Me.DgvPatient.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvPatient.Size = New System.Drawing.Size(338, 434)
        Me.DgvPatient.TabIndex = 4
        '
        'PatId
        '
        Me.PatId.DataPropertyName = "pid"
        Me.PatId.HeaderText = "Id"
        Me.PatId.Name = "PatId"
        Me.PatId.ReadOnly = True
        Me.PatId.Visible = False
        '
        'PatName
        '
        Me.PatName.DataPropertyName = "pname"
        Me.PatName.HeaderText = "Patient"
        Me.PatName.Name = "PatName"
        Me.PatName.ReadOnly = True
        Me.PatName.Width = 170
        '
        'PatMobile
        '
        Me.PatMobile.DataPropertyName = "paddr"
        Me.PatMobile.HeaderText = "Mobile No"
        Me.PatMobile.Name = "PatMobile"
        Me.PatMobile.ReadOnly = True
        Me.PatMobile.Width = 105
        '
        'PatBills
        '
        Me.PatBills.DataPropertyName = "bills"
        Me.PatBills.HeaderText = "Bills"
        Me.PatBills.Name = "PatBills"
        Me.PatBills.ReadOnly = True
        Me.PatBills.Width = 50
        '
        'DgvBill
        '
        Me.DgvBill.AllowUserToAddRows = False
        Me.DgvBill.AllowUserToDeleteRows = False
        Me.DgvBill.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvBill.BackgroundColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvBill.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DgvBill.ColumnHeadersHeight = 25
        Me.DgvBill.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BillDate, Me.BillNo, Me.BillDr, Me.BillAmt})
        Me.DgvBill.EnableHeadersVisualStyles = False
        Me.DgvBill.Location = New System.Drawing.Point(362, 40)
        Me.DgvBill.MultiSelect = False
        Me.DgvBill.Name = "DgvBill"
        Me.DgvBill.ReadOnly = True
        Me.DgvBill.RowHeadersVisible = False
        Me.DgvBill.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvBill.Size = New System.Drawing.Size(586, 160)
        Me.DgvBill.TabIndex = 5
        '
        'BillDate
        '
        Me.BillDate.DataPropertyName = "rdate"
        DataGridViewCellStyle3.Format = "dd-MMM-yyyy hh:mm tt"
        Me.BillDate.DefaultCellStyle = DataGridViewCellStyle3
        Me.BillDate.HeaderText = "Date"
        Me.BillDate.Name = "BillDate"
        Me.BillDate.ReadOnly = True
        Me.BillDate.Width = 150
        '
        'BillNo
        '
        Me.BillNo.DataPropertyName = "refno"
        Me.BillNo.HeaderText = "Ref. No."
        Me.BillNo.Name = "BillNo"
        Me.BillNo.ReadOnly = True
        Me.BillNo.Width = 100
        '
        'BillDr
        '
        Me.BillDr.DataPropertyName = "dname"
        Me.BillDr.HeaderText = "Doctor"
        Me.BillDr.Name = "BillDr"
        Me.BillDr.ReadOnly = True
        Me.BillDr.Width = 220
        '
        'BillAmt
        '
        Me.BillAmt.DataPropertyName = "namt"
        DataGridViewCellStyle4.Format = "#0.00"
        Me.BillAmt.DefaultCellStyle = DataGridViewCellStyle4
        Me.BillAmt.HeaderText = "Amount"
        Me.BillAmt.Name = "BillAmt"
        Me.BillAmt.ReadOnly = True
        Me.BillAmt.Width = 90
        '
        'DgvResult
        '
        Me.DgvResult.AllowUserToAddRows = False
        Me.DgvResult.AllowUserToDeleteRows = False
        Me.DgvResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvResult.BackgroundColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvResult.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DgvResult.ColumnHeadersHeight = 25
        Me.DgvResult.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ResDate, Me.ResNo, Me.ResTest, Me.ResItem, Me.ResValue, Me.ResUnit, Me.ResNormal})
        Me.DgvResult.EnableHeadersVisualStyles = False
        Me.DgvResult.Location = New System.Drawing.Point(362, 235)
        Me.DgvResult.MultiSelect = False
        Me.DgvResult.Name = "DgvResult"
        Me.DgvResult.ReadOnly = True
        Me.DgvResult.RowHeadersVisible = False
        Me.DgvResult.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvResult.Size = New System.Drawing.Size(586, 274)
        Me.DgvResult.TabIndex = 6
        '
        'ResDate
        '
        Me.ResDate.DataPropertyName = "rdate"
        DataGridViewCellStyle6.Format = "dd-MMM-yy"
        Me.ResDate.DefaultCellStyle = DataGridViewCellStyle6
        Me.ResDate.HeaderText = "Date"
        Me.ResDate.Name = "ResDate"
        Me.ResDate.ReadOnly = True
        Me.ResDate.Width = 80
        '
        'ResNo
        '
        Me.ResNo.DataPropertyName = "billno"
        Me.ResNo.HeaderText = "Ref. No."
        Me.ResNo.Name = "ResNo"
        Me.ResNo.ReadOnly = True
        Me.ResNo.Width = 70
        '
        'ResTest
        '
        Me.ResTest.DataPropertyName = "iname"
        Me.ResTest.HeaderText = "Test"
        Me.ResTest.Name = "ResTest"
        Me.ResTest.ReadOnly = True
        Me.ResTest.Width = 120
        '
        'ResItem
        '
        Me.ResItem.DataPropertyName = "tname"
        Me.ResItem.HeaderText = "Parameter"
        Me.ResItem.Name = "ResItem"
        Me.ResItem.ReadOnly = True
        Me.ResItem.Width = 120
        '
        'ResValue
        '
        Me.ResValue.DataPropertyName = "tresult"
        Me.ResValue.HeaderText = "Result"
        Me.ResValue.Name = "ResValue"
        Me.ResValue.ReadOnly = True
        Me.ResValue.Width = 80
        '
        'ResUnit
        '
        Me.ResUnit.DataPropertyName = "munit"
        Me.ResUnit.HeaderText = "Unit"
        Me.ResUnit.Name = "ResUnit"
        Me.ResUnit.ReadOnly = True
        Me.ResUnit.Width = 50
        '
        'ResNormal
        '
        Me.ResNormal.DataPropertyName = "nvalues"
        Me.ResNormal.HeaderText = "Normal Value"
        Me.ResNormal.Name = "ResNormal"
        Me.ResNormal.ReadOnly = True
        Me.ResNormal.Width = 100
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.Location = New System.Drawing.Point(845, 520)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(103, 29)
        Me.BtnClose.TabIndex = 7
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'FrmPatHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(960, 560)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.DgvResult)
        Me.Controls.Add(Me.DgvBill)
        Me.Controls.Add(Me.DgvPatient)
        Me.Controls.Add(Me.TxtSearch)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FrmPatHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Patient History"
        CType(Me.DgvPatient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvBill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents DgvPatient As System.Windows.Forms.DataGridView
    Friend WithEvents PatId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PatName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PatMobile As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PatBills As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DgvBill As System.Windows.Forms.DataGridView
    Friend WithEvents BillDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillDr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DgvResult As System.Windows.Forms.DataGridView
    Friend WithEvents ResDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ResNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ResTest As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ResItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ResValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ResUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ResNormal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
