<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPatVisit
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
        Me.TxtSearch = New System.Windows.Forms.TextBox()
        Me.DgvPatient = New System.Windows.Forms.DataGridView()
        Me.PatId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PatName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PatMobile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PatAge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PatAgeType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PatSex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvVisit = New System.Windows.Forms.DataGridView()
        Me.VisDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VisNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VisDr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VisAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VisPaid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VisBal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.DgvPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvVisit, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label2.Location = New System.Drawing.Point(402, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Visits"
        '
        'TxtSearch
        '
        Me.TxtSearch.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSearch.Location = New System.Drawing.Point(12, 40)
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Size = New System.Drawing.Size(378, 26)
        Me.TxtSearch.TabIndex = 2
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
        Me.DgvPatient.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PatId, Me.PatName, Me.PatMobile, Me.PatAge, Me.PatAgeType, Me.PatSex})
        Me.DgvPatient.EnableHeadersVisualStyles = False
        Me.DgvPatient.Location = New System.Drawing.Point(12, 75)
        Me.DgvPatient.MultiSelect = False
        Me.DgvPatient.Name = "DgvPatient"
        Me.DgvPatient.ReadOnly = True
        Me.DgvPatient.RowHeadersVisible = False
        Me.DgvPatient.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvPatient.Size = New System.Drawing.Size(378, 394)
        Me.DgvPatient.TabIndex = 3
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
        Me.PatName.Width = 150
        '
        'PatMobile
        '
        Me.PatMobile.DataPropertyName = "pphone"
        Me.PatMobile.HeaderText = "Mobile No"
        Me.PatMobile.Name = "PatMobile"
        Me.PatMobile.ReadOnly = True
        Me.PatMobile.Width = 100
        '
        'PatAge
        '
        Me.PatAge.DataPropertyName = "page"
        Me.PatAge.HeaderText = "Age"
        Me.PatAge.Name = "PatAge"
        Me.PatAge.ReadOnly = True
        Me.PatAge.Width = 40
        '
        'PatAgeType
        '
        Me.PatAgeType.DataPropertyName = "age_type"
        Me.PatAgeType.HeaderText = ""
        Me.PatAgeType.Name = "PatAgeType"
        Me.PatAgeType.ReadOnly = True
        Me.PatAgeType.Width = 50
        '
        'PatSex
        '
        Me.PatSex.DataPropertyName = "psex"
        Me.PatSex.HeaderText = "Sex"
        Me.PatSex.Name = "PatSex"
        Me.PatSex.ReadOnly = True
        Me.PatSex.Width = 55
        '
        'DgvVisit
        '
        Me.DgvVisit.AllowUserToAddRows = False
        Me.DgvVisit.AllowUserToDeleteRows = False
        Me.DgvVisit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvVisit.BackgroundColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvVisit.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DgvVisit.ColumnHeadersHeight = 25
        Me.DgvVisit.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.VisDate, Me.VisNo, Me.VisDr, Me.VisAmt, Me.VisPaid, Me.VisBal})
        Me.DgvVisit.EnableHeadersVisualStyles = False
        Me.DgvVisit.Location = New System.Drawing.Point(402, 40)
        Me.DgvVisit.MultiSelect = False
        Me.DgvVisit.Name = "DgvVisit"
        Me.DgvVisit.ReadOnly = True
        Me.DgvVisit.RowHeadersVisible = False
        Me.DgvVisit.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvVisit.Size = New System.Drawing.Size(486, 429)
        Me.DgvVisit.TabIndex = 4
        '
        'VisDate
        '
        Me.VisDate.DataPropertyName = "rdate"
        DataGridViewCellStyle3.Format = "dd-MMM-yyyy hh:mm tt"
        Me.VisDate.DefaultCellStyle = DataGridViewCellStyle3
        Me.VisDate.HeaderText = "Date"
        Me.VisDate.Name = "VisDate"
        Me.VisDate.ReadOnly = True
        Me.VisDate.Width = 140
        '
        'VisNo
        '
        Me.VisNo.DataPropertyName = "refno"
        Me.VisNo.HeaderText = "Ref. No."
        Me.VisNo.Name = "VisNo"
        Me.VisNo.ReadOnly = True
        Me.VisNo.Width = 80
        '
        'VisDr
        '
        Me.VisDr.DataPropertyName = "dname"
        Me.VisDr.HeaderText = "Doctor"
        Me.VisDr.Name = "VisDr"
        Me.VisDr.ReadOnly = True
        Me.VisDr.Width = 110
        '
        'VisAmt
        '
        Me.VisAmt.DataPropertyName = "namt"
        DataGridViewCellStyle4.Format = "#0.00"
        Me.VisAmt.DefaultCellStyle = DataGridViewCellStyle4
        Me.VisAmt.HeaderText = "Amount"
        Me.VisAmt.Name = "VisAmt"
        Me.VisAmt.ReadOnly = True
        Me.VisAmt.Width = 60
        '
        'VisPaid
        '
        Me.VisPaid.DataPropertyName = "paid"
        DataGridViewCellStyle5.Format = "#0.00"
        Me.VisPaid.DefaultCellStyle = DataGridViewCellStyle5
        Me.VisPaid.HeaderText = "Paid"
        Me.VisPaid.Name = "VisPaid"
        Me.VisPaid.ReadOnly = True
        Me.VisPaid.Width = 60
        '
        'VisBal
        '
        Me.VisBal.DataPropertyName = "bamt"
        DataGridViewCellStyle6.Format = "#0.00"
        Me.VisBal.DefaultCellStyle = DataGridViewCellStyle6
        Me.VisBal.HeaderText = "Balance"
        Me.VisBal.Name = "VisBal"
        Me.VisBal.ReadOnly = True
        Me.VisBal.Width = 60
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.Location = New System.Drawing.Point(785, 480)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(103, 29)
        Me.BtnClose.TabIndex = 5
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'FrmPatVisit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(900, 520)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.DgvVisit)
        Me.Controls.Add(Me.DgvPatient)
        Me.Controls.Add(Me.TxtSearch)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FrmPatVisit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Patient Visit History"
        CType(Me.DgvPatient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvVisit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents DgvPatient As System.Windows.Forms.DataGridView
    Friend WithEvents PatId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PatName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PatMobile As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PatAge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PatAgeType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PatSex As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DgvVisit As System.Windows.Forms.DataGridView
    Friend WithEvents VisDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VisNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VisDr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VisAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VisPaid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VisBal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
