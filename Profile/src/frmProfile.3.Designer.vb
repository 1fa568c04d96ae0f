Partial Class frmProfile
    Inherits System.Windows.Forms.Form

    Friend WithEvents grb410 As System.Windows.Forms.GroupBox
    Friend WithEvents ImageListDatabase As System.Windows.Forms.ImageList
    Friend WithEvents tabDatab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents treeUprof As System.Windows.Forms.TreeView
    Friend WithEvents treeHprof As System.Windows.Forms.TreeView
    Friend WithEvents treeRHSprof As System.Windows.Forms.TreeView
    Friend WithEvents treeTubeProf As System.Windows.Forms.TreeView
    Friend WithEvents SplitContainer6 As System.Windows.Forms.SplitContainer
    Friend WithEvents txt401 As System.Windows.Forms.TextBox
    Friend WithEvents txt402 As System.Windows.Forms.TextBox
    Friend WithEvents txtPlb As System.Windows.Forms.TextBox
    Friend WithEvents txtPlt As System.Windows.Forms.TextBox
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents treeLProf As System.Windows.Forms.TreeView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtProfName As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents grb300 As System.Windows.Forms.GroupBox
    Friend WithEvents txt302 As System.Windows.Forms.TextBox
    Friend WithEvents txt301 As System.Windows.Forms.TextBox
    Friend WithEvents lbl302 As System.Windows.Forms.Label
    Friend WithEvents lbl301 As System.Windows.Forms.Label
    Friend WithEvents General As System.Windows.Forms.TabPage
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents lvwOther As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ImageListOther As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboMat As System.Windows.Forms.ComboBox
    Friend WithEvents Dgv501 As Profile.dgvMod
    Friend WithEvents ImageListStPlate As System.Windows.Forms.ImageList
    Friend WithEvents treeStPlate As System.Windows.Forms.TreeView
    Friend WithEvents lvwProf400Dim As System.Windows.Forms.ListView
    Friend WithEvents lbl405 As System.Windows.Forms.Label
    Friend WithEvents txt405 As System.Windows.Forms.TextBox
    Friend WithEvents chkFlangebuck As System.Windows.Forms.CheckBox
End Class
