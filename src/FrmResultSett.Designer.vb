<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmResultSett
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
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TxtMF3 = New System.Windows.Forms.TextBox()
        Me.TxtMF2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtMFTop = New System.Windows.Forms.TextBox()
        Me.TxtMFLeft = New System.Windows.Forms.TextBox()
        Me.TxtMF1 = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtBFTop = New System.Windows.Forms.TextBox()
        Me.TxtBFLeft = New System.Windows.Forms.TextBox()
        Me.TxtBF = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtFHeight = New System.Windows.Forms.TextBox()
        Me.TxtHHeight = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TxtRF3 = New System.Windows.Forms.TextBox()
        Me.TxtRF2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtRFTop = New System.Windows.Forms.TextBox()
        Me.TxtRFLeft = New System.Windows.Forms.TextBox()
        Me.TxtRF1 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.BtnDel = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(-3, 415)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(318, 3)
        Me.Label12.TabIndex = 125
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.tit2
        Me.PictureBox1.Location = New System.Drawing.Point(240, 414)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(241, 57)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 124
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Location = New System.Drawing.Point(-2, 56)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(896, 360)
        Me.Panel1.TabIndex = 123
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TxtMF3)
        Me.GroupBox2.Controls.Add(Me.TxtMF2)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TxtMFTop)
        Me.GroupBox2.Controls.Add(Me.TxtMFLeft)
        Me.GroupBox2.Controls.Add(Me.TxtMF1)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 11)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(235, 189)
        Me.GroupBox2.TabIndex = 115
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Middle Footer"
        '
        'TxtMF3
        '
        Me.TxtMF3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMF3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMF3.Location = New System.Drawing.Point(10, 101)
        Me.TxtMF3.MaxLength = 100
        Me.TxtMF3.Multiline = True
        Me.TxtMF3.Name = "TxtMF3"
        Me.TxtMF3.Size = New System.Drawing.Size(213, 25)
        Me.TxtMF3.TabIndex = 116
        '
        'TxtMF2
        '
        Me.TxtMF2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMF2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMF2.Location = New System.Drawing.Point(10, 64)
        Me.TxtMF2.MaxLength = 100
        Me.TxtMF2.Multiline = True
        Me.TxtMF2.Name = "TxtMF2"
        Me.TxtMF2.Size = New System.Drawing.Size(213, 25)
        Me.TxtMF2.TabIndex = 115
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 149)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 17)
        Me.Label4.TabIndex = 114
        Me.Label4.Text = "Left"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(125, 149)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 17)
        Me.Label3.TabIndex = 113
        Me.Label3.Text = "Top"
        '
        'TxtMFTop
        '
        Me.TxtMFTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMFTop.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMFTop.Location = New System.Drawing.Point(156, 141)
        Me.TxtMFTop.Name = "TxtMFTop"
        Me.TxtMFTop.Size = New System.Drawing.Size(67, 25)
        Me.TxtMFTop.TabIndex = 112
        '
        'TxtMFLeft
        '
        Me.TxtMFLeft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMFLeft.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMFLeft.Location = New System.Drawing.Point(46, 141)
        Me.TxtMFLeft.Name = "TxtMFLeft"
        Me.TxtMFLeft.Size = New System.Drawing.Size(67, 25)
        Me.TxtMFLeft.TabIndex = 111
        '
        'TxtMF1
        '
        Me.TxtMF1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMF1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMF1.Location = New System.Drawing.Point(10, 26)
        Me.TxtMF1.MaxLength = 50
        Me.TxtMF1.Multiline = True
        Me.TxtMF1.Name = "TxtMF1"
        Me.TxtMF1.Size = New System.Drawing.Size(213, 25)
        Me.TxtMF1.TabIndex = 102
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.TxtBFTop)
        Me.GroupBox4.Controls.Add(Me.TxtBFLeft)
        Me.GroupBox4.Controls.Add(Me.TxtBF)
        Me.GroupBox4.Location = New System.Drawing.Point(14, 224)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(483, 117)
        Me.GroupBox4.TabIndex = 116
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Bottom Footer"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 17)
        Me.Label2.TabIndex = 114
        Me.Label2.Text = "Left"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(360, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 17)
        Me.Label6.TabIndex = 113
        Me.Label6.Text = "Top"
        '
        'TxtBFTop
        '
        Me.TxtBFTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBFTop.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBFTop.Location = New System.Drawing.Point(396, 74)
        Me.TxtBFTop.Name = "TxtBFTop"
        Me.TxtBFTop.Size = New System.Drawing.Size(68, 25)
        Me.TxtBFTop.TabIndex = 112
        '
        'TxtBFLeft
        '
        Me.TxtBFLeft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBFLeft.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBFLeft.Location = New System.Drawing.Point(53, 73)
        Me.TxtBFLeft.Name = "TxtBFLeft"
        Me.TxtBFLeft.Size = New System.Drawing.Size(67, 25)
        Me.TxtBFLeft.TabIndex = 111
        '
        'TxtBF
        '
        Me.TxtBF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBF.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBF.Location = New System.Drawing.Point(9, 31)
        Me.TxtBF.Multiline = True
        Me.TxtBF.Name = "TxtBF"
        Me.TxtBF.Size = New System.Drawing.Size(455, 27)
        Me.TxtBF.TabIndex = 102
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.TxtFHeight)
        Me.GroupBox5.Controls.Add(Me.TxtHHeight)
        Me.GroupBox5.Location = New System.Drawing.Point(539, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(303, 94)
        Me.GroupBox5.TabIndex = 118
        Me.GroupBox5.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(20, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 17)
        Me.Label7.TabIndex = 114
        Me.Label7.Text = "Header Height"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(19, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 17)
        Me.Label8.TabIndex = 113
        Me.Label8.Text = "Footer Height"
        '
        'TxtFHeight
        '
        Me.TxtFHeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFHeight.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFHeight.Location = New System.Drawing.Point(158, 54)
        Me.TxtFHeight.Name = "TxtFHeight"
        Me.TxtFHeight.Size = New System.Drawing.Size(98, 25)
        Me.TxtFHeight.TabIndex = 112
        '
        'TxtHHeight
        '
        Me.TxtHHeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtHHeight.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtHHeight.Location = New System.Drawing.Point(158, 17)
        Me.TxtHHeight.Name = "TxtHHeight"
        Me.TxtHHeight.Size = New System.Drawing.Size(98, 25)
        Me.TxtHHeight.TabIndex = 111
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TxtRF3)
        Me.GroupBox3.Controls.Add(Me.TxtRF2)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.TxtRFTop)
        Me.GroupBox3.Controls.Add(Me.TxtRFLeft)
        Me.GroupBox3.Controls.Add(Me.TxtRF1)
        Me.GroupBox3.Location = New System.Drawing.Point(262, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(235, 190)
        Me.GroupBox3.TabIndex = 117
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Right Footer"
        '
        'TxtRF3
        '
        Me.TxtRF3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRF3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRF3.Location = New System.Drawing.Point(10, 101)
        Me.TxtRF3.MaxLength = 25
        Me.TxtRF3.Multiline = True
        Me.TxtRF3.Name = "TxtRF3"
        Me.TxtRF3.Size = New System.Drawing.Size(213, 25)
        Me.TxtRF3.TabIndex = 116
        '
        'TxtRF2
        '
        Me.TxtRF2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRF2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRF2.Location = New System.Drawing.Point(10, 64)
        Me.TxtRF2.MaxLength = 25
        Me.TxtRF2.Multiline = True
        Me.TxtRF2.Name = "TxtRF2"
        Me.TxtRF2.Size = New System.Drawing.Size(213, 25)
        Me.TxtRF2.TabIndex = 115
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 149)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 17)
        Me.Label1.TabIndex = 114
        Me.Label1.Text = "Left"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(122, 149)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 17)
        Me.Label5.TabIndex = 113
        Me.Label5.Text = "Top"
        '
        'TxtRFTop
        '
        Me.TxtRFTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRFTop.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRFTop.Location = New System.Drawing.Point(155, 141)
        Me.TxtRFTop.Name = "TxtRFTop"
        Me.TxtRFTop.Size = New System.Drawing.Size(67, 25)
        Me.TxtRFTop.TabIndex = 112
        '
        'TxtRFLeft
        '
        Me.TxtRFLeft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRFLeft.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRFLeft.Location = New System.Drawing.Point(41, 141)
        Me.TxtRFLeft.Name = "TxtRFLeft"
        Me.TxtRFLeft.Size = New System.Drawing.Size(67, 25)
        Me.TxtRFLeft.TabIndex = 111
        '
        'TxtRF1
        '
        Me.TxtRF1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRF1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRF1.Location = New System.Drawing.Point(10, 26)
        Me.TxtRF1.MaxLength = 25
        Me.TxtRF1.Multiline = True
        Me.TxtRF1.Name = "TxtRF1"
        Me.TxtRF1.Size = New System.Drawing.Size(213, 25)
        Me.TxtRF1.TabIndex = 102
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(-3, 53)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(540, 3)
        Me.Label25.TabIndex = 122
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.AliceBlue
        Me.Label17.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label17.Location = New System.Drawing.Point(676, -1)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(246, 58)
        Me.Label17.TabIndex = 121
        Me.Label17.Text = "Result Settings"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.tit2
        Me.PictureBox2.Location = New System.Drawing.Point(498, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(250, 58)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 120
        Me.PictureBox2.TabStop = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.AliceBlue
        Me.Label13.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(473, 415)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(428, 53)
        Me.Label13.TabIndex = 126
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.AliceBlue
        Me.PictureBox3.Image = My.Resources.Resources.service_manager
        Me.PictureBox3.Location = New System.Drawing.Point(600, 12)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 127
        Me.PictureBox3.TabStop = False
        '
        'BtnDel
        '
        Me.BtnDel.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnDel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BtnDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDel.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDel.ForeColor = System.Drawing.Color.White
        Me.BtnDel.Location = New System.Drawing.Point(718, 427)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(99, 32)
        Me.BtnDel.TabIndex = 129
        Me.BtnDel.Text = "Cancel"
        Me.BtnDel.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.SteelBlue
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(613, 427)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(99, 32)
        Me.Button1.TabIndex = 128
        Me.Button1.Text = "Save"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'FrmResultSett
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.ClientSize = New System.Drawing.Size(889, 467)
        Me.Controls.Add(Me.BtnDel)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmResultSett"
        Me.Text = "Result Settings"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtMF1 As System.Windows.Forms.TextBox
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtMFTop As System.Windows.Forms.TextBox
    Friend WithEvents TxtMFLeft As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtBFTop As System.Windows.Forms.TextBox
    Friend WithEvents TxtBFLeft As System.Windows.Forms.TextBox
    Friend WithEvents TxtBF As System.Windows.Forms.TextBox
    Friend WithEvents TxtMF3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtMF2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtRF3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtRF2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtRFTop As System.Windows.Forms.TextBox
    Friend WithEvents TxtRFLeft As System.Windows.Forms.TextBox
    Friend WithEvents TxtRF1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtFHeight As System.Windows.Forms.TextBox
    Friend WithEvents TxtHHeight As System.Windows.Forms.TextBox
End Class
