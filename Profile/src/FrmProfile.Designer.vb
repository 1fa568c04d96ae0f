Partial Class frmProfile
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProfile))
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("IGA", 0)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("IGB", 1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("CGA", 2)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("BGA", 3)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("BGB", 4)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("BGC", 5)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("HSQ1")
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("HSQ2")
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("T")
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("X")
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("ListViewGroup", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("ListViewGroup", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("ListViewGroup", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Fb", 0)
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Sq", 1)
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Rb", 2)
        Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Tube", 3)
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListTimber = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer6 = New System.Windows.Forms.SplitContainer()
        Me.tabProf = New System.Windows.Forms.TabControl()
        Me.Database = New System.Windows.Forms.TabPage()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.tabDatab = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.treeHprof = New System.Windows.Forms.TreeView()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.treeUprof = New System.Windows.Forms.TreeView()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.treeRHSprof = New System.Windows.Forms.TreeView()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.treeTubeProf = New System.Windows.Forms.TreeView()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.treeLProf = New System.Windows.Forms.TreeView()
        Me.ImageListDatabase = New System.Windows.Forms.ImageList(Me.components)
        Me.lvwProf100Dim = New System.Windows.Forms.ListView()
        Me.Welded = New System.Windows.Forms.TabPage()
        Me.lvwWelded = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageListWelded = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lbl206 = New System.Windows.Forms.Label()
        Me.lbl205 = New System.Windows.Forms.Label()
        Me.lbl204 = New System.Windows.Forms.Label()
        Me.lbl203 = New System.Windows.Forms.Label()
        Me.lbl202 = New System.Windows.Forms.Label()
        Me.txt206 = New System.Windows.Forms.TextBox()
        Me.txt205 = New System.Windows.Forms.TextBox()
        Me.txt204 = New System.Windows.Forms.TextBox()
        Me.txt203 = New System.Windows.Forms.TextBox()
        Me.txt202 = New System.Windows.Forms.TextBox()
        Me.txt201 = New System.Windows.Forms.TextBox()
        Me.lbl201 = New System.Windows.Forms.Label()
        Me.Other = New System.Windows.Forms.TabPage()
        Me.lvwOther = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageListOther = New System.Windows.Forms.ImageList(Me.components)
        Me.grb300 = New System.Windows.Forms.GroupBox()
        Me.txt302 = New System.Windows.Forms.TextBox()
        Me.txt301 = New System.Windows.Forms.TextBox()
        Me.lbl302 = New System.Windows.Forms.Label()
        Me.lbl301 = New System.Windows.Forms.Label()
        Me.StiffPl = New System.Windows.Forms.TabPage()
        Me.chkFlangebuck = New System.Windows.Forms.CheckBox()
        Me.treeStPlate = New System.Windows.Forms.TreeView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtPlb = New System.Windows.Forms.TextBox()
        Me.lvwProf400Dim = New System.Windows.Forms.ListView()
        Me.grb410 = New System.Windows.Forms.GroupBox()
        Me.lbl405 = New System.Windows.Forms.Label()
        Me.txt405 = New System.Windows.Forms.TextBox()
        Me.txt401 = New System.Windows.Forms.TextBox()
        Me.txt402 = New System.Windows.Forms.TextBox()
        Me.txt404 = New System.Windows.Forms.TextBox()
        Me.txt403 = New System.Windows.Forms.TextBox()
        Me.lbl404 = New System.Windows.Forms.Label()
        Me.lbl401 = New System.Windows.Forms.Label()
        Me.lbl402 = New System.Windows.Forms.Label()
        Me.lbl403 = New System.Windows.Forms.Label()
        Me.txtPlt = New System.Windows.Forms.TextBox()
        Me.lblPl2 = New System.Windows.Forms.Label()
        Me.lblPl1 = New System.Windows.Forms.Label()
        Me.BuiltUp = New System.Windows.Forms.TabPage()
        Me.tabBuiltUp = New System.Windows.Forms.TabControl()
        Me.BUTyp1 = New System.Windows.Forms.TabPage()
        Me.Dgv501 = New dgvMod()
        Me.BUType2 = New System.Windows.Forms.TabPage()
        Me.Dgv502 = New dgvMod()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt502z = New System.Windows.Forms.TextBox()
        Me.txt502y = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.General = New System.Windows.Forms.TabPage()
        Me.grb320 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt331 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt327 = New System.Windows.Forms.TextBox()
        Me.lbl310 = New System.Windows.Forms.Label()
        Me.txt330 = New System.Windows.Forms.TextBox()
        Me.lbl309 = New System.Windows.Forms.Label()
        Me.lbl308 = New System.Windows.Forms.Label()
        Me.lbl307 = New System.Windows.Forms.Label()
        Me.lbl306 = New System.Windows.Forms.Label()
        Me.lbl305 = New System.Windows.Forms.Label()
        Me.lbl304 = New System.Windows.Forms.Label()
        Me.lbl322 = New System.Windows.Forms.Label()
        Me.txt329 = New System.Windows.Forms.TextBox()
        Me.txt328 = New System.Windows.Forms.TextBox()
        Me.txt326 = New System.Windows.Forms.TextBox()
        Me.txt325 = New System.Windows.Forms.TextBox()
        Me.txt324 = New System.Windows.Forms.TextBox()
        Me.txt323 = New System.Windows.Forms.TextBox()
        Me.txt322 = New System.Windows.Forms.TextBox()
        Me.txt321 = New System.Windows.Forms.TextBox()
        Me.txt320 = New System.Windows.Forms.TextBox()
        Me.lbl321 = New System.Windows.Forms.Label()
        Me.lbl320 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lboxProfList = New System.Windows.Forms.ListBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btmOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboMat = New System.Windows.Forms.ComboBox()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtProfName = New System.Windows.Forms.TextBox()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Pic1 = New System.Windows.Forms.PictureBox()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.lvwProfProp = New System.Windows.Forms.ListView()
        Me.lvwProfCap = New System.Windows.Forms.ListView()
        Me.ImageListStPlate = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRec1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRec2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRec3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRec4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer6.Panel1.SuspendLayout()
        Me.SplitContainer6.Panel2.SuspendLayout()
        Me.SplitContainer6.SuspendLayout()
        Me.tabProf.SuspendLayout()
        Me.Database.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.tabDatab.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.Welded.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Other.SuspendLayout()
        Me.grb300.SuspendLayout()
        Me.StiffPl.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.grb410.SuspendLayout()
        Me.BuiltUp.SuspendLayout()
        Me.tabBuiltUp.SuspendLayout()
        Me.BUTyp1.SuspendLayout()
        CType(Me.Dgv501, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BUType2.SuspendLayout()
        CType(Me.Dgv502, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.General.SuspendLayout()
        Me.grb320.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(505, 462)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(6, 60)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersWidth = 51
        Me.DataGridView1.Size = New System.Drawing.Size(313, 161)
        Me.DataGridView1.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteRowToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(134, 26)
        '
        'DeleteRowToolStripMenuItem
        '
        Me.DeleteRowToolStripMenuItem.Name = "DeleteRowToolStripMenuItem"
        Me.DeleteRowToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.DeleteRowToolStripMenuItem.Text = "Delete Row"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Prof 101_24.png")
        Me.ImageList1.Images.SetKeyName(1, "Prof 201_24.png")
        Me.ImageList1.Images.SetKeyName(2, "Welded_24.png")
        Me.ImageList1.Images.SetKeyName(3, "Prof_400_32.png")
        Me.ImageList1.Images.SetKeyName(4, "Prof 320_32.png")
        Me.ImageList1.Images.SetKeyName(5, "Timber_24.png")
        Me.ImageList1.Images.SetKeyName(6, "Conc1.png")
        Me.ImageList1.Images.SetKeyName(7, "Prof502_24.png")
        '
        'ImageListTimber
        '
        Me.ImageListTimber.ImageStream = CType(resources.GetObject("ImageListTimber.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListTimber.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListTimber.Images.SetKeyName(0, "Prof 601_24.png")
        Me.ImageListTimber.Images.SetKeyName(1, "Prof 602_24.png")
        Me.ImageListTimber.Images.SetKeyName(2, "Prof 603_24.png")
        Me.ImageListTimber.Images.SetKeyName(3, "Prof 604_24.png")
        Me.ImageListTimber.Images.SetKeyName(4, "Prof 611_24.png")
        Me.ImageListTimber.Images.SetKeyName(5, "Prof 612_24.png")
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd.Location = New System.Drawing.Point(10, 66)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(108, 29)
        Me.btnAdd.TabIndex = 168
        Me.btnAdd.Text = "  Profile"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Profile")
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(9, 74)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(156, 38)
        Me.Button2.TabIndex = 170
        Me.Button2.Text = " Add Node"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Button2, " ")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer6)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(975, 737)
        Me.SplitContainer1.SplitterDistance = 422
        Me.SplitContainer1.TabIndex = 2
        '
        'SplitContainer6
        '
        Me.SplitContainer6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer6.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer6.Name = "SplitContainer6"
        Me.SplitContainer6.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer6.Panel1
        '
        Me.SplitContainer6.Panel1.Controls.Add(Me.tabProf)
        '
        'SplitContainer6.Panel2
        '
        Me.SplitContainer6.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer6.Panel2.Controls.Add(Me.lboxProfList)
        Me.SplitContainer6.Panel2.Controls.Add(Me.Button1)
        Me.SplitContainer6.Panel2.Controls.Add(Me.btnDelete)
        Me.SplitContainer6.Panel2.Controls.Add(Me.btmOk)
        Me.SplitContainer6.Panel2.Controls.Add(Me.btnCancel)
        Me.SplitContainer6.Panel2.Controls.Add(Me.btnAdd)
        Me.SplitContainer6.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer6.Panel2.Controls.Add(Me.btnDown)
        Me.SplitContainer6.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer6.Panel2.Controls.Add(Me.btnUp)
        Me.SplitContainer6.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer6.Size = New System.Drawing.Size(422, 737)
        Me.SplitContainer6.SplitterDistance = 405
        Me.SplitContainer6.TabIndex = 33
        '
        'tabProf
        '
        Me.tabProf.Controls.Add(Me.Database)
        Me.tabProf.Controls.Add(Me.Welded)
        Me.tabProf.Controls.Add(Me.Other)
        Me.tabProf.Controls.Add(Me.StiffPl)
        Me.tabProf.Controls.Add(Me.BuiltUp)
        Me.tabProf.Controls.Add(Me.General)
        Me.tabProf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabProf.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabProf.ImageList = Me.ImageList1
        Me.tabProf.Location = New System.Drawing.Point(0, 0)
        Me.tabProf.Multiline = True
        Me.tabProf.Name = "tabProf"
        Me.tabProf.SelectedIndex = 0
        Me.tabProf.Size = New System.Drawing.Size(418, 401)
        Me.tabProf.TabIndex = 0
        Me.tabProf.Tag = " "
        '
        'Database
        '
        Me.Database.BackColor = System.Drawing.Color.Transparent
        Me.Database.Controls.Add(Me.SplitContainer3)
        Me.Database.ForeColor = System.Drawing.Color.Transparent
        Me.Database.ImageIndex = 0
        Me.Database.Location = New System.Drawing.Point(4, 31)
        Me.Database.Name = "Database"
        Me.Database.Padding = New System.Windows.Forms.Padding(3)
        Me.Database.Size = New System.Drawing.Size(410, 366)
        Me.Database.TabIndex = 0
        Me.Database.Tag = "0"
        Me.Database.Text = "Datab"
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.tabDatab)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.lvwProf100Dim)
        Me.SplitContainer3.Size = New System.Drawing.Size(404, 360)
        Me.SplitContainer3.SplitterDistance = 215
        Me.SplitContainer3.TabIndex = 189
        '
        'tabDatab
        '
        Me.tabDatab.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.tabDatab.Controls.Add(Me.TabPage5)
        Me.tabDatab.Controls.Add(Me.TabPage6)
        Me.tabDatab.Controls.Add(Me.TabPage7)
        Me.tabDatab.Controls.Add(Me.TabPage8)
        Me.tabDatab.Controls.Add(Me.TabPage9)
        Me.tabDatab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabDatab.ImageList = Me.ImageListDatabase
        Me.tabDatab.ItemSize = New System.Drawing.Size(24, 24)
        Me.tabDatab.Location = New System.Drawing.Point(0, 0)
        Me.tabDatab.Margin = New System.Windows.Forms.Padding(2)
        Me.tabDatab.Multiline = True
        Me.tabDatab.Name = "tabDatab"
        Me.tabDatab.Padding = New System.Drawing.Point(3, 3)
        Me.tabDatab.SelectedIndex = 0
        Me.tabDatab.Size = New System.Drawing.Size(215, 360)
        Me.tabDatab.TabIndex = 1
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.Transparent
        Me.TabPage5.Controls.Add(Me.treeHprof)
        Me.TabPage5.ForeColor = System.Drawing.Color.Transparent
        Me.TabPage5.ImageIndex = 0
        Me.TabPage5.Location = New System.Drawing.Point(28, 4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage5.Size = New System.Drawing.Size(183, 352)
        Me.TabPage5.TabIndex = 3
        Me.TabPage5.Text = " "
        '
        'treeHprof
        '
        Me.treeHprof.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.treeHprof.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeHprof.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.treeHprof.HideSelection = False
        Me.treeHprof.Location = New System.Drawing.Point(2, 2)
        Me.treeHprof.Margin = New System.Windows.Forms.Padding(2)
        Me.treeHprof.Name = "treeHprof"
        Me.treeHprof.Size = New System.Drawing.Size(179, 348)
        Me.treeHprof.TabIndex = 2
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.treeUprof)
        Me.TabPage6.ForeColor = System.Drawing.Color.Transparent
        Me.TabPage6.ImageIndex = 1
        Me.TabPage6.Location = New System.Drawing.Point(28, 4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage6.Size = New System.Drawing.Size(183, 352)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "  "
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'treeUprof
        '
        Me.treeUprof.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeUprof.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.treeUprof.HideSelection = False
        Me.treeUprof.Location = New System.Drawing.Point(2, 2)
        Me.treeUprof.Margin = New System.Windows.Forms.Padding(2)
        Me.treeUprof.Name = "treeUprof"
        Me.treeUprof.Size = New System.Drawing.Size(179, 348)
        Me.treeUprof.TabIndex = 1
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.treeRHSprof)
        Me.TabPage7.ForeColor = System.Drawing.Color.Transparent
        Me.TabPage7.ImageIndex = 4
        Me.TabPage7.Location = New System.Drawing.Point(28, 4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage7.Size = New System.Drawing.Size(183, 352)
        Me.TabPage7.TabIndex = 2
        Me.TabPage7.Text = " "
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'treeRHSprof
        '
        Me.treeRHSprof.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeRHSprof.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.treeRHSprof.HideSelection = False
        Me.treeRHSprof.Location = New System.Drawing.Point(2, 2)
        Me.treeRHSprof.Margin = New System.Windows.Forms.Padding(2)
        Me.treeRHSprof.Name = "treeRHSprof"
        Me.treeRHSprof.Size = New System.Drawing.Size(179, 348)
        Me.treeRHSprof.TabIndex = 2
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.treeTubeProf)
        Me.TabPage8.ForeColor = System.Drawing.Color.Transparent
        Me.TabPage8.ImageIndex = 7
        Me.TabPage8.Location = New System.Drawing.Point(28, 4)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage8.Size = New System.Drawing.Size(183, 352)
        Me.TabPage8.TabIndex = 4
        Me.TabPage8.Text = " "
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'treeTubeProf
        '
        Me.treeTubeProf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeTubeProf.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.treeTubeProf.Location = New System.Drawing.Point(2, 2)
        Me.treeTubeProf.Margin = New System.Windows.Forms.Padding(2)
        Me.treeTubeProf.Name = "treeTubeProf"
        Me.treeTubeProf.Size = New System.Drawing.Size(179, 348)
        Me.treeTubeProf.TabIndex = 2
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.treeLProf)
        Me.TabPage9.ImageIndex = 8
        Me.TabPage9.Location = New System.Drawing.Point(28, 4)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage9.Size = New System.Drawing.Size(183, 352)
        Me.TabPage9.TabIndex = 5
        Me.TabPage9.Text = " "
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'treeLProf
        '
        Me.treeLProf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeLProf.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.treeLProf.Location = New System.Drawing.Point(2, 2)
        Me.treeLProf.Margin = New System.Windows.Forms.Padding(2)
        Me.treeLProf.Name = "treeLProf"
        Me.treeLProf.Size = New System.Drawing.Size(179, 348)
        Me.treeLProf.TabIndex = 3
        '
        'ImageListDatabase
        '
        Me.ImageListDatabase.ImageStream = CType(resources.GetObject("ImageListDatabase.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListDatabase.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListDatabase.Images.SetKeyName(0, "Prof 101_24.png")
        Me.ImageListDatabase.Images.SetKeyName(1, "Prof 110_24.png")
        Me.ImageListDatabase.Images.SetKeyName(2, "Prof 141_24.png")
        Me.ImageListDatabase.Images.SetKeyName(3, "Prof 142_24.png")
        Me.ImageListDatabase.Images.SetKeyName(4, "Prof143_24.png")
        Me.ImageListDatabase.Images.SetKeyName(5, "Prof144_24.png")
        Me.ImageListDatabase.Images.SetKeyName(6, "prof 151_256.png")
        Me.ImageListDatabase.Images.SetKeyName(7, "prof 152_256.png")
        Me.ImageListDatabase.Images.SetKeyName(8, "Prof_161_32.png")
        Me.ImageListDatabase.Images.SetKeyName(9, "Prof_162_32.png")
        '
        'lvwProf100Dim
        '
        Me.lvwProf100Dim.Alignment = System.Windows.Forms.ListViewAlignment.Left
        Me.lvwProf100Dim.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwProf100Dim.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwProf100Dim.HideSelection = False
        Me.lvwProf100Dim.Location = New System.Drawing.Point(0, 0)
        Me.lvwProf100Dim.Name = "lvwProf100Dim"
        Me.lvwProf100Dim.Size = New System.Drawing.Size(185, 360)
        Me.lvwProf100Dim.TabIndex = 188
        Me.lvwProf100Dim.UseCompatibleStateImageBehavior = False
        '
        'Welded
        '
        Me.Welded.Controls.Add(Me.lvwWelded)
        Me.Welded.Controls.Add(Me.GroupBox3)
        Me.Welded.ForeColor = System.Drawing.Color.Transparent
        Me.Welded.ImageIndex = 2
        Me.Welded.Location = New System.Drawing.Point(4, 31)
        Me.Welded.Name = "Welded"
        Me.Welded.Padding = New System.Windows.Forms.Padding(3)
        Me.Welded.Size = New System.Drawing.Size(410, 366)
        Me.Welded.TabIndex = 1
        Me.Welded.Tag = "1"
        Me.Welded.Text = "Weld"
        Me.Welded.UseVisualStyleBackColor = True
        '
        'lvwWelded
        '
        Me.lvwWelded.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lvwWelded.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9})
        Me.lvwWelded.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwWelded.FullRowSelect = True
        Me.lvwWelded.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwWelded.HideSelection = False
        ListViewItem1.StateImageIndex = 0
        ListViewItem2.Checked = True
        ListViewItem2.StateImageIndex = 1
        Me.lvwWelded.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10})
        Me.lvwWelded.LargeImageList = Me.ImageListWelded
        Me.lvwWelded.Location = New System.Drawing.Point(6, 6)
        Me.lvwWelded.MultiSelect = False
        Me.lvwWelded.Name = "lvwWelded"
        Me.lvwWelded.Size = New System.Drawing.Size(196, 354)
        Me.lvwWelded.SmallImageList = Me.ImageListWelded
        Me.lvwWelded.TabIndex = 93
        Me.lvwWelded.UseCompatibleStateImageBehavior = False
        Me.lvwWelded.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Width = 190
        '
        'ImageListWelded
        '
        Me.ImageListWelded.ImageStream = CType(resources.GetObject("ImageListWelded.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListWelded.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListWelded.Images.SetKeyName(0, "Prof 201_24.png")
        Me.ImageListWelded.Images.SetKeyName(1, "Prof 202_24.png")
        Me.ImageListWelded.Images.SetKeyName(2, "Prof 210_24.png")
        Me.ImageListWelded.Images.SetKeyName(3, "Prof 220_24.png")
        Me.ImageListWelded.Images.SetKeyName(4, "Prof 221_24.png")
        Me.ImageListWelded.Images.SetKeyName(5, "Prof 222_24.png")
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.lbl206)
        Me.GroupBox3.Controls.Add(Me.lbl205)
        Me.GroupBox3.Controls.Add(Me.lbl204)
        Me.GroupBox3.Controls.Add(Me.lbl203)
        Me.GroupBox3.Controls.Add(Me.lbl202)
        Me.GroupBox3.Controls.Add(Me.txt206)
        Me.GroupBox3.Controls.Add(Me.txt205)
        Me.GroupBox3.Controls.Add(Me.txt204)
        Me.GroupBox3.Controls.Add(Me.txt203)
        Me.GroupBox3.Controls.Add(Me.txt202)
        Me.GroupBox3.Controls.Add(Me.txt201)
        Me.GroupBox3.Controls.Add(Me.lbl201)
        Me.GroupBox3.Location = New System.Drawing.Point(208, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(194, 354)
        Me.GroupBox3.TabIndex = 74
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Dimensions (mm)"
        '
        'lbl206
        '
        Me.lbl206.AutoSize = True
        Me.lbl206.ForeColor = System.Drawing.Color.Black
        Me.lbl206.Location = New System.Drawing.Point(20, 171)
        Me.lbl206.Name = "lbl206"
        Me.lbl206.Size = New System.Drawing.Size(28, 16)
        Me.lbl206.TabIndex = 85
        Me.lbl206.Text = "H ="
        '
        'lbl205
        '
        Me.lbl205.AutoSize = True
        Me.lbl205.ForeColor = System.Drawing.Color.Black
        Me.lbl205.Location = New System.Drawing.Point(20, 143)
        Me.lbl205.Name = "lbl205"
        Me.lbl205.Size = New System.Drawing.Size(28, 16)
        Me.lbl205.TabIndex = 84
        Me.lbl205.Text = "H ="
        '
        'lbl204
        '
        Me.lbl204.AutoSize = True
        Me.lbl204.ForeColor = System.Drawing.Color.Black
        Me.lbl204.Location = New System.Drawing.Point(20, 115)
        Me.lbl204.Name = "lbl204"
        Me.lbl204.Size = New System.Drawing.Size(28, 16)
        Me.lbl204.TabIndex = 83
        Me.lbl204.Text = "H ="
        '
        'lbl203
        '
        Me.lbl203.AutoSize = True
        Me.lbl203.ForeColor = System.Drawing.Color.Black
        Me.lbl203.Location = New System.Drawing.Point(20, 87)
        Me.lbl203.Name = "lbl203"
        Me.lbl203.Size = New System.Drawing.Size(28, 16)
        Me.lbl203.TabIndex = 82
        Me.lbl203.Text = "H ="
        '
        'lbl202
        '
        Me.lbl202.AutoSize = True
        Me.lbl202.ForeColor = System.Drawing.Color.Black
        Me.lbl202.Location = New System.Drawing.Point(20, 59)
        Me.lbl202.Name = "lbl202"
        Me.lbl202.Size = New System.Drawing.Size(28, 16)
        Me.lbl202.TabIndex = 81
        Me.lbl202.Text = "H ="
        '
        'txt206
        '
        Me.txt206.Location = New System.Drawing.Point(64, 168)
        Me.txt206.Name = "txt206"
        Me.txt206.Size = New System.Drawing.Size(67, 22)
        Me.txt206.TabIndex = 80
        Me.txt206.Tag = "5"
        '
        'txt205
        '
        Me.txt205.Location = New System.Drawing.Point(64, 140)
        Me.txt205.Name = "txt205"
        Me.txt205.Size = New System.Drawing.Size(67, 22)
        Me.txt205.TabIndex = 79
        Me.txt205.Tag = "4"
        '
        'txt204
        '
        Me.txt204.Location = New System.Drawing.Point(64, 112)
        Me.txt204.Name = "txt204"
        Me.txt204.Size = New System.Drawing.Size(67, 22)
        Me.txt204.TabIndex = 78
        Me.txt204.Tag = "3"
        '
        'txt203
        '
        Me.txt203.Location = New System.Drawing.Point(64, 84)
        Me.txt203.Name = "txt203"
        Me.txt203.Size = New System.Drawing.Size(67, 22)
        Me.txt203.TabIndex = 77
        Me.txt203.Tag = "2"
        '
        'txt202
        '
        Me.txt202.Location = New System.Drawing.Point(64, 56)
        Me.txt202.Name = "txt202"
        Me.txt202.Size = New System.Drawing.Size(67, 22)
        Me.txt202.TabIndex = 76
        Me.txt202.Tag = "1"
        '
        'txt201
        '
        Me.txt201.Location = New System.Drawing.Point(64, 28)
        Me.txt201.Name = "txt201"
        Me.txt201.Size = New System.Drawing.Size(67, 22)
        Me.txt201.TabIndex = 75
        Me.txt201.Tag = "0"
        '
        'lbl201
        '
        Me.lbl201.AutoSize = True
        Me.lbl201.BackColor = System.Drawing.Color.Transparent
        Me.lbl201.ForeColor = System.Drawing.Color.Black
        Me.lbl201.Location = New System.Drawing.Point(20, 34)
        Me.lbl201.Name = "lbl201"
        Me.lbl201.Size = New System.Drawing.Size(28, 16)
        Me.lbl201.TabIndex = 74
        Me.lbl201.Text = "H ="
        '
        'Other
        '
        Me.Other.Controls.Add(Me.lvwOther)
        Me.Other.Controls.Add(Me.grb300)
        Me.Other.ForeColor = System.Drawing.Color.Transparent
        Me.Other.ImageIndex = 4
        Me.Other.Location = New System.Drawing.Point(4, 31)
        Me.Other.Margin = New System.Windows.Forms.Padding(2)
        Me.Other.Name = "Other"
        Me.Other.Size = New System.Drawing.Size(410, 366)
        Me.Other.TabIndex = 5
        Me.Other.Tag = "2"
        Me.Other.Text = "Other"
        Me.Other.UseVisualStyleBackColor = True
        '
        'lvwOther
        '
        Me.lvwOther.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lvwOther.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvwOther.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwOther.FullRowSelect = True
        ListViewGroup1.Header = "ListViewGroup"
        ListViewGroup1.Name = "ListViewGroup1"
        ListViewGroup2.Header = "ListViewGroup"
        ListViewGroup2.Name = "ListViewGroup2"
        ListViewGroup3.Header = "ListViewGroup"
        ListViewGroup3.Name = "ListViewGroup3"
        Me.lvwOther.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3})
        Me.lvwOther.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwOther.HideSelection = False
        ListViewItem11.StateImageIndex = 0
        ListViewItem12.Checked = True
        ListViewItem12.StateImageIndex = 1
        Me.lvwOther.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem11, ListViewItem12, ListViewItem13, ListViewItem14})
        Me.lvwOther.LargeImageList = Me.ImageListOther
        Me.lvwOther.Location = New System.Drawing.Point(13, 14)
        Me.lvwOther.MultiSelect = False
        Me.lvwOther.Name = "lvwOther"
        Me.lvwOther.Size = New System.Drawing.Size(157, 349)
        Me.lvwOther.SmallImageList = Me.ImageListOther
        Me.lvwOther.TabIndex = 95
        Me.lvwOther.UseCompatibleStateImageBehavior = False
        Me.lvwOther.View = System.Windows.Forms.View.List
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 190
        '
        'ImageListOther
        '
        Me.ImageListOther.ImageStream = CType(resources.GetObject("ImageListOther.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListOther.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListOther.Images.SetKeyName(0, "Prof 301_32.png")
        Me.ImageListOther.Images.SetKeyName(1, "Prof 302_32.png")
        Me.ImageListOther.Images.SetKeyName(2, "Prof 303_32.png")
        Me.ImageListOther.Images.SetKeyName(3, "prof 310_64.png")
        Me.ImageListOther.Images.SetKeyName(4, "Prof 320_32.png")
        '
        'grb300
        '
        Me.grb300.Controls.Add(Me.txt302)
        Me.grb300.Controls.Add(Me.txt301)
        Me.grb300.Controls.Add(Me.lbl302)
        Me.grb300.Controls.Add(Me.lbl301)
        Me.grb300.Location = New System.Drawing.Point(176, 14)
        Me.grb300.Name = "grb300"
        Me.grb300.Size = New System.Drawing.Size(229, 171)
        Me.grb300.TabIndex = 86
        Me.grb300.TabStop = False
        Me.grb300.Text = "Dimensions (mm)"
        '
        'txt302
        '
        Me.txt302.Location = New System.Drawing.Point(69, 66)
        Me.txt302.Name = "txt302"
        Me.txt302.Size = New System.Drawing.Size(67, 22)
        Me.txt302.TabIndex = 83
        Me.txt302.Tag = "1"
        '
        'txt301
        '
        Me.txt301.Location = New System.Drawing.Point(69, 38)
        Me.txt301.Name = "txt301"
        Me.txt301.Size = New System.Drawing.Size(67, 22)
        Me.txt301.TabIndex = 82
        Me.txt301.Tag = "0"
        '
        'lbl302
        '
        Me.lbl302.AutoSize = True
        Me.lbl302.ForeColor = System.Drawing.Color.Black
        Me.lbl302.Location = New System.Drawing.Point(20, 69)
        Me.lbl302.Name = "lbl302"
        Me.lbl302.Size = New System.Drawing.Size(28, 16)
        Me.lbl302.TabIndex = 81
        Me.lbl302.Text = "H ="
        '
        'lbl301
        '
        Me.lbl301.AutoSize = True
        Me.lbl301.ForeColor = System.Drawing.Color.Black
        Me.lbl301.Location = New System.Drawing.Point(20, 43)
        Me.lbl301.Name = "lbl301"
        Me.lbl301.Size = New System.Drawing.Size(28, 16)
        Me.lbl301.TabIndex = 74
        Me.lbl301.Text = "H ="
        '
        'StiffPl
        '
        Me.StiffPl.Controls.Add(Me.chkFlangebuck)
        Me.StiffPl.Controls.Add(Me.treeStPlate)
        Me.StiffPl.Controls.Add(Me.GroupBox4)
        Me.StiffPl.ForeColor = System.Drawing.Color.Transparent
        Me.StiffPl.ImageIndex = 3
        Me.StiffPl.Location = New System.Drawing.Point(4, 31)
        Me.StiffPl.Name = "StiffPl"
        Me.StiffPl.Padding = New System.Windows.Forms.Padding(3)
        Me.StiffPl.Size = New System.Drawing.Size(410, 366)
        Me.StiffPl.TabIndex = 2
        Me.StiffPl.Tag = "3"
        Me.StiffPl.Text = "Stiff Pl"
        Me.StiffPl.UseVisualStyleBackColor = True
        '
        'chkFlangebuck
        '
        Me.chkFlangebuck.AutoSize = True
        Me.chkFlangebuck.ForeColor = System.Drawing.Color.Black
        Me.chkFlangebuck.Location = New System.Drawing.Point(10, 426)
        Me.chkFlangebuck.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFlangebuck.Name = "chkFlangebuck"
        Me.chkFlangebuck.Size = New System.Drawing.Size(250, 20)
        Me.chkFlangebuck.TabIndex = 99
        Me.chkFlangebuck.Text = "Flange buckling not taken into account"
        Me.chkFlangebuck.UseVisualStyleBackColor = True
        '
        'treeStPlate
        '
        Me.treeStPlate.Location = New System.Drawing.Point(11, 9)
        Me.treeStPlate.Name = "treeStPlate"
        Me.treeStPlate.Size = New System.Drawing.Size(179, 348)
        Me.treeStPlate.TabIndex = 97
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.txtPlb)
        Me.GroupBox4.Controls.Add(Me.lvwProf400Dim)
        Me.GroupBox4.Controls.Add(Me.grb410)
        Me.GroupBox4.Controls.Add(Me.txtPlt)
        Me.GroupBox4.Controls.Add(Me.lblPl2)
        Me.GroupBox4.Controls.Add(Me.lblPl1)
        Me.GroupBox4.Location = New System.Drawing.Point(196, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(208, 348)
        Me.GroupBox4.TabIndex = 75
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Plate (mm)"
        '
        'txtPlb
        '
        Me.txtPlb.Location = New System.Drawing.Point(104, 29)
        Me.txtPlb.Name = "txtPlb"
        Me.txtPlb.Size = New System.Drawing.Size(67, 22)
        Me.txtPlb.TabIndex = 84
        Me.txtPlb.Tag = "3"
        '
        'lvwProf400Dim
        '
        Me.lvwProf400Dim.HideSelection = False
        Me.lvwProf400Dim.Location = New System.Drawing.Point(155, 9)
        Me.lvwProf400Dim.Name = "lvwProf400Dim"
        Me.lvwProf400Dim.Size = New System.Drawing.Size(51, 42)
        Me.lvwProf400Dim.TabIndex = 98
        Me.lvwProf400Dim.UseCompatibleStateImageBehavior = False
        '
        'grb410
        '
        Me.grb410.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grb410.Controls.Add(Me.lbl405)
        Me.grb410.Controls.Add(Me.txt405)
        Me.grb410.Controls.Add(Me.txt401)
        Me.grb410.Controls.Add(Me.txt402)
        Me.grb410.Controls.Add(Me.txt404)
        Me.grb410.Controls.Add(Me.txt403)
        Me.grb410.Controls.Add(Me.lbl404)
        Me.grb410.Controls.Add(Me.lbl401)
        Me.grb410.Controls.Add(Me.lbl402)
        Me.grb410.Controls.Add(Me.lbl403)
        Me.grb410.Location = New System.Drawing.Point(10, 88)
        Me.grb410.Name = "grb410"
        Me.grb410.Size = New System.Drawing.Size(188, 254)
        Me.grb410.TabIndex = 93
        Me.grb410.TabStop = False
        Me.grb410.Text = "Stiffener (mm)"
        '
        'lbl405
        '
        Me.lbl405.AutoSize = True
        Me.lbl405.ForeColor = System.Drawing.Color.Black
        Me.lbl405.Location = New System.Drawing.Point(25, 151)
        Me.lbl405.Name = "lbl405"
        Me.lbl405.Size = New System.Drawing.Size(28, 16)
        Me.lbl405.TabIndex = 87
        Me.lbl405.Text = "H ="
        '
        'txt405
        '
        Me.txt405.Location = New System.Drawing.Point(104, 148)
        Me.txt405.Name = "txt405"
        Me.txt405.Size = New System.Drawing.Size(67, 22)
        Me.txt405.TabIndex = 86
        Me.txt405.Tag = "4"
        '
        'txt401
        '
        Me.txt401.Location = New System.Drawing.Point(104, 34)
        Me.txt401.Name = "txt401"
        Me.txt401.Size = New System.Drawing.Size(67, 22)
        Me.txt401.TabIndex = 82
        Me.txt401.Tag = "0"
        '
        'txt402
        '
        Me.txt402.Location = New System.Drawing.Point(104, 62)
        Me.txt402.Name = "txt402"
        Me.txt402.Size = New System.Drawing.Size(67, 22)
        Me.txt402.TabIndex = 83
        Me.txt402.Tag = "1"
        '
        'txt404
        '
        Me.txt404.Location = New System.Drawing.Point(104, 118)
        Me.txt404.Name = "txt404"
        Me.txt404.Size = New System.Drawing.Size(67, 22)
        Me.txt404.TabIndex = 80
        Me.txt404.Tag = "3"
        '
        'txt403
        '
        Me.txt403.Location = New System.Drawing.Point(104, 90)
        Me.txt403.Name = "txt403"
        Me.txt403.Size = New System.Drawing.Size(67, 22)
        Me.txt403.TabIndex = 79
        Me.txt403.Tag = "2"
        '
        'lbl404
        '
        Me.lbl404.AutoSize = True
        Me.lbl404.ForeColor = System.Drawing.Color.Black
        Me.lbl404.Location = New System.Drawing.Point(25, 121)
        Me.lbl404.Name = "lbl404"
        Me.lbl404.Size = New System.Drawing.Size(28, 16)
        Me.lbl404.TabIndex = 85
        Me.lbl404.Text = "H ="
        '
        'lbl401
        '
        Me.lbl401.AutoSize = True
        Me.lbl401.ForeColor = System.Drawing.Color.Black
        Me.lbl401.Location = New System.Drawing.Point(25, 39)
        Me.lbl401.Name = "lbl401"
        Me.lbl401.Size = New System.Drawing.Size(28, 16)
        Me.lbl401.TabIndex = 82
        Me.lbl401.Text = "H ="
        '
        'lbl402
        '
        Me.lbl402.AutoSize = True
        Me.lbl402.ForeColor = System.Drawing.Color.Black
        Me.lbl402.Location = New System.Drawing.Point(25, 65)
        Me.lbl402.Name = "lbl402"
        Me.lbl402.Size = New System.Drawing.Size(28, 16)
        Me.lbl402.TabIndex = 83
        Me.lbl402.Text = "H ="
        '
        'lbl403
        '
        Me.lbl403.AutoSize = True
        Me.lbl403.ForeColor = System.Drawing.Color.Black
        Me.lbl403.Location = New System.Drawing.Point(25, 93)
        Me.lbl403.Name = "lbl403"
        Me.lbl403.Size = New System.Drawing.Size(28, 16)
        Me.lbl403.TabIndex = 84
        Me.lbl403.Text = "H ="
        '
        'txtPlt
        '
        Me.txtPlt.Location = New System.Drawing.Point(104, 57)
        Me.txtPlt.Name = "txtPlt"
        Me.txtPlt.Size = New System.Drawing.Size(67, 22)
        Me.txtPlt.TabIndex = 85
        Me.txtPlt.Tag = "4"
        '
        'lblPl2
        '
        Me.lblPl2.AutoSize = True
        Me.lblPl2.ForeColor = System.Drawing.Color.Black
        Me.lblPl2.Location = New System.Drawing.Point(36, 60)
        Me.lblPl2.Name = "lblPl2"
        Me.lblPl2.Size = New System.Drawing.Size(23, 16)
        Me.lblPl2.TabIndex = 81
        Me.lblPl2.Text = "t ="
        '
        'lblPl1
        '
        Me.lblPl1.AutoSize = True
        Me.lblPl1.ForeColor = System.Drawing.Color.Black
        Me.lblPl1.Location = New System.Drawing.Point(33, 34)
        Me.lblPl1.Name = "lblPl1"
        Me.lblPl1.Size = New System.Drawing.Size(26, 16)
        Me.lblPl1.TabIndex = 74
        Me.lblPl1.Text = "b ="
        '
        'BuiltUp
        '
        Me.BuiltUp.Controls.Add(Me.tabBuiltUp)
        Me.BuiltUp.ForeColor = System.Drawing.Color.Transparent
        Me.BuiltUp.Location = New System.Drawing.Point(4, 31)
        Me.BuiltUp.Name = "BuiltUp"
        Me.BuiltUp.Size = New System.Drawing.Size(410, 366)
        Me.BuiltUp.TabIndex = 4
        Me.BuiltUp.Tag = "4"
        Me.BuiltUp.Text = "Built-Up"
        Me.BuiltUp.UseVisualStyleBackColor = True
        '
        'tabBuiltUp
        '
        Me.tabBuiltUp.Controls.Add(Me.BUTyp1)
        Me.tabBuiltUp.Controls.Add(Me.BUType2)
        Me.tabBuiltUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabBuiltUp.ImageList = Me.ImageList1
        Me.tabBuiltUp.Location = New System.Drawing.Point(0, 0)
        Me.tabBuiltUp.Name = "tabBuiltUp"
        Me.tabBuiltUp.SelectedIndex = 0
        Me.tabBuiltUp.Size = New System.Drawing.Size(410, 366)
        Me.tabBuiltUp.TabIndex = 142
        '
        'BUTyp1
        '
        Me.BUTyp1.Controls.Add(Me.Dgv501)
        Me.BUTyp1.Location = New System.Drawing.Point(4, 31)
        Me.BUTyp1.Name = "BUTyp1"
        Me.BUTyp1.Padding = New System.Windows.Forms.Padding(3)
        Me.BUTyp1.Size = New System.Drawing.Size(402, 331)
        Me.BUTyp1.TabIndex = 0
        Me.BUTyp1.Text = "Type 1"
        Me.BUTyp1.UseVisualStyleBackColor = True
        '
        'Dgv501
        '
        Me.Dgv501.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Dgv501.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgv501.Location = New System.Drawing.Point(3, -1)
        Me.Dgv501.Name = "Dgv501"
        Me.Dgv501.RowHeadersWidth = 51
        Me.Dgv501.Size = New System.Drawing.Size(393, 333)
        Me.Dgv501.TabIndex = 141
        '
        'BUType2
        '
        Me.BUType2.Controls.Add(Me.Dgv502)
        Me.BUType2.Controls.Add(Me.Button5)
        Me.BUType2.Controls.Add(Me.Button2)
        Me.BUType2.Controls.Add(Me.GroupBox6)
        Me.BUType2.ImageIndex = 7
        Me.BUType2.Location = New System.Drawing.Point(4, 31)
        Me.BUType2.Name = "BUType2"
        Me.BUType2.Padding = New System.Windows.Forms.Padding(3)
        Me.BUType2.Size = New System.Drawing.Size(402, 331)
        Me.BUType2.TabIndex = 1
        Me.BUType2.Text = "Thin"
        Me.BUType2.UseVisualStyleBackColor = True
        '
        'Dgv502
        '
        Me.Dgv502.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Dgv502.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgv502.Location = New System.Drawing.Point(9, 117)
        Me.Dgv502.Name = "Dgv502"
        Me.Dgv502.RowHeadersWidth = 51
        Me.Dgv502.Size = New System.Drawing.Size(391, 208)
        Me.Dgv502.TabIndex = 175
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(174, 74)
        Me.Button5.Margin = New System.Windows.Forms.Padding(2)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(180, 38)
        Me.Button5.TabIndex = 174
        Me.Button5.Text = "  Remove Node"
        Me.Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button5.UseVisualStyleBackColor = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.txt502z)
        Me.GroupBox6.Controls.Add(Me.txt502y)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Location = New System.Drawing.Point(9, 9)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(391, 60)
        Me.GroupBox6.TabIndex = 144
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "StartNode"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(249, 29)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(26, 16)
        Me.Label10.TabIndex = 92
        Me.Label10.Text = "z ="
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(115, 29)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 16)
        Me.Label11.TabIndex = 91
        Me.Label11.Text = "y ="
        '
        'txt502z
        '
        Me.txt502z.Location = New System.Drawing.Point(286, 25)
        Me.txt502z.Name = "txt502z"
        Me.txt502z.Size = New System.Drawing.Size(69, 22)
        Me.txt502z.TabIndex = 87
        Me.txt502z.Tag = "1"
        '
        'txt502y
        '
        Me.txt502y.Location = New System.Drawing.Point(165, 25)
        Me.txt502y.Name = "txt502y"
        Me.txt502y.Size = New System.Drawing.Size(69, 22)
        Me.txt502y.TabIndex = 86
        Me.txt502y.Tag = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(6, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 16)
        Me.Label12.TabIndex = 85
        Me.Label12.Text = "Node 0:"
        '
        'General
        '
        Me.General.Controls.Add(Me.grb320)
        Me.General.ForeColor = System.Drawing.Color.Transparent
        Me.General.Location = New System.Drawing.Point(4, 31)
        Me.General.Name = "General"
        Me.General.Size = New System.Drawing.Size(410, 366)
        Me.General.TabIndex = 8
        Me.General.Text = "User"
        Me.General.UseVisualStyleBackColor = True
        '
        'grb320
        '
        Me.grb320.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grb320.Controls.Add(Me.Label4)
        Me.grb320.Controls.Add(Me.txt331)
        Me.grb320.Controls.Add(Me.Label1)
        Me.grb320.Controls.Add(Me.txt327)
        Me.grb320.Controls.Add(Me.lbl310)
        Me.grb320.Controls.Add(Me.txt330)
        Me.grb320.Controls.Add(Me.lbl309)
        Me.grb320.Controls.Add(Me.lbl308)
        Me.grb320.Controls.Add(Me.lbl307)
        Me.grb320.Controls.Add(Me.lbl306)
        Me.grb320.Controls.Add(Me.lbl305)
        Me.grb320.Controls.Add(Me.lbl304)
        Me.grb320.Controls.Add(Me.lbl322)
        Me.grb320.Controls.Add(Me.txt329)
        Me.grb320.Controls.Add(Me.txt328)
        Me.grb320.Controls.Add(Me.txt326)
        Me.grb320.Controls.Add(Me.txt325)
        Me.grb320.Controls.Add(Me.txt324)
        Me.grb320.Controls.Add(Me.txt323)
        Me.grb320.Controls.Add(Me.txt322)
        Me.grb320.Controls.Add(Me.txt321)
        Me.grb320.Controls.Add(Me.txt320)
        Me.grb320.Controls.Add(Me.lbl321)
        Me.grb320.Controls.Add(Me.lbl320)
        Me.grb320.Location = New System.Drawing.Point(9, 3)
        Me.grb320.Name = "grb320"
        Me.grb320.Size = New System.Drawing.Size(395, 375)
        Me.grb320.TabIndex = 89
        Me.grb320.TabStop = False
        Me.grb320.Text = "Properties (mm)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(209, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 16)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "Wpl,z ="
        '
        'txt331
        '
        Me.txt331.Location = New System.Drawing.Point(279, 149)
        Me.txt331.Name = "txt331"
        Me.txt331.Size = New System.Drawing.Size(80, 22)
        Me.txt331.TabIndex = 102
        Me.txt331.Tag = "10"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(11, 236)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 16)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "Iw ="
        '
        'txt327
        '
        Me.txt327.Location = New System.Drawing.Point(88, 233)
        Me.txt327.Name = "txt327"
        Me.txt327.Size = New System.Drawing.Size(80, 22)
        Me.txt327.TabIndex = 100
        Me.txt327.Tag = "6"
        '
        'lbl310
        '
        Me.lbl310.AutoSize = True
        Me.lbl310.ForeColor = System.Drawing.Color.Black
        Me.lbl310.Location = New System.Drawing.Point(209, 124)
        Me.lbl310.Name = "lbl310"
        Me.lbl310.Size = New System.Drawing.Size(53, 16)
        Me.lbl310.TabIndex = 99
        Me.lbl310.Text = "Wpl,y ="
        '
        'txt330
        '
        Me.txt330.Location = New System.Drawing.Point(279, 121)
        Me.txt330.Name = "txt330"
        Me.txt330.Size = New System.Drawing.Size(80, 22)
        Me.txt330.TabIndex = 98
        Me.txt330.Tag = "9"
        '
        'lbl309
        '
        Me.lbl309.AutoSize = True
        Me.lbl309.ForeColor = System.Drawing.Color.Black
        Me.lbl309.Location = New System.Drawing.Point(209, 96)
        Me.lbl309.Name = "lbl309"
        Me.lbl309.Size = New System.Drawing.Size(53, 16)
        Me.lbl309.TabIndex = 97
        Me.lbl309.Text = "Wel,z ="
        '
        'lbl308
        '
        Me.lbl308.AutoSize = True
        Me.lbl308.ForeColor = System.Drawing.Color.Black
        Me.lbl308.Location = New System.Drawing.Point(209, 68)
        Me.lbl308.Name = "lbl308"
        Me.lbl308.Size = New System.Drawing.Size(53, 16)
        Me.lbl308.TabIndex = 96
        Me.lbl308.Text = "Wel,y ="
        '
        'lbl307
        '
        Me.lbl307.AutoSize = True
        Me.lbl307.ForeColor = System.Drawing.Color.Black
        Me.lbl307.Location = New System.Drawing.Point(11, 208)
        Me.lbl307.Name = "lbl307"
        Me.lbl307.Size = New System.Drawing.Size(29, 16)
        Me.lbl307.TabIndex = 95
        Me.lbl307.Text = "Iz ="
        '
        'lbl306
        '
        Me.lbl306.AutoSize = True
        Me.lbl306.ForeColor = System.Drawing.Color.Black
        Me.lbl306.Location = New System.Drawing.Point(11, 180)
        Me.lbl306.Name = "lbl306"
        Me.lbl306.Size = New System.Drawing.Size(29, 16)
        Me.lbl306.TabIndex = 94
        Me.lbl306.Text = "Iy ="
        '
        'lbl305
        '
        Me.lbl305.AutoSize = True
        Me.lbl305.ForeColor = System.Drawing.Color.Black
        Me.lbl305.Location = New System.Drawing.Point(11, 149)
        Me.lbl305.Name = "lbl305"
        Me.lbl305.Size = New System.Drawing.Size(29, 16)
        Me.lbl305.TabIndex = 93
        Me.lbl305.Text = "Ix ="
        '
        'lbl304
        '
        Me.lbl304.AutoSize = True
        Me.lbl304.ForeColor = System.Drawing.Color.Black
        Me.lbl304.Location = New System.Drawing.Point(9, 124)
        Me.lbl304.Name = "lbl304"
        Me.lbl304.Size = New System.Drawing.Size(35, 16)
        Me.lbl304.TabIndex = 92
        Me.lbl304.Text = "Az ="
        '
        'lbl322
        '
        Me.lbl322.AutoSize = True
        Me.lbl322.ForeColor = System.Drawing.Color.Black
        Me.lbl322.Location = New System.Drawing.Point(9, 96)
        Me.lbl322.Name = "lbl322"
        Me.lbl322.Size = New System.Drawing.Size(35, 16)
        Me.lbl322.TabIndex = 91
        Me.lbl322.Text = "Ay ="
        '
        'txt329
        '
        Me.txt329.Location = New System.Drawing.Point(279, 93)
        Me.txt329.Name = "txt329"
        Me.txt329.Size = New System.Drawing.Size(80, 22)
        Me.txt329.TabIndex = 90
        Me.txt329.Tag = "8"
        '
        'txt328
        '
        Me.txt328.Location = New System.Drawing.Point(279, 68)
        Me.txt328.Name = "txt328"
        Me.txt328.Size = New System.Drawing.Size(80, 22)
        Me.txt328.TabIndex = 89
        Me.txt328.Tag = "7"
        '
        'txt326
        '
        Me.txt326.Location = New System.Drawing.Point(88, 205)
        Me.txt326.Name = "txt326"
        Me.txt326.Size = New System.Drawing.Size(80, 22)
        Me.txt326.TabIndex = 88
        Me.txt326.Tag = "5"
        '
        'txt325
        '
        Me.txt325.Location = New System.Drawing.Point(89, 177)
        Me.txt325.Name = "txt325"
        Me.txt325.Size = New System.Drawing.Size(80, 22)
        Me.txt325.TabIndex = 87
        Me.txt325.Tag = "4"
        '
        'txt324
        '
        Me.txt324.Location = New System.Drawing.Point(88, 149)
        Me.txt324.Name = "txt324"
        Me.txt324.Size = New System.Drawing.Size(80, 22)
        Me.txt324.TabIndex = 86
        Me.txt324.Tag = "3"
        '
        'txt323
        '
        Me.txt323.Location = New System.Drawing.Point(88, 121)
        Me.txt323.Name = "txt323"
        Me.txt323.Size = New System.Drawing.Size(80, 22)
        Me.txt323.TabIndex = 85
        Me.txt323.Tag = "2"
        '
        'txt322
        '
        Me.txt322.Location = New System.Drawing.Point(88, 93)
        Me.txt322.Name = "txt322"
        Me.txt322.Size = New System.Drawing.Size(80, 22)
        Me.txt322.TabIndex = 84
        Me.txt322.Tag = "1"
        '
        'txt321
        '
        Me.txt321.Location = New System.Drawing.Point(88, 65)
        Me.txt321.Name = "txt321"
        Me.txt321.Size = New System.Drawing.Size(80, 22)
        Me.txt321.TabIndex = 83
        Me.txt321.Tag = "0"
        '
        'txt320
        '
        Me.txt320.Location = New System.Drawing.Point(89, 34)
        Me.txt320.Name = "txt320"
        Me.txt320.Size = New System.Drawing.Size(80, 22)
        Me.txt320.TabIndex = 82
        Me.txt320.Tag = "22"
        '
        'lbl321
        '
        Me.lbl321.AutoSize = True
        Me.lbl321.ForeColor = System.Drawing.Color.Black
        Me.lbl321.Location = New System.Drawing.Point(9, 68)
        Me.lbl321.Name = "lbl321"
        Me.lbl321.Size = New System.Drawing.Size(35, 16)
        Me.lbl321.TabIndex = 81
        Me.lbl321.Text = "Ax ="
        '
        'lbl320
        '
        Me.lbl320.AutoSize = True
        Me.lbl320.ForeColor = System.Drawing.Color.Black
        Me.lbl320.Location = New System.Drawing.Point(9, 38)
        Me.lbl320.Name = "lbl320"
        Me.lbl320.Size = New System.Drawing.Size(53, 16)
        Me.lbl320.TabIndex = 74
        Me.lbl320.Text = "Name ="
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label2.Location = New System.Drawing.Point(123, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 17)
        Me.Label2.TabIndex = 186
        Me.Label2.Text = "Sectionlist"
        '
        'lboxProfList
        '
        Me.lboxProfList.FormattingEnabled = True
        Me.lboxProfList.ItemHeight = 16
        Me.lboxProfList.Location = New System.Drawing.Point(122, 95)
        Me.lboxProfList.Name = "lboxProfList"
        Me.lboxProfList.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lboxProfList.Size = New System.Drawing.Size(286, 180)
        Me.lboxProfList.TabIndex = 185
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.SystemColors.Window
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(212, 281)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(160, 33)
        Me.Button1.TabIndex = 182
        Me.Button1.Text = " Save as Default"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.Location = New System.Drawing.Point(9, 99)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(108, 28)
        Me.btnDelete.TabIndex = 172
        Me.btnDelete.Text = "  Profile"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btmOk
        '
        Me.btmOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btmOk.AutoSize = True
        Me.btmOk.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btmOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btmOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btmOk.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btmOk.Image = CType(resources.GetObject("btmOk.Image"), System.Drawing.Image)
        Me.btmOk.Location = New System.Drawing.Point(18, 281)
        Me.btmOk.Name = "btmOk"
        Me.btmOk.Size = New System.Drawing.Size(88, 33)
        Me.btmOk.TabIndex = 181
        Me.btmOk.Text = " OK"
        Me.btmOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btmOk.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.AutoSize = True
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(113, 281)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(93, 33)
        Me.btnCancel.TabIndex = 180
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cboMat)
        Me.GroupBox1.Location = New System.Drawing.Point(237, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(177, 56)
        Me.GroupBox1.TabIndex = 179
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Material"
        '
        'cboMat
        '
        Me.cboMat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboMat.FormattingEnabled = True
        Me.cboMat.Location = New System.Drawing.Point(6, 21)
        Me.cboMat.Name = "cboMat"
        Me.cboMat.Size = New System.Drawing.Size(165, 24)
        Me.cboMat.TabIndex = 178
        '
        'btnDown
        '
        Me.btnDown.BackColor = System.Drawing.Color.White
        Me.btnDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDown.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDown.Image = CType(resources.GetObject("btnDown.Image"), System.Drawing.Image)
        Me.btnDown.Location = New System.Drawing.Point(9, 167)
        Me.btnDown.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(32, 35)
        Me.btnDown.TabIndex = 173
        Me.btnDown.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDown.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Location = New System.Drawing.Point(4, 355)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(271, 59)
        Me.Panel1.TabIndex = 176
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button4.BackColor = System.Drawing.SystemColors.Window
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(423, 9)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(155, 40)
        Me.Button4.TabIndex = 172
        Me.Button4.Text = "Open Default"
        Me.Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button4.UseVisualStyleBackColor = False
        '
        'btnUp
        '
        Me.btnUp.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUp.Image = CType(resources.GetObject("btnUp.Image"), System.Drawing.Image)
        Me.btnUp.Location = New System.Drawing.Point(10, 131)
        Me.btnUp.Margin = New System.Windows.Forms.Padding(2)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(32, 32)
        Me.btnUp.TabIndex = 174
        Me.btnUp.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtProfName)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(228, 56)
        Me.GroupBox2.TabIndex = 170
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Section Name"
        '
        'txtProfName
        '
        Me.txtProfName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProfName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfName.Location = New System.Drawing.Point(9, 24)
        Me.txtProfName.Name = "txtProfName"
        Me.txtProfName.Size = New System.Drawing.Size(209, 22)
        Me.txtProfName.TabIndex = 61
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel2)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer4)
        Me.SplitContainer2.Size = New System.Drawing.Size(549, 737)
        Me.SplitContainer2.SplitterDistance = 409
        Me.SplitContainer2.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.Pic1)
        Me.Panel2.Location = New System.Drawing.Point(4, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(538, 396)
        Me.Panel2.TabIndex = 3
        '
        'Pic1
        '
        Me.Pic1.BackColor = System.Drawing.Color.White
        Me.Pic1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pic1.Location = New System.Drawing.Point(0, 0)
        Me.Pic1.Name = "Pic1"
        Me.Pic1.Size = New System.Drawing.Size(538, 396)
        Me.Pic1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Pic1.TabIndex = 2
        Me.Pic1.TabStop = False
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4.Name = "SplitContainer4"
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.lvwProfProp)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.lvwProfCap)
        Me.SplitContainer4.Size = New System.Drawing.Size(545, 320)
        Me.SplitContainer4.SplitterDistance = 268
        Me.SplitContainer4.SplitterWidth = 9
        Me.SplitContainer4.TabIndex = 32
        '
        'lvwProfProp
        '
        Me.lvwProfProp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwProfProp.HideSelection = False
        Me.lvwProfProp.Location = New System.Drawing.Point(0, 0)
        Me.lvwProfProp.Name = "lvwProfProp"
        Me.lvwProfProp.Size = New System.Drawing.Size(268, 320)
        Me.lvwProfProp.TabIndex = 29
        Me.lvwProfProp.UseCompatibleStateImageBehavior = False
        '
        'lvwProfCap
        '
        Me.lvwProfCap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwProfCap.HideSelection = False
        Me.lvwProfCap.Location = New System.Drawing.Point(0, 0)
        Me.lvwProfCap.Name = "lvwProfCap"
        Me.lvwProfCap.Size = New System.Drawing.Size(268, 320)
        Me.lvwProfCap.TabIndex = 30
        Me.lvwProfCap.UseCompatibleStateImageBehavior = False
        '
        'ImageListStPlate
        '
        Me.ImageListStPlate.ImageStream = CType(resources.GetObject("ImageListStPlate.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListStPlate.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListStPlate.Images.SetKeyName(0, "Prof_160_32.png")
        Me.ImageListStPlate.Images.SetKeyName(1, "Prof_161_32.png")
        Me.ImageListStPlate.Images.SetKeyName(2, "Prof_162_32.png")
        Me.ImageListStPlate.Images.SetKeyName(3, "Prof_163_32.png")
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(9, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(975, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.toolStripSeparator, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.toolStripSeparator1, Me.PrintPreviewToolStripMenuItem, Me.PrintToolStripMenuItem, Me.toolStripSeparator2, Me.mnuRec1, Me.mnuRec2, Me.mnuRec3, Me.mnuRec4, Me.ToolStripSeparator6, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = CType(resources.GetObject("NewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(186, 26)
        Me.NewToolStripMenuItem.Text = "&New"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(186, 26)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(183, 6)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(186, 26)
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(186, 26)
        Me.SaveAsToolStripMenuItem.Text = "Save &As"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(183, 6)
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Image = CType(resources.GetObject("PrintPreviewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(186, 26)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Pre&view"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(186, 26)
        Me.PrintToolStripMenuItem.Text = "&Print"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(183, 6)
        '
        'mnuRec1
        '
        Me.mnuRec1.Name = "mnuRec1"
        Me.mnuRec1.Size = New System.Drawing.Size(186, 26)
        Me.mnuRec1.Text = "ToolStripMenuItem1"
        '
        'mnuRec2
        '
        Me.mnuRec2.Name = "mnuRec2"
        Me.mnuRec2.Size = New System.Drawing.Size(186, 26)
        Me.mnuRec2.Text = "ToolStripMenuItem2"
        '
        'mnuRec3
        '
        Me.mnuRec3.Name = "mnuRec3"
        Me.mnuRec3.Size = New System.Drawing.Size(186, 26)
        Me.mnuRec3.Text = "ToolStripMenuItem1"
        '
        'mnuRec4
        '
        Me.mnuRec4.Name = "mnuRec4"
        Me.mnuRec4.Size = New System.Drawing.Size(186, 26)
        Me.mnuRec4.Text = "ToolStripMenuItem2"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(183, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(186, 26)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.RedoToolStripMenuItem, Me.toolStripSeparator3, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.toolStripSeparator4, Me.SelectAllToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "&Edit"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(148, 26)
        Me.UndoToolStripMenuItem.Text = "&Undo"
        '
        'RedoToolStripMenuItem
        '
        Me.RedoToolStripMenuItem.Name = "RedoToolStripMenuItem"
        Me.RedoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.RedoToolStripMenuItem.Size = New System.Drawing.Size(148, 26)
        Me.RedoToolStripMenuItem.Text = "&Redo"
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        Me.toolStripSeparator3.Size = New System.Drawing.Size(145, 6)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(148, 26)
        Me.CutToolStripMenuItem.Text = "Cu&t"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(148, 26)
        Me.CopyToolStripMenuItem.Text = "&Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(148, 26)
        Me.PasteToolStripMenuItem.Text = "&Paste"
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        Me.toolStripSeparator4.Size = New System.Drawing.Size(145, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(148, 26)
        Me.SelectAllToolStripMenuItem.Text = "Select &All"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CustomizeToolStripMenuItem, Me.OptionsToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(47, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'CustomizeToolStripMenuItem
        '
        Me.CustomizeToolStripMenuItem.Name = "CustomizeToolStripMenuItem"
        Me.CustomizeToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.CustomizeToolStripMenuItem.Text = "&Customize"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.SearchToolStripMenuItem, Me.toolStripSeparator5, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.IndexToolStripMenuItem.Text = "&Index"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.SearchToolStripMenuItem.Text = "&Search"
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(119, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.AboutToolStripMenuItem.Text = "&About..."
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmProfile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(975, 761)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(360, 354)
        Me.Name = "frmProfile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Section"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer6.Panel1.ResumeLayout(False)
        Me.SplitContainer6.Panel2.ResumeLayout(False)
        Me.SplitContainer6.Panel2.PerformLayout()
        CType(Me.SplitContainer6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer6.ResumeLayout(False)
        Me.tabProf.ResumeLayout(False)
        Me.Database.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.tabDatab.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.Welded.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Other.ResumeLayout(False)
        Me.grb300.ResumeLayout(False)
        Me.grb300.PerformLayout()
        Me.StiffPl.ResumeLayout(False)
        Me.StiffPl.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.grb410.ResumeLayout(False)
        Me.grb410.PerformLayout()
        Me.BuiltUp.ResumeLayout(False)
        Me.tabBuiltUp.ResumeLayout(False)
        Me.BUTyp1.ResumeLayout(False)
        CType(Me.Dgv501, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BUType2.ResumeLayout(False)
        CType(Me.Dgv502, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.General.ResumeLayout(False)
        Me.grb320.ResumeLayout(False)
        Me.grb320.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
