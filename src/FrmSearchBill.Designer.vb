<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSearchBill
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabMsg = New System.Windows.Forms.Label()
        Me.Dgv1 = New System.Windows.Forms.DataGridView()
        Me.RefNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PatName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MobileNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OtheDetails = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.patid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CmbSearchOn = New System.Windows.Forms.ComboBox()
        Me.Dtp2 = New System.Windows.Forms.DateTimePicker()
        Me.Dtp1 = New System.Windows.Forms.DateTimePicker()
        Me.Lab2 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Lb2 = New System.Windows.Forms.Label()
        Me.Tb2 = New CtrlLib.NumText()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabMsg)
        Me.GroupBox1.Controls.Add(Me.Dgv1)
        Me.GroupBox1.Controls.Add(Me.CmbSearchOn)
        Me.GroupBox1.Controls.Add(Me.Dtp2)
        Me.GroupBox1.Controls.Add(Me.Dtp1)
        Me.GroupBox1.Controls.Add(Me.Lab2)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Lb2)
        Me.GroupBox1.Controls.Add(Me.Tb2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(659, 489)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'LabMsg
        '
        Me.LabMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabMsg.Location = New System.Drawing.Point(8, 462)
        Me.LabMsg.Name = "LabMsg"
        Me.LabMsg.Size = New System.Drawing.Size(169, 17)
        Me.LabMsg.TabIndex = 17
        Me.LabMsg.Text = "Search On"
        '
        'Dgv1
        '
        Me.Dgv1.AllowUserToAddRows = False
        Me.Dgv1.AllowUserToDeleteRows = False
        Me.Dgv1.AllowUserToResizeRows = False
        Me.Dgv1.BackgroundColor = System.Drawing.Color.White
        Me.Dgv1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Dgv1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgv1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Dgv1.ColumnHeadersHeight = 25
        Me.Dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RefNo, Me.PatName, Me.MobileNo, Me.OtheDetails, Me.patid})
        Me.Dgv1.EnableHeadersVisualStyles = False
        Me.Dgv1.Location = New System.Drawing.Point(5, 66)
        Me.Dgv1.Name = "Dgv1"
        Me.Dgv1.RowHeadersVisible = False
        Me.Dgv1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Dgv1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.DodgerBlue
        Me.Dgv1.RowTemplate.Height = 28
        Me.Dgv1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dgv1.Size = New System.Drawing.Size(648, 382)
        Me.Dgv1.TabIndex = 16
        '
        'RefNo
        '
        Me.RefNo.DataPropertyName = "refno"
        Me.RefNo.HeaderText = "Ref.No"
        Me.RefNo.Name = "RefNo"
        Me.RefNo.ReadOnly = True
        Me.RefNo.Width = 130
        '
        'PatName
        '
        Me.PatName.DataPropertyName = "pname"
        Me.PatName.HeaderText = "Customer Name"
        Me.PatName.Name = "PatName"
        Me.PatName.ReadOnly = True
        Me.PatName.Width = 330
        '
        'MobileNo
        '
        Me.MobileNo.DataPropertyName = "paddr"
        Me.MobileNo.HeaderText = "Mobile No"
        Me.MobileNo.Name = "MobileNo"
        Me.MobileNo.ReadOnly = True
        Me.MobileNo.Width = 140
        '
        'OtheDetails
        '
        Me.OtheDetails.DataPropertyName = "det"
        Me.OtheDetails.HeaderText = "Other Details"
        Me.OtheDetails.Name = "OtheDetails"
        Me.OtheDetails.ReadOnly = True
        Me.OtheDetails.Width = 200
        '
        'patid
        '
        Me.patid.DataPropertyName = "pid"
        Me.patid.HeaderText = "Patient ID"
        Me.patid.Name = "patid"
        Me.patid.ReadOnly = True
        '
        'CmbSearchOn
        '
        Me.CmbSearchOn.BackColor = System.Drawing.Color.White
        Me.CmbSearchOn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSearchOn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbSearchOn.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSearchOn.FormattingEnabled = True
        Me.CmbSearchOn.Items.AddRange(New Object() {"Mobile No", "Ref. No", "Patient Name"})
        Me.CmbSearchOn.Location = New System.Drawing.Point(322, 36)
        Me.CmbSearchOn.Margin = New System.Windows.Forms.Padding(1)
        Me.CmbSearchOn.Name = "CmbSearchOn"
        Me.CmbSearchOn.Size = New System.Drawing.Size(161, 27)
        Me.CmbSearchOn.TabIndex = 14
        '
        'Dtp2
        '
        Me.Dtp2.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtp2.CustomFormat = "dd-MMM-yyyy"
        Me.Dtp2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtp2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dtp2.Location = New System.Drawing.Point(178, 35)
        Me.Dtp2.Name = "Dtp2"
        Me.Dtp2.Size = New System.Drawing.Size(137, 27)
        Me.Dtp2.TabIndex = 12
        Me.Dtp2.Value = New Date(2001, 1, 1, 0, 50, 41, 861)
        '
        'Dtp1
        '
        Me.Dtp1.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtp1.CustomFormat = "dd-MMM-yyyy"
        Me.Dtp1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtp1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dtp1.Location = New System.Drawing.Point(6, 35)
        Me.Dtp1.Name = "Dtp1"
        Me.Dtp1.Size = New System.Drawing.Size(137, 27)
        Me.Dtp1.TabIndex = 11
        Me.Dtp1.Value = New Date(2001, 1, 1, 0, 50, 41, 861)
        '
        'Lab2
        '
        Me.Lab2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab2.Location = New System.Drawing.Point(3, 15)
        Me.Lab2.Name = "Lab2"
        Me.Lab2.Size = New System.Drawing.Size(223, 18)
        Me.Lab2.TabIndex = 10
        Me.Lab2.Text = "Dates Between"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Silver
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(561, 455)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(95, 27)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Silver
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(463, 455)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(95, 27)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Lb2
        '
        Me.Lb2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lb2.Location = New System.Drawing.Point(487, 16)
        Me.Lb2.Name = "Lb2"
        Me.Lb2.Size = New System.Drawing.Size(161, 17)
        Me.Lb2.TabIndex = 7
        Me.Lb2.Text = "Patient Name"
        '
        'Tb2
        '
        Me.Tb2.ContentType = CtrlLib.TextType.All
        Me.Tb2.FocusColor = System.Drawing.Color.Empty
        Me.Tb2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb2.GetKeyPress = True
        Me.Tb2.Location = New System.Drawing.Point(487, 36)
        Me.Tb2.Name = "Tb2"
        Me.Tb2.NextControl = Nothing
        Me.Tb2.Size = New System.Drawing.Size(165, 27)
        Me.Tb2.TabIndex = 1
        Me.Tb2.TextChangeMessage = Nothing
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(144, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 21)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "and "
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(318, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(169, 21)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Search On"
        '
        'FrmSearchBill
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(666, 487)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSearchBill"
        Me.Text = "Search"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Lb2 As System.Windows.Forms.Label
    Friend WithEvents Tb2 As CtrlLib.NumText
    Friend WithEvents Dtp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dtp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lab2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbSearchOn As System.Windows.Forms.ComboBox
    Friend WithEvents Dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents LabMsg As System.Windows.Forms.Label
    Friend WithEvents RefNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PatName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MobileNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtheDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents patid As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
