<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWeldCapacity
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWeldCapacity))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txt17 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.rbtn11 = New System.Windows.Forms.RadioButton()
        Me.grbfillet1 = New System.Windows.Forms.GroupBox()
        Me.txt13 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt12 = New System.Windows.Forms.TextBox()
        Me.lbl14 = New System.Windows.Forms.Label()
        Me.rbtn10 = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboWeldA = New System.Windows.Forms.ComboBox()
        Me.grbPartPen1 = New System.Windows.Forms.GroupBox()
        Me.txt16 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl102 = New System.Windows.Forms.Label()
        Me.lbl103 = New System.Windows.Forms.Label()
        Me.txt15 = New System.Windows.Forms.TextBox()
        Me.txt14 = New System.Windows.Forms.TextBox()
        Me.chkSimpl1 = New System.Windows.Forms.CheckBox()
        Me.txt10 = New System.Windows.Forms.TextBox()
        Me.lblweldA_fuk = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboMatA = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grb20 = New System.Windows.Forms.GroupBox()
        Me.txt27 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.rbtn21 = New System.Windows.Forms.RadioButton()
        Me.rbtn20 = New System.Windows.Forms.RadioButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.grbPartPen2 = New System.Windows.Forms.GroupBox()
        Me.txt26 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txt25 = New System.Windows.Forms.TextBox()
        Me.txt24 = New System.Windows.Forms.TextBox()
        Me.grbfillet2 = New System.Windows.Forms.GroupBox()
        Me.txt23 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt22 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboWeldB = New System.Windows.Forms.ComboBox()
        Me.txt20 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblweldB_fuk = New System.Windows.Forms.Label()
        Me.cboMatB = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkSimpl2 = New System.Windows.Forms.CheckBox()
        Me.chk2 = New System.Windows.Forms.CheckBox()
        Me.ImageListWeld = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.grbfillet1.SuspendLayout()
        Me.grbPartPen1.SuspendLayout()
        Me.grb20.SuspendLayout()
        Me.grbPartPen2.SuspendLayout()
        Me.grbfillet2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txt17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.rbtn11)
        Me.GroupBox1.Controls.Add(Me.grbfillet1)
        Me.GroupBox1.Controls.Add(Me.rbtn10)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cboWeldA)
        Me.GroupBox1.Controls.Add(Me.grbPartPen1)
        Me.GroupBox1.Controls.Add(Me.chkSimpl1)
        Me.GroupBox1.Controls.Add(Me.txt10)
        Me.GroupBox1.Controls.Add(Me.lblweldA_fuk)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.cboMatA)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 11)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(202, 430)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Weld A:"
        '
        'txt17
        '
        Me.txt17.Location = New System.Drawing.Point(108, 316)
        Me.txt17.Margin = New System.Windows.Forms.Padding(2)
        Me.txt17.Name = "txt17"
        Me.txt17.Size = New System.Drawing.Size(51, 21)
        Me.txt17.TabIndex = 180
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(17, 319)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(75, 15)
        Me.Label16.TabIndex = 179
        Me.Label16.Text = "Weld length:"
        '
        'rbtn11
        '
        Me.rbtn11.AutoSize = True
        Me.rbtn11.Location = New System.Drawing.Point(152, 344)
        Me.rbtn11.Name = "rbtn11"
        Me.rbtn11.Size = New System.Drawing.Size(38, 19)
        Me.rbtn11.TabIndex = 30
        Me.rbtn11.TabStop = True
        Me.rbtn11.Text = "1  "
        Me.rbtn11.UseVisualStyleBackColor = True
        '
        'grbfillet1
        '
        Me.grbfillet1.Controls.Add(Me.txt13)
        Me.grbfillet1.Controls.Add(Me.Label2)
        Me.grbfillet1.Controls.Add(Me.txt12)
        Me.grbfillet1.Controls.Add(Me.lbl14)
        Me.grbfillet1.Location = New System.Drawing.Point(15, 137)
        Me.grbfillet1.Name = "grbfillet1"
        Me.grbfillet1.Size = New System.Drawing.Size(181, 75)
        Me.grbfillet1.TabIndex = 178
        Me.grbfillet1.TabStop = False
        Me.grbfillet1.Text = "Fillet"
        '
        'txt13
        '
        Me.txt13.Location = New System.Drawing.Point(76, 45)
        Me.txt13.Margin = New System.Windows.Forms.Padding(2)
        Me.txt13.Name = "txt13"
        Me.txt13.Size = New System.Drawing.Size(50, 21)
        Me.txt13.TabIndex = 27
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 15)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "a - end ="
        '
        'txt12
        '
        Me.txt12.Location = New System.Drawing.Point(76, 16)
        Me.txt12.Margin = New System.Windows.Forms.Padding(2)
        Me.txt12.Name = "txt12"
        Me.txt12.Size = New System.Drawing.Size(50, 21)
        Me.txt12.TabIndex = 4
        '
        'lbl14
        '
        Me.lbl14.AutoSize = True
        Me.lbl14.Location = New System.Drawing.Point(12, 19)
        Me.lbl14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl14.Name = "lbl14"
        Me.lbl14.Size = New System.Drawing.Size(57, 15)
        Me.lbl14.TabIndex = 12
        Me.lbl14.Text = "a - start ="
        '
        'rbtn10
        '
        Me.rbtn10.AutoSize = True
        Me.rbtn10.Location = New System.Drawing.Point(98, 344)
        Me.rbtn10.Name = "rbtn10"
        Me.rbtn10.Size = New System.Drawing.Size(48, 19)
        Me.rbtn10.TabIndex = 29
        Me.rbtn10.TabStop = True
        Me.rbtn10.Text = "0.5  "
        Me.rbtn10.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(18, 113)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 15)
        Me.Label10.TabIndex = 177
        Me.Label10.Text = "Type:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 344)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 15)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "a/s - step:"
        '
        'cboWeldA
        '
        Me.cboWeldA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboWeldA.FormattingEnabled = True
        Me.cboWeldA.Items.AddRange(New Object() {"Fillet", "Fillet+Fillet", "Fillet+PartPen"})
        Me.cboWeldA.Location = New System.Drawing.Point(68, 109)
        Me.cboWeldA.Margin = New System.Windows.Forms.Padding(2)
        Me.cboWeldA.Name = "cboWeldA"
        Me.cboWeldA.Size = New System.Drawing.Size(111, 23)
        Me.cboWeldA.TabIndex = 176
        '
        'grbPartPen1
        '
        Me.grbPartPen1.Controls.Add(Me.txt16)
        Me.grbPartPen1.Controls.Add(Me.Label5)
        Me.grbPartPen1.Controls.Add(Me.lbl102)
        Me.grbPartPen1.Controls.Add(Me.lbl103)
        Me.grbPartPen1.Controls.Add(Me.txt15)
        Me.grbPartPen1.Controls.Add(Me.txt14)
        Me.grbPartPen1.Location = New System.Drawing.Point(15, 217)
        Me.grbPartPen1.Margin = New System.Windows.Forms.Padding(2)
        Me.grbPartPen1.Name = "grbPartPen1"
        Me.grbPartPen1.Padding = New System.Windows.Forms.Padding(2)
        Me.grbPartPen1.Size = New System.Drawing.Size(181, 96)
        Me.grbPartPen1.TabIndex = 2
        Me.grbPartPen1.TabStop = False
        Me.grbPartPen1.Text = "Part Pen"
        '
        'txt16
        '
        Me.txt16.Location = New System.Drawing.Point(93, 68)
        Me.txt16.Margin = New System.Windows.Forms.Padding(2)
        Me.txt16.Name = "txt16"
        Me.txt16.Size = New System.Drawing.Size(51, 21)
        Me.txt16.TabIndex = 22
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 46)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 15)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "s-end ="
        '
        'lbl102
        '
        Me.lbl102.AutoSize = True
        Me.lbl102.Location = New System.Drawing.Point(17, 21)
        Me.lbl102.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl102.Name = "lbl102"
        Me.lbl102.Size = New System.Drawing.Size(50, 15)
        Me.lbl102.TabIndex = 18
        Me.lbl102.Text = "s-start ="
        '
        'lbl103
        '
        Me.lbl103.AutoSize = True
        Me.lbl103.Location = New System.Drawing.Point(17, 71)
        Me.lbl103.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl103.Name = "lbl103"
        Me.lbl103.Size = New System.Drawing.Size(47, 15)
        Me.lbl103.TabIndex = 20
        Me.lbl103.Text = "z-start="
        '
        'txt15
        '
        Me.txt15.Location = New System.Drawing.Point(93, 43)
        Me.txt15.Margin = New System.Windows.Forms.Padding(2)
        Me.txt15.Name = "txt15"
        Me.txt15.Size = New System.Drawing.Size(51, 21)
        Me.txt15.TabIndex = 2
        '
        'txt14
        '
        Me.txt14.Location = New System.Drawing.Point(93, 18)
        Me.txt14.Margin = New System.Windows.Forms.Padding(2)
        Me.txt14.Name = "txt14"
        Me.txt14.Size = New System.Drawing.Size(51, 21)
        Me.txt14.TabIndex = 1
        '
        'chkSimpl1
        '
        Me.chkSimpl1.AutoSize = True
        Me.chkSimpl1.Location = New System.Drawing.Point(15, 369)
        Me.chkSimpl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chkSimpl1.Name = "chkSimpl1"
        Me.chkSimpl1.Size = New System.Drawing.Size(84, 19)
        Me.chkSimpl1.TabIndex = 0
        Me.chkSimpl1.Text = "Simplified "
        Me.chkSimpl1.UseVisualStyleBackColor = True
        '
        'txt10
        '
        Me.txt10.Location = New System.Drawing.Point(47, 24)
        Me.txt10.Margin = New System.Windows.Forms.Padding(2)
        Me.txt10.Name = "txt10"
        Me.txt10.Size = New System.Drawing.Size(151, 21)
        Me.txt10.TabIndex = 5
        '
        'lblweldA_fuk
        '
        Me.lblweldA_fuk.AutoSize = True
        Me.lblweldA_fuk.Location = New System.Drawing.Point(19, 85)
        Me.lblweldA_fuk.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblweldA_fuk.Name = "lblweldA_fuk"
        Me.lblweldA_fuk.Size = New System.Drawing.Size(35, 15)
        Me.lblweldA_fuk.TabIndex = 175
        Me.lblweldA_fuk.Text = "Sig ="
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 28)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 15)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Id ="
        '
        'cboMatA
        '
        Me.cboMatA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMatA.FormattingEnabled = True
        Me.cboMatA.Location = New System.Drawing.Point(47, 55)
        Me.cboMatA.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboMatA.Name = "cboMatA"
        Me.cboMatA.Size = New System.Drawing.Size(149, 23)
        Me.cboMatA.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 59)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 15)
        Me.Label7.TabIndex = 173
        Me.Label7.Text = "Mat:"
        '
        'grb20
        '
        Me.grb20.Controls.Add(Me.txt27)
        Me.grb20.Controls.Add(Me.Label17)
        Me.grb20.Controls.Add(Me.rbtn21)
        Me.grb20.Controls.Add(Me.rbtn20)
        Me.grb20.Controls.Add(Me.Label15)
        Me.grb20.Controls.Add(Me.grbPartPen2)
        Me.grb20.Controls.Add(Me.grbfillet2)
        Me.grb20.Controls.Add(Me.cboWeldB)
        Me.grb20.Controls.Add(Me.txt20)
        Me.grb20.Controls.Add(Me.Label11)
        Me.grb20.Controls.Add(Me.Label3)
        Me.grb20.Controls.Add(Me.lblweldB_fuk)
        Me.grb20.Controls.Add(Me.cboMatB)
        Me.grb20.Controls.Add(Me.Label1)
        Me.grb20.Controls.Add(Me.chkSimpl2)
        Me.grb20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grb20.Location = New System.Drawing.Point(219, 11)
        Me.grb20.Margin = New System.Windows.Forms.Padding(2)
        Me.grb20.Name = "grb20"
        Me.grb20.Padding = New System.Windows.Forms.Padding(2)
        Me.grb20.Size = New System.Drawing.Size(202, 404)
        Me.grb20.TabIndex = 23
        Me.grb20.TabStop = False
        Me.grb20.Text = "Weld B:"
        '
        'txt27
        '
        Me.txt27.Location = New System.Drawing.Point(109, 319)
        Me.txt27.Margin = New System.Windows.Forms.Padding(2)
        Me.txt27.Name = "txt27"
        Me.txt27.Size = New System.Drawing.Size(51, 21)
        Me.txt27.TabIndex = 185
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(15, 322)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(75, 15)
        Me.Label17.TabIndex = 184
        Me.Label17.Text = "Weld length:"
        '
        'rbtn21
        '
        Me.rbtn21.AutoSize = True
        Me.rbtn21.Location = New System.Drawing.Point(145, 346)
        Me.rbtn21.Name = "rbtn21"
        Me.rbtn21.Size = New System.Drawing.Size(38, 19)
        Me.rbtn21.TabIndex = 183
        Me.rbtn21.TabStop = True
        Me.rbtn21.Text = "1  "
        Me.rbtn21.UseVisualStyleBackColor = True
        '
        'rbtn20
        '
        Me.rbtn20.AutoSize = True
        Me.rbtn20.Location = New System.Drawing.Point(91, 346)
        Me.rbtn20.Name = "rbtn20"
        Me.rbtn20.Size = New System.Drawing.Size(48, 19)
        Me.rbtn20.TabIndex = 182
        Me.rbtn20.TabStop = True
        Me.rbtn20.Text = "0.5  "
        Me.rbtn20.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(14, 348)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 15)
        Me.Label15.TabIndex = 181
        Me.Label15.Text = "a/s - step:"
        '
        'grbPartPen2
        '
        Me.grbPartPen2.Controls.Add(Me.txt26)
        Me.grbPartPen2.Controls.Add(Me.Label12)
        Me.grbPartPen2.Controls.Add(Me.Label13)
        Me.grbPartPen2.Controls.Add(Me.Label14)
        Me.grbPartPen2.Controls.Add(Me.txt25)
        Me.grbPartPen2.Controls.Add(Me.txt24)
        Me.grbPartPen2.Location = New System.Drawing.Point(16, 218)
        Me.grbPartPen2.Margin = New System.Windows.Forms.Padding(2)
        Me.grbPartPen2.Name = "grbPartPen2"
        Me.grbPartPen2.Padding = New System.Windows.Forms.Padding(2)
        Me.grbPartPen2.Size = New System.Drawing.Size(181, 96)
        Me.grbPartPen2.TabIndex = 180
        Me.grbPartPen2.TabStop = False
        Me.grbPartPen2.Text = "Part Pen"
        '
        'txt26
        '
        Me.txt26.Location = New System.Drawing.Point(93, 68)
        Me.txt26.Margin = New System.Windows.Forms.Padding(2)
        Me.txt26.Name = "txt26"
        Me.txt26.Size = New System.Drawing.Size(51, 21)
        Me.txt26.TabIndex = 22
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(17, 46)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 15)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "s-end ="
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(17, 21)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 15)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "s-start ="
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(17, 71)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 15)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "z-start="
        '
        'txt25
        '
        Me.txt25.Location = New System.Drawing.Point(93, 43)
        Me.txt25.Margin = New System.Windows.Forms.Padding(2)
        Me.txt25.Name = "txt25"
        Me.txt25.Size = New System.Drawing.Size(51, 21)
        Me.txt25.TabIndex = 2
        '
        'txt24
        '
        Me.txt24.Location = New System.Drawing.Point(93, 18)
        Me.txt24.Margin = New System.Windows.Forms.Padding(2)
        Me.txt24.Name = "txt24"
        Me.txt24.Size = New System.Drawing.Size(51, 21)
        Me.txt24.TabIndex = 1
        '
        'grbfillet2
        '
        Me.grbfillet2.Controls.Add(Me.txt23)
        Me.grbfillet2.Controls.Add(Me.Label6)
        Me.grbfillet2.Controls.Add(Me.txt22)
        Me.grbfillet2.Controls.Add(Me.Label9)
        Me.grbfillet2.Location = New System.Drawing.Point(16, 138)
        Me.grbfillet2.Name = "grbfillet2"
        Me.grbfillet2.Size = New System.Drawing.Size(181, 75)
        Me.grbfillet2.TabIndex = 179
        Me.grbfillet2.TabStop = False
        Me.grbfillet2.Text = "Fillet"
        '
        'txt23
        '
        Me.txt23.Location = New System.Drawing.Point(76, 45)
        Me.txt23.Margin = New System.Windows.Forms.Padding(2)
        Me.txt23.Name = "txt23"
        Me.txt23.Size = New System.Drawing.Size(50, 21)
        Me.txt23.TabIndex = 27
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 48)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 15)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "a - end ="
        '
        'txt22
        '
        Me.txt22.Location = New System.Drawing.Point(76, 16)
        Me.txt22.Margin = New System.Windows.Forms.Padding(2)
        Me.txt22.Name = "txt22"
        Me.txt22.Size = New System.Drawing.Size(50, 21)
        Me.txt22.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 19)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 15)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "a - start ="
        '
        'cboWeldB
        '
        Me.cboWeldB.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboWeldB.FormattingEnabled = True
        Me.cboWeldB.Items.AddRange(New Object() {"Fillet", "Fillet+Fillet", "Fillet+PartPen"})
        Me.cboWeldB.Location = New System.Drawing.Point(60, 110)
        Me.cboWeldB.Margin = New System.Windows.Forms.Padding(2)
        Me.cboWeldB.Name = "cboWeldB"
        Me.cboWeldB.Size = New System.Drawing.Size(114, 23)
        Me.cboWeldB.TabIndex = 2
        '
        'txt20
        '
        Me.txt20.Location = New System.Drawing.Point(45, 24)
        Me.txt20.Margin = New System.Windows.Forms.Padding(2)
        Me.txt20.Name = "txt20"
        Me.txt20.Size = New System.Drawing.Size(147, 21)
        Me.txt20.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(14, 113)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(36, 15)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Type:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 28)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 15)
        Me.Label3.TabIndex = 177
        Me.Label3.Text = "Id ="
        '
        'lblweldB_fuk
        '
        Me.lblweldB_fuk.AutoSize = True
        Me.lblweldB_fuk.Location = New System.Drawing.Point(15, 85)
        Me.lblweldB_fuk.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblweldB_fuk.Name = "lblweldB_fuk"
        Me.lblweldB_fuk.Size = New System.Drawing.Size(35, 15)
        Me.lblweldB_fuk.TabIndex = 176
        Me.lblweldB_fuk.Text = "Sig ="
        '
        'cboMatB
        '
        Me.cboMatB.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMatB.FormattingEnabled = True
        Me.cboMatB.Location = New System.Drawing.Point(45, 55)
        Me.cboMatB.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboMatB.Name = "cboMatB"
        Me.cboMatB.Size = New System.Drawing.Size(147, 23)
        Me.cboMatB.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 57)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 15)
        Me.Label1.TabIndex = 175
        Me.Label1.Text = "Mat:"
        '
        'chkSimpl2
        '
        Me.chkSimpl2.AutoSize = True
        Me.chkSimpl2.Location = New System.Drawing.Point(16, 371)
        Me.chkSimpl2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chkSimpl2.Name = "chkSimpl2"
        Me.chkSimpl2.Size = New System.Drawing.Size(84, 19)
        Me.chkSimpl2.TabIndex = 4
        Me.chkSimpl2.Text = "Simplified "
        Me.chkSimpl2.UseVisualStyleBackColor = True
        '
        'chk2
        '
        Me.chk2.AutoSize = True
        Me.chk2.Location = New System.Drawing.Point(221, 422)
        Me.chk2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chk2.Name = "chk2"
        Me.chk2.Size = New System.Drawing.Size(109, 19)
        Me.chk2.TabIndex = 5
        Me.chk2.Text = "Inactive Weld B"
        Me.chk2.UseVisualStyleBackColor = True
        '
        'ImageListWeld
        '
        Me.ImageListWeld.ImageStream = CType(resources.GetObject("ImageListWeld.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListWeld.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListWeld.Images.SetKeyName(0, "Fillet_16Left.png")
        Me.ImageListWeld.Images.SetKeyName(1, "PartPen_16Left.png")
        '
        'frmWeldCapacity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ClientSize = New System.Drawing.Size(432, 453)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grb20)
        Me.Controls.Add(Me.chk2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmWeldCapacity"
        Me.Text = "WeldCapacity"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grbfillet1.ResumeLayout(False)
        Me.grbfillet1.PerformLayout()
        Me.grbPartPen1.ResumeLayout(False)
        Me.grbPartPen1.PerformLayout()
        Me.grb20.ResumeLayout(False)
        Me.grb20.PerformLayout()
        Me.grbPartPen2.ResumeLayout(False)
        Me.grbPartPen2.PerformLayout()
        Me.grbfillet2.ResumeLayout(False)
        Me.grbfillet2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label7 As Label
    Friend WithEvents cboMatA As ComboBox
    Friend WithEvents chkSimpl1 As CheckBox
    Friend WithEvents txt10 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents grbPartPen1 As GroupBox
    Friend WithEvents lbl102 As Label
    Friend WithEvents lbl103 As Label
    Friend WithEvents txt15 As TextBox
    Friend WithEvents txt14 As TextBox
    Friend WithEvents grb20 As GroupBox
    Friend WithEvents chkSimpl2 As CheckBox
    Friend WithEvents chk2 As CheckBox
    Friend WithEvents cboWeldB As ComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents lblweldA_fuk As Label
    Friend WithEvents ImageListWeld As ImageList
    Friend WithEvents lblweldB_fuk As Label
    Friend WithEvents cboMatB As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txt20 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents rbtn11 As RadioButton
    Friend WithEvents rbtn10 As RadioButton
    Friend WithEvents Label4 As Label
    Friend WithEvents txt16 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents grbfillet1 As GroupBox
    Friend WithEvents txt13 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txt12 As TextBox
    Friend WithEvents lbl14 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents cboWeldA As ComboBox
    Friend WithEvents grbfillet2 As GroupBox
    Friend WithEvents txt23 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txt22 As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents grbPartPen2 As GroupBox
    Friend WithEvents txt26 As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents txt25 As TextBox
    Friend WithEvents txt24 As TextBox
    Friend WithEvents rbtn21 As RadioButton
    Friend WithEvents rbtn20 As RadioButton
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents txt17 As TextBox
    Friend WithEvents txt27 As TextBox
    Friend WithEvents Label17 As Label
End Class
