<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetupWeld
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetupWeld))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btmOk = New System.Windows.Forms.Button()
        Me.CountryList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.picGap = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.nudgapB = New System.Windows.Forms.NumericUpDown()
        Me.nudgapA = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.nudweldB_a = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.nudweldA_a = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.nudgm2 = New System.Windows.Forms.NumericUpDown()
        Me.nudgm0 = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cboWeld = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.nudalfaB = New System.Windows.Forms.NumericUpDown()
        Me.nudalfaA = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.nudweldB_s = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.nudweldB_z = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.nudweldA_s = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.nudweldA_z = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.picGroove = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.nudbetaW = New System.Windows.Forms.NumericUpDown()
        Me.lblbetaw = New System.Windows.Forms.Label()
        Me.chkBetaw = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.chkLongWeld = New System.Windows.Forms.CheckBox()
        CType(Me.picGap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.nudgapB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudgapA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        CType(Me.nudweldB_a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.nudweldA_a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.nudgm2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudgm0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudalfaB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudalfaA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.nudweldB_s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudweldB_z, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.nudweldA_s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudweldA_z, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGroove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.nudbetaW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.AutoSize = True
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(107, 544)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(115, 28)
        Me.btnCancel.TabIndex = 169
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btmOk
        '
        Me.btmOk.AutoSize = True
        Me.btmOk.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btmOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btmOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btmOk.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btmOk.Image = CType(resources.GetObject("btmOk.Image"), System.Drawing.Image)
        Me.btmOk.Location = New System.Drawing.Point(12, 544)
        Me.btmOk.Margin = New System.Windows.Forms.Padding(5)
        Me.btmOk.Name = "btmOk"
        Me.btmOk.Size = New System.Drawing.Size(86, 28)
        Me.btmOk.TabIndex = 170
        Me.btmOk.Text = " OK"
        Me.btmOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btmOk.UseVisualStyleBackColor = False
        '
        'CountryList
        '
        Me.CountryList.ImageStream = CType(resources.GetObject("CountryList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.CountryList.TransparentColor = System.Drawing.Color.Transparent
        Me.CountryList.Images.SetKeyName(0, "Europe_16.png")
        Me.CountryList.Images.SetKeyName(1, "Norway_16.png")
        Me.CountryList.Images.SetKeyName(2, "Sweden_16.png")
        Me.CountryList.Images.SetKeyName(3, "Denmark_16.png")
        Me.CountryList.Images.SetKeyName(4, "Finland_16.png")
        Me.CountryList.Images.SetKeyName(5, "United_Kingdom.png")
        Me.CountryList.Images.SetKeyName(6, "Germany.png")
        Me.CountryList.Images.SetKeyName(7, "Norsok.png")
        Me.CountryList.Images.SetKeyName(8, "User.png")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(137, 15)
        Me.Label5.TabIndex = 144
        Me.Label5.Text = "Weld (1933-1-8) gm2 = "
        '
        'picGap
        '
        Me.picGap.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.picGap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picGap.Location = New System.Drawing.Point(210, 23)
        Me.picGap.Name = "picGap"
        Me.picGap.Size = New System.Drawing.Size(205, 160)
        Me.picGap.TabIndex = 192
        Me.picGap.TabStop = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(229, 544)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(156, 28)
        Me.Button1.TabIndex = 193
        Me.Button1.Text = "       Save as Default"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.nudgapB)
        Me.GroupBox4.Controls.Add(Me.nudgapA)
        Me.GroupBox4.Controls.Add(Me.GroupBox9)
        Me.GroupBox4.Controls.Add(Me.GroupBox7)
        Me.GroupBox4.Controls.Add(Me.picGap)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 340)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(628, 189)
        Me.GroupBox4.TabIndex = 198
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Fillet weld"
        '
        'nudgapB
        '
        Me.nudgapB.DecimalPlaces = 2
        Me.nudgapB.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudgapB.Location = New System.Drawing.Point(530, 27)
        Me.nudgapB.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudgapB.Name = "nudgapB"
        Me.nudgapB.Size = New System.Drawing.Size(56, 21)
        Me.nudgapB.TabIndex = 211
        Me.nudgapB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudgapB.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'nudgapA
        '
        Me.nudgapA.DecimalPlaces = 2
        Me.nudgapA.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudgapA.Location = New System.Drawing.Point(112, 33)
        Me.nudgapA.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudgapA.Name = "nudgapA"
        Me.nudgapA.Size = New System.Drawing.Size(56, 21)
        Me.nudgapA.TabIndex = 210
        Me.nudgapA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudgapA.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.nudweldB_a)
        Me.GroupBox9.Controls.Add(Me.Label17)
        Me.GroupBox9.Controls.Add(Me.Label18)
        Me.GroupBox9.Location = New System.Drawing.Point(423, 71)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(199, 112)
        Me.GroupBox9.TabIndex = 209
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Recommended a for Weld B"
        '
        'nudweldB_a
        '
        Me.nudweldB_a.DecimalPlaces = 2
        Me.nudweldB_a.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudweldB_a.Location = New System.Drawing.Point(49, 30)
        Me.nudweldB_a.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudweldB_a.Minimum = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.nudweldB_a.Name = "nudweldB_a"
        Me.nudweldB_a.Size = New System.Drawing.Size(73, 21)
        Me.nudweldB_a.TabIndex = 202
        Me.nudweldB_a.Value = New Decimal(New Integer() {2, 0, 0, 65536})
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(140, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(23, 18)
        Me.Label17.TabIndex = 206
        Me.Label17.Text = "x t"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(13, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(27, 15)
        Me.Label18.TabIndex = 201
        Me.Label18.Text = "a = "
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.nudweldA_a)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.GroupBox7.Location = New System.Drawing.Point(5, 71)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(199, 112)
        Me.GroupBox7.TabIndex = 208
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Recommended a for Weld A"
        '
        'nudweldA_a
        '
        Me.nudweldA_a.DecimalPlaces = 2
        Me.nudweldA_a.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudweldA_a.Location = New System.Drawing.Point(49, 30)
        Me.nudweldA_a.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudweldA_a.Minimum = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.nudweldA_a.Name = "nudweldA_a"
        Me.nudweldA_a.Size = New System.Drawing.Size(73, 21)
        Me.nudweldA_a.TabIndex = 202
        Me.nudweldA_a.Value = New Decimal(New Integer() {2, 0, 0, 65536})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(140, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 18)
        Me.Label12.TabIndex = 206
        Me.Label12.Text = "x t"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(13, 32)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(27, 15)
        Me.Label13.TabIndex = 201
        Me.Label13.Text = "a = "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(425, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 15)
        Me.Label3.TabIndex = 197
        Me.Label3.Text = "Weld B - gap   ="
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 15)
        Me.Label2.TabIndex = 195
        Me.Label2.Text = "Weld A - gap   ="
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.nudgm2)
        Me.GroupBox3.Controls.Add(Me.nudgm0)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(229, 11)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(394, 78)
        Me.GroupBox3.TabIndex = 197
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Material factor "
        '
        'nudgm2
        '
        Me.nudgm2.DecimalPlaces = 2
        Me.nudgm2.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.nudgm2.Location = New System.Drawing.Point(200, 51)
        Me.nudgm2.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudgm2.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudgm2.Name = "nudgm2"
        Me.nudgm2.Size = New System.Drawing.Size(56, 21)
        Me.nudgm2.TabIndex = 189
        Me.nudgm2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudgm2.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'nudgm0
        '
        Me.nudgm0.DecimalPlaces = 2
        Me.nudgm0.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.nudgm0.Location = New System.Drawing.Point(200, 21)
        Me.nudgm0.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudgm0.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudgm0.Name = "nudgm0"
        Me.nudgm0.Size = New System.Drawing.Size(56, 21)
        Me.nudgm0.TabIndex = 188
        Me.nudgm0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudgm0.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(193, 15)
        Me.Label4.TabIndex = 186
        Me.Label4.Text = "Parent material (1993-1-1) gm0 = "
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboWeld)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(629, 96)
        Me.GroupBox2.TabIndex = 196
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Code Parameter"
        '
        'cboWeld
        '
        Me.cboWeld.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboWeld.FormattingEnabled = True
        Me.cboWeld.Location = New System.Drawing.Point(14, 26)
        Me.cboWeld.Margin = New System.Windows.Forms.Padding(2, 4, 2, 2)
        Me.cboWeld.Name = "cboWeld"
        Me.cboWeld.Size = New System.Drawing.Size(208, 23)
        Me.cboWeld.TabIndex = 127
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.nudalfaB)
        Me.GroupBox1.Controls.Add(Me.nudalfaA)
        Me.GroupBox1.Controls.Add(Me.GroupBox8)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.picGroove)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 155)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(629, 179)
        Me.GroupBox1.TabIndex = 195
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Partial penetration weld"
        '
        'nudalfaB
        '
        Me.nudalfaB.Location = New System.Drawing.Point(525, 20)
        Me.nudalfaB.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudalfaB.Minimum = New Decimal(New Integer() {35, 0, 0, 0})
        Me.nudalfaB.Name = "nudalfaB"
        Me.nudalfaB.Size = New System.Drawing.Size(56, 21)
        Me.nudalfaB.TabIndex = 210
        Me.nudalfaB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudalfaB.Value = New Decimal(New Integer() {35, 0, 0, 0})
        '
        'nudalfaA
        '
        Me.nudalfaA.Location = New System.Drawing.Point(105, 20)
        Me.nudalfaA.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudalfaA.Minimum = New Decimal(New Integer() {35, 0, 0, 0})
        Me.nudalfaA.Name = "nudalfaA"
        Me.nudalfaA.Size = New System.Drawing.Size(56, 21)
        Me.nudalfaA.TabIndex = 209
        Me.nudalfaA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudalfaA.Value = New Decimal(New Integer() {35, 0, 0, 0})
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.nudweldB_s)
        Me.GroupBox8.Controls.Add(Me.Label11)
        Me.GroupBox8.Controls.Add(Me.Label14)
        Me.GroupBox8.Controls.Add(Me.Label15)
        Me.GroupBox8.Controls.Add(Me.nudweldB_z)
        Me.GroupBox8.Controls.Add(Me.Label16)
        Me.GroupBox8.Location = New System.Drawing.Point(429, 47)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(194, 126)
        Me.GroupBox8.TabIndex = 208
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Recommended s/z for Weld B"
        '
        'nudweldB_s
        '
        Me.nudweldB_s.DecimalPlaces = 2
        Me.nudweldB_s.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudweldB_s.Location = New System.Drawing.Point(49, 30)
        Me.nudweldB_s.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudweldB_s.Minimum = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.nudweldB_s.Name = "nudweldB_s"
        Me.nudweldB_s.Size = New System.Drawing.Size(73, 21)
        Me.nudweldB_s.TabIndex = 202
        Me.nudweldB_s.Value = New Decimal(New Integer() {2, 0, 0, 65536})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(140, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 18)
        Me.Label11.TabIndex = 205
        Me.Label11.Text = "x t"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(140, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(23, 18)
        Me.Label14.TabIndex = 206
        Me.Label14.Text = "x t"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(26, 15)
        Me.Label15.TabIndex = 201
        Me.Label15.Text = "s = "
        '
        'nudweldB_z
        '
        Me.nudweldB_z.DecimalPlaces = 2
        Me.nudweldB_z.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudweldB_z.Location = New System.Drawing.Point(49, 57)
        Me.nudweldB_z.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudweldB_z.Minimum = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.nudweldB_z.Name = "nudweldB_z"
        Me.nudweldB_z.Size = New System.Drawing.Size(73, 21)
        Me.nudweldB_z.TabIndex = 199
        Me.nudweldB_z.Value = New Decimal(New Integer() {2, 0, 0, 65536})
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(13, 59)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(26, 15)
        Me.Label16.TabIndex = 198
        Me.Label16.Text = "z = "
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.nudweldA_s)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.nudweldA_z)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 47)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(199, 126)
        Me.GroupBox6.TabIndex = 207
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Recommended s/z for Weld A"
        '
        'nudweldA_s
        '
        Me.nudweldA_s.DecimalPlaces = 2
        Me.nudweldA_s.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudweldA_s.Location = New System.Drawing.Point(49, 30)
        Me.nudweldA_s.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudweldA_s.Minimum = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.nudweldA_s.Name = "nudweldA_s"
        Me.nudweldA_s.Size = New System.Drawing.Size(73, 21)
        Me.nudweldA_s.TabIndex = 202
        Me.nudweldA_s.Value = New Decimal(New Integer() {2, 0, 0, 65536})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(140, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(23, 18)
        Me.Label9.TabIndex = 205
        Me.Label9.Text = "x t"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(140, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 16)
        Me.Label10.TabIndex = 206
        Me.Label10.Text = "x t"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(26, 15)
        Me.Label8.TabIndex = 201
        Me.Label8.Text = "s = "
        '
        'nudweldA_z
        '
        Me.nudweldA_z.DecimalPlaces = 2
        Me.nudweldA_z.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudweldA_z.Location = New System.Drawing.Point(49, 57)
        Me.nudweldA_z.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudweldA_z.Minimum = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.nudweldA_z.Name = "nudweldA_z"
        Me.nudweldA_z.Size = New System.Drawing.Size(73, 21)
        Me.nudweldA_z.TabIndex = 199
        Me.nudweldA_z.Value = New Decimal(New Integer() {2, 0, 0, 65536})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 59)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 15)
        Me.Label7.TabIndex = 198
        Me.Label7.Text = "z = "
        '
        'picGroove
        '
        Me.picGroove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picGroove.Location = New System.Drawing.Point(211, 20)
        Me.picGroove.Name = "picGroove"
        Me.picGroove.Size = New System.Drawing.Size(205, 153)
        Me.picGroove.TabIndex = 195
        Me.picGroove.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(430, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 15)
        Me.Label1.TabIndex = 196
        Me.Label1.Text = "Weld B - alfa  ="
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 15)
        Me.Label6.TabIndex = 193
        Me.Label6.Text = "Weld A - alfa  ="
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.nudbetaW)
        Me.GroupBox5.Controls.Add(Me.lblbetaw)
        Me.GroupBox5.Controls.Add(Me.chkBetaw)
        Me.GroupBox5.Location = New System.Drawing.Point(11, 96)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(284, 54)
        Me.GroupBox5.TabIndex = 199
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Correlation factor beatW"
        '
        'nudbetaW
        '
        Me.nudbetaW.DecimalPlaces = 2
        Me.nudbetaW.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudbetaW.Location = New System.Drawing.Point(167, 21)
        Me.nudbetaW.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudbetaW.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudbetaW.Name = "nudbetaW"
        Me.nudbetaW.Size = New System.Drawing.Size(56, 21)
        Me.nudbetaW.TabIndex = 190
        Me.nudbetaW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudbetaW.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'lblbetaw
        '
        Me.lblbetaw.AutoSize = True
        Me.lblbetaw.Location = New System.Drawing.Point(109, 24)
        Me.lblbetaw.Name = "lblbetaw"
        Me.lblbetaw.Size = New System.Drawing.Size(52, 15)
        Me.lblbetaw.TabIndex = 148
        Me.lblbetaw.Text = "betaW= "
        '
        'chkBetaw
        '
        Me.chkBetaw.AutoSize = True
        Me.chkBetaw.Location = New System.Drawing.Point(21, 23)
        Me.chkBetaw.Name = "chkBetaw"
        Me.chkBetaw.Size = New System.Drawing.Size(82, 19)
        Me.chkBetaw.TabIndex = 146
        Me.chkBetaw.Text = "User input"
        Me.chkBetaw.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Button3)
        Me.GroupBox10.Controls.Add(Me.chkLongWeld)
        Me.GroupBox10.Location = New System.Drawing.Point(301, 96)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(339, 54)
        Me.GroupBox10.TabIndex = 201
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Reduction factor for long welds"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(112, 18)
        Me.Button3.Margin = New System.Windows.Forms.Padding(0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(28, 28)
        Me.Button3.TabIndex = 186
        Me.Button3.UseVisualStyleBackColor = False
        '
        'chkLongWeld
        '
        Me.chkLongWeld.AutoSize = True
        Me.chkLongWeld.Location = New System.Drawing.Point(21, 23)
        Me.chkLongWeld.Name = "chkLongWeld"
        Me.chkLongWeld.Size = New System.Drawing.Size(46, 19)
        Me.chkLongWeld.TabIndex = 146
        Me.chkLongWeld.Text = "Yes"
        Me.chkLongWeld.UseVisualStyleBackColor = True
        '
        'frmSetupWeld
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(646, 583)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btmOk)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetupWeld"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Weld Setting"
        CType(Me.picGap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.nudgapB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudgapA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.nudweldB_a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.nudweldA_a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.nudgm2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudgm0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudalfaB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudalfaA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.nudweldB_s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudweldB_z, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.nudweldA_s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudweldA_z, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGroove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.nudbetaW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btmOk As System.Windows.Forms.Button
    Friend WithEvents CountryList As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents picGap As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents picGroove As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkBetaw As System.Windows.Forms.CheckBox
    Friend WithEvents lblbetaw As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nudweldA_z As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nudweldA_s As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents nudweldA_a As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents nudweldB_a As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents nudweldB_s As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents nudweldB_z As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents chkLongWeld As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents cboWeld As System.Windows.Forms.ComboBox
    Friend WithEvents nudgm2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudgm0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudgapA As NumericUpDown
    Friend WithEvents nudalfaA As NumericUpDown
    Friend WithEvents nudbetaW As NumericUpDown
    Friend WithEvents nudalfaB As NumericUpDown
    Friend WithEvents nudgapB As NumericUpDown
End Class
