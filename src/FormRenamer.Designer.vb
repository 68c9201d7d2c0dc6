Partial Class FormRenamer
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormRenamer))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.Menu_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_File_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Settings = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Settings_Save = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Settings_Load = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Settings_Default = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_SwitchTo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_SwitchTo_TagEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_SwitchTo_TagEditor_AndMove = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_SwitchTo_TagEditor_AndCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_Manual = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.Lista = New System.Windows.Forms.DataGridView()
        Me.State = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Folder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Filename = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Extension = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NewFilename = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NewExtension = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ListaMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviewedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OKTAGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TAGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OKFIXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FIXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WANTINGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RenamedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RENAMEDToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EXISTSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ERRORToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EMPTYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvertSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EmptySelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearSelectionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenSourceFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.CheckBox_RestrictFileTypes = New System.Windows.Forms.CheckBox()
        Me.TextBox_AcceptedFileTypes = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button_AddFolder = New System.Windows.Forms.Button()
        Me.Button_AddFiles = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox_FilenameSyntax = New System.Windows.Forms.TextBox()
        Me.Label_FilenameSyntax = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton_Custom = New System.Windows.Forms.RadioButton()
        Me.RadioButton_UCase = New System.Windows.Forms.RadioButton()
        Me.RadioButton_LCase = New System.Windows.Forms.RadioButton()
        Me.TextBox_CustomFileExtension = New System.Windows.Forms.TextBox()
        Me.RadioButton_NoChange = New System.Windows.Forms.RadioButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.CheckBox_ForceFix = New System.Windows.Forms.CheckBox()
        Me.CheckBox_AutoFix = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.CheckBox_Filename_AddSpace = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Filename_RemoveSpace = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Filename_Replace = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Filename_Capitalize = New System.Windows.Forms.CheckBox()
        Me.TextBox_MaxGroupTagLength = New System.Windows.Forms.TextBox()
        Me.CheckBox_Filename_RemoveGroup = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Filename_RemoveTrack = New System.Windows.Forms.CheckBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.CheckBox_UseWildcards = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TextBox_Delimeter = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox_Replacements = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Legend = New System.Windows.Forms.TabControl()
        Me.TabPage_Preview = New System.Windows.Forms.TabPage()
        Me.PictureBox_FIX = New System.Windows.Forms.PictureBox()
        Me.PictureBox_OKTAG = New System.Windows.Forms.PictureBox()
        Me.PictureBox_WANTING = New System.Windows.Forms.PictureBox()
        Me.PictureBox_OKFIX = New System.Windows.Forms.PictureBox()
        Me.PictureBox_TAG = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage_Rename = New System.Windows.Forms.TabPage()
        Me.PictureBox_EMPTY = New System.Windows.Forms.PictureBox()
        Me.PictureBox_ERROR = New System.Windows.Forms.PictureBox()
        Me.PictureBox_RENAMED = New System.Windows.Forms.PictureBox()
        Me.PictureBox_EXISTS = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox_USER = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Button_StepRename = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CheckBox_CaseSelection = New System.Windows.Forms.CheckBox()
        Me.Button_StepPreview = New System.Windows.Forms.Button()
        Me.ToolStrip_Status = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ProgressBar_Status = New System.Windows.Forms.ToolStripProgressBar()
        Me.StopButton = New System.Windows.Forms.ToolStripButton()
        Me.Label_Status = New System.Windows.Forms.ToolStripLabel()
        Me.Label_Status2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel_EscToCancel = New System.Windows.Forms.ToolStripLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MainMenu.SuspendLayout()
        CType(Me.Lista,System.ComponentModel.ISupportInitialize).BeginInit
        Me.ListaMenu.SuspendLayout
        Me.TabControl1.SuspendLayout
        Me.TabPage1.SuspendLayout
        Me.TabPage2.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me.TabPage6.SuspendLayout
        Me.GroupBox3.SuspendLayout
        Me.TabPage3.SuspendLayout
        Me.TabPage4.SuspendLayout
        Me.TabPage5.SuspendLayout
        Me.GroupBox4.SuspendLayout
        Me.GroupBox5.SuspendLayout
        Me.Legend.SuspendLayout
        Me.TabPage_Preview.SuspendLayout
        CType(Me.PictureBox_FIX,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBox_OKTAG,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBox_WANTING,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBox_OKFIX,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBox_TAG,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TabPage_Rename.SuspendLayout
        CType(Me.PictureBox_EMPTY,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBox_ERROR,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBox_RENAMED,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBox_EXISTS,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBox_USER,System.ComponentModel.ISupportInitialize).BeginInit
        Me.GroupBox6.SuspendLayout
        Me.ToolStrip_Status.SuspendLayout
        Me.SuspendLayout
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_File, Me.Menu_Settings, Me.Menu_SwitchTo, Me.Menu_Help})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(792, 24)
        Me.MainMenu.TabIndex = 1
        Me.MainMenu.Text = "MenuStrip1"
        '
        'Menu_File
        '
        Me.Menu_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_File_Exit})
        Me.Menu_File.Name = "Menu_File"
        Me.Menu_File.Size = New System.Drawing.Size(37, 20)
        Me.Menu_File.Text = "&File"
        '
        'Menu_File_Exit
        '
        Me.Menu_File_Exit.Image = CType(resources.GetObject("Menu_File_Exit.Image"),System.Drawing.Image)
        Me.Menu_File_Exit.Name = "Menu_File_Exit"
        Me.Menu_File_Exit.Size = New System.Drawing.Size(92, 22)
        Me.Menu_File_Exit.Text = "Exit"
        '
        'Menu_Settings
        '
        Me.Menu_Settings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Settings_Save, Me.Menu_Settings_Load, Me.ToolStripMenuItem1, Me.Menu_Settings_Default})
        Me.Menu_Settings.Name = "Menu_Settings"
        Me.Menu_Settings.Size = New System.Drawing.Size(61, 20)
        Me.Menu_Settings.Text = "&Settings"
        '
        'Menu_Settings_Save
        '
        Me.Menu_Settings_Save.Image = CType(resources.GetObject("Menu_Settings_Save.Image"),System.Drawing.Image)
        Me.Menu_Settings_Save.Name = "Menu_Settings_Save"
        Me.Menu_Settings_Save.Size = New System.Drawing.Size(159, 22)
        Me.Menu_Settings_Save.Text = "&Save"
        '
        'Menu_Settings_Load
        '
        Me.Menu_Settings_Load.Image = CType(resources.GetObject("Menu_Settings_Load.Image"),System.Drawing.Image)
        Me.Menu_Settings_Load.Name = "Menu_Settings_Load"
        Me.Menu_Settings_Load.Size = New System.Drawing.Size(159, 22)
        Me.Menu_Settings_Load.Text = "&Load"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(156, 6)
        '
        'Menu_Settings_Default
        '
        Me.Menu_Settings_Default.Name = "Menu_Settings_Default"
        Me.Menu_Settings_Default.Size = New System.Drawing.Size(159, 22)
        Me.Menu_Settings_Default.Text = "&Restore Defaults"
        '
        'Menu_SwitchTo
        '
        Me.Menu_SwitchTo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_SwitchTo_TagEditor, Me.Menu_SwitchTo_TagEditor_AndMove, Me.Menu_SwitchTo_TagEditor_AndCopy})
        Me.Menu_SwitchTo.Name = "Menu_SwitchTo"
        Me.Menu_SwitchTo.Size = New System.Drawing.Size(80, 20)
        Me.Menu_SwitchTo.Text = "Switch &to ..."
        '
        'Menu_SwitchTo_TagEditor
        '
        Me.Menu_SwitchTo_TagEditor.Name = "Menu_SwitchTo_TagEditor"
        Me.Menu_SwitchTo_TagEditor.Size = New System.Drawing.Size(233, 22)
        Me.Menu_SwitchTo_TagEditor.Text = "Tag &Editor"
        '
        'Menu_SwitchTo_TagEditor_AndMove
        '
        Me.Menu_SwitchTo_TagEditor_AndMove.Image = CType(resources.GetObject("Menu_SwitchTo_TagEditor_AndMove.Image"),System.Drawing.Image)
        Me.Menu_SwitchTo_TagEditor_AndMove.Name = "Menu_SwitchTo_TagEditor_AndMove"
        Me.Menu_SwitchTo_TagEditor_AndMove.Size = New System.Drawing.Size(233, 22)
        Me.Menu_SwitchTo_TagEditor_AndMove.Text = "Tag Editor And Move Selected"
        '
        'Menu_SwitchTo_TagEditor_AndCopy
        '
        Me.Menu_SwitchTo_TagEditor_AndCopy.Image = CType(resources.GetObject("Menu_SwitchTo_TagEditor_AndCopy.Image"),System.Drawing.Image)
        Me.Menu_SwitchTo_TagEditor_AndCopy.Name = "Menu_SwitchTo_TagEditor_AndCopy"
        Me.Menu_SwitchTo_TagEditor_AndCopy.Size = New System.Drawing.Size(233, 22)
        Me.Menu_SwitchTo_TagEditor_AndCopy.Text = "Tag Editor And Copy Selected"
        '
        'Menu_Help
        '
        Me.Menu_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Help_Manual, Me.Menu_Help_About})
        Me.Menu_Help.Name = "Menu_Help"
        Me.Menu_Help.Size = New System.Drawing.Size(44, 20)
        Me.Menu_Help.Text = "&Help"
        '
        'Menu_Help_Manual
        '
        Me.Menu_Help_Manual.Image = CType(resources.GetObject("Menu_Help_Manual.Image"),System.Drawing.Image)
        Me.Menu_Help_Manual.Name = "Menu_Help_Manual"
        Me.Menu_Help_Manual.Size = New System.Drawing.Size(114, 22)
        Me.Menu_Help_Manual.Text = "&Manual"
        '
        'Menu_Help_About
        '
        Me.Menu_Help_About.Name = "Menu_Help_About"
        Me.Menu_Help_About.Size = New System.Drawing.Size(114, 22)
        Me.Menu_Help_About.Text = "&About"
        '
        'Lista
        '
        Me.Lista.AllowDrop = true
        Me.Lista.AllowUserToAddRows = false
        Me.Lista.AllowUserToResizeRows = false
        Me.Lista.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Lista.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Lista.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Lista.ColumnHeadersHeight = 22
        Me.Lista.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Lista.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.State, Me.Folder, Me.Filename, Me.Extension, Me.NewFilename, Me.NewExtension})
        Me.Lista.Location = New System.Drawing.Point(0, 55)
        Me.Lista.Name = "Lista"
        Me.Lista.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Lista.Size = New System.Drawing.Size(792, 258)
        Me.Lista.TabIndex = 2
        Me.Lista.TabStop = false
        '
        'State
        '
        Me.State.HeaderText = "State"
        Me.State.MaxInputLength = 10
        Me.State.Name = "State"
        Me.State.ReadOnly = true
        Me.State.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.State.Width = 62
        '
        'Folder
        '
        Me.Folder.HeaderText = "Folder"
        Me.Folder.Name = "Folder"
        Me.Folder.ReadOnly = true
        '
        'Filename
        '
        Me.Filename.HeaderText = "Filename"
        Me.Filename.MaxInputLength = 256
        Me.Filename.Name = "Filename"
        Me.Filename.ReadOnly = true
        Me.Filename.Width = 220
        '
        'Extension
        '
        Me.Extension.HeaderText = "Extension"
        Me.Extension.MaxInputLength = 256
        Me.Extension.Name = "Extension"
        Me.Extension.ReadOnly = true
        Me.Extension.Width = 60
        '
        'NewFilename
        '
        Me.NewFilename.HeaderText = "New Filename"
        Me.NewFilename.MaxInputLength = 256
        Me.NewFilename.Name = "NewFilename"
        Me.NewFilename.Width = 220
        '
        'NewExtension
        '
        Me.NewExtension.HeaderText = "New Extension"
        Me.NewExtension.MaxInputLength = 256
        Me.NewExtension.Name = "NewExtension"
        Me.NewExtension.Width = 85
        '
        'ListaMenu
        '
        Me.ListaMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllToolStripMenuItem, Me.AllToolStripMenuItem, Me.InvertSelectionToolStripMenuItem, Me.ClearSelectionToolStripMenuItem, Me.ToolStripMenuItem3, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripSeparator1, Me.EmptySelectedToolStripMenuItem, Me.ClearSelectionToolStripMenuItem1, Me.ClearAllToolStripMenuItem, Me.ToolStripSeparator2, Me.OpenSourceFolderToolStripMenuItem})
        Me.ListaMenu.Name = "ListaMenu"
        Me.ListaMenu.Size = New System.Drawing.Size(225, 242)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreviewedToolStripMenuItem, Me.RenamedToolStripMenuItem})
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select By State"
        '
        'PreviewedToolStripMenuItem
        '
        Me.PreviewedToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OKTAGToolStripMenuItem, Me.TAGToolStripMenuItem, Me.OKFIXToolStripMenuItem, Me.FIXToolStripMenuItem, Me.WANTINGToolStripMenuItem})
        Me.PreviewedToolStripMenuItem.Name = "PreviewedToolStripMenuItem"
        Me.PreviewedToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.PreviewedToolStripMenuItem.Text = "Previewed"
        '
        'OKTAGToolStripMenuItem
        '
        Me.OKTAGToolStripMenuItem.Image = CType(resources.GetObject("OKTAGToolStripMenuItem.Image"),System.Drawing.Image)
        Me.OKTAGToolStripMenuItem.Name = "OKTAGToolStripMenuItem"
        Me.OKTAGToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.OKTAGToolStripMenuItem.Text = "OKTAG"
        '
        'TAGToolStripMenuItem
        '
        Me.TAGToolStripMenuItem.Image = CType(resources.GetObject("TAGToolStripMenuItem.Image"),System.Drawing.Image)
        Me.TAGToolStripMenuItem.Name = "TAGToolStripMenuItem"
        Me.TAGToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.TAGToolStripMenuItem.Text = "TAG"
        '
        'OKFIXToolStripMenuItem
        '
        Me.OKFIXToolStripMenuItem.Image = CType(resources.GetObject("OKFIXToolStripMenuItem.Image"),System.Drawing.Image)
        Me.OKFIXToolStripMenuItem.Name = "OKFIXToolStripMenuItem"
        Me.OKFIXToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.OKFIXToolStripMenuItem.Text = "OKFIX"
        '
        'FIXToolStripMenuItem
        '
        Me.FIXToolStripMenuItem.Image = CType(resources.GetObject("FIXToolStripMenuItem.Image"),System.Drawing.Image)
        Me.FIXToolStripMenuItem.Name = "FIXToolStripMenuItem"
        Me.FIXToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.FIXToolStripMenuItem.Text = "FIX"
        '
        'WANTINGToolStripMenuItem
        '
        Me.WANTINGToolStripMenuItem.Image = CType(resources.GetObject("WANTINGToolStripMenuItem.Image"),System.Drawing.Image)
        Me.WANTINGToolStripMenuItem.Name = "WANTINGToolStripMenuItem"
        Me.WANTINGToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.WANTINGToolStripMenuItem.Text = "WANTING"
        '
        'RenamedToolStripMenuItem
        '
        Me.RenamedToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RENAMEDToolStripMenuItem1, Me.EXISTSToolStripMenuItem, Me.ERRORToolStripMenuItem, Me.EMPTYToolStripMenuItem})
        Me.RenamedToolStripMenuItem.Name = "RenamedToolStripMenuItem"
        Me.RenamedToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.RenamedToolStripMenuItem.Text = "Renamed"
        '
        'RENAMEDToolStripMenuItem1
        '
        Me.RENAMEDToolStripMenuItem1.Image = CType(resources.GetObject("RENAMEDToolStripMenuItem1.Image"),System.Drawing.Image)
        Me.RENAMEDToolStripMenuItem1.Name = "RENAMEDToolStripMenuItem1"
        Me.RENAMEDToolStripMenuItem1.Size = New System.Drawing.Size(129, 22)
        Me.RENAMEDToolStripMenuItem1.Text = "RENAMED"
        '
        'EXISTSToolStripMenuItem
        '
        Me.EXISTSToolStripMenuItem.Image = CType(resources.GetObject("EXISTSToolStripMenuItem.Image"),System.Drawing.Image)
        Me.EXISTSToolStripMenuItem.Name = "EXISTSToolStripMenuItem"
        Me.EXISTSToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.EXISTSToolStripMenuItem.Text = "EXISTS"
        '
        'ERRORToolStripMenuItem
        '
        Me.ERRORToolStripMenuItem.Image = CType(resources.GetObject("ERRORToolStripMenuItem.Image"),System.Drawing.Image)
        Me.ERRORToolStripMenuItem.Name = "ERRORToolStripMenuItem"
        Me.ERRORToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.ERRORToolStripMenuItem.Text = "ERROR"
        '
        'EMPTYToolStripMenuItem
        '
        Me.EMPTYToolStripMenuItem.Image = CType(resources.GetObject("EMPTYToolStripMenuItem.Image"),System.Drawing.Image)
        Me.EMPTYToolStripMenuItem.Name = "EMPTYToolStripMenuItem"
        Me.EMPTYToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.EMPTYToolStripMenuItem.Text = "EMPTY"
        '
        'AllToolStripMenuItem
        '
        Me.AllToolStripMenuItem.Name = "AllToolStripMenuItem"
        Me.AllToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl +A"
        Me.AllToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.AllToolStripMenuItem.Text = "Select All"
        '
        'InvertSelectionToolStripMenuItem
        '
        Me.InvertSelectionToolStripMenuItem.Name = "InvertSelectionToolStripMenuItem"
        Me.InvertSelectionToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.I),System.Windows.Forms.Keys)
        Me.InvertSelectionToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.InvertSelectionToolStripMenuItem.Text = "Invert Selection"
        '
        'ClearSelectionToolStripMenuItem
        '
        Me.ClearSelectionToolStripMenuItem.Name = "ClearSelectionToolStripMenuItem"
        Me.ClearSelectionToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D),System.Windows.Forms.Keys)
        Me.ClearSelectionToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.ClearSelectionToolStripMenuItem.Text = "Deselect"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(221, 6)
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl +C"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl +V"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(221, 6)
        '
        'EmptySelectedToolStripMenuItem
        '
        Me.EmptySelectedToolStripMenuItem.Name = "EmptySelectedToolStripMenuItem"
        Me.EmptySelectedToolStripMenuItem.ShortcutKeyDisplayString = "Backspace"
        Me.EmptySelectedToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.EmptySelectedToolStripMenuItem.Text = "Empty Selected"
        '
        'ClearSelectionToolStripMenuItem1
        '
        Me.ClearSelectionToolStripMenuItem1.Name = "ClearSelectionToolStripMenuItem1"
        Me.ClearSelectionToolStripMenuItem1.ShortcutKeyDisplayString = "Del"
        Me.ClearSelectionToolStripMenuItem1.Size = New System.Drawing.Size(224, 22)
        Me.ClearSelectionToolStripMenuItem1.Text = "Clear Selected"
        '
        'ClearAllToolStripMenuItem
        '
        Me.ClearAllToolStripMenuItem.Name = "ClearAllToolStripMenuItem"
        Me.ClearAllToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.ClearAllToolStripMenuItem.Text = "Clear List"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(221, 6)
        '
        'OpenSourceFolderToolStripMenuItem
        '
        Me.OpenSourceFolderToolStripMenuItem.Image = CType(resources.GetObject("OpenSourceFolderToolStripMenuItem.Image"),System.Drawing.Image)
        Me.OpenSourceFolderToolStripMenuItem.Name = "OpenSourceFolderToolStripMenuItem"
        Me.OpenSourceFolderToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.OpenSourceFolderToolStripMenuItem.Text = "Open Source Folder"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(321, 322)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(338, 135)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CheckBox_RestrictFileTypes)
        Me.TabPage1.Controls.Add(Me.TextBox_AcceptedFileTypes)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Button_AddFolder)
        Me.TabPage1.Controls.Add(Me.Button_AddFiles)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(330, 109)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Add Files"
        Me.TabPage1.UseVisualStyleBackColor = true
        '
        'CheckBox_RestrictFileTypes
        '
        Me.CheckBox_RestrictFileTypes.AutoSize = true
        Me.CheckBox_RestrictFileTypes.Checked = true
        Me.CheckBox_RestrictFileTypes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_RestrictFileTypes.Location = New System.Drawing.Point(61, 60)
        Me.CheckBox_RestrictFileTypes.Name = "CheckBox_RestrictFileTypes"
        Me.CheckBox_RestrictFileTypes.Size = New System.Drawing.Size(213, 17)
        Me.CheckBox_RestrictFileTypes.TabIndex = 7
        Me.CheckBox_RestrictFileTypes.Text = "Restrict accepted file types to following:"
        Me.CheckBox_RestrictFileTypes.UseVisualStyleBackColor = true
        '
        'TextBox_AcceptedFileTypes
        '
        Me.TextBox_AcceptedFileTypes.Location = New System.Drawing.Point(77, 80)
        Me.TextBox_AcceptedFileTypes.Name = "TextBox_AcceptedFileTypes"
        Me.TextBox_AcceptedFileTypes.Size = New System.Drawing.Size(176, 20)
        Me.TextBox_AcceptedFileTypes.TabIndex = 8
        Me.TextBox_AcceptedFileTypes.Text = ".mp3;.ogg;.wma;.ape"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(58, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(223, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "(You can also drag and drop files and folders.)"
        '
        'Button_AddFolder
        '
        Me.Button_AddFolder.Location = New System.Drawing.Point(167, 22)
        Me.Button_AddFolder.Name = "Button_AddFolder"
        Me.Button_AddFolder.Size = New System.Drawing.Size(86, 29)
        Me.Button_AddFolder.TabIndex = 6
        Me.Button_AddFolder.Text = "Add Folder"
        Me.Button_AddFolder.UseVisualStyleBackColor = true
        '
        'Button_AddFiles
        '
        Me.Button_AddFiles.Location = New System.Drawing.Point(75, 22)
        Me.Button_AddFiles.Name = "Button_AddFiles"
        Me.Button_AddFiles.Size = New System.Drawing.Size(86, 29)
        Me.Button_AddFiles.TabIndex = 5
        Me.Button_AddFiles.Text = "Add Files"
        Me.Button_AddFiles.UseVisualStyleBackColor = true
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(330, 109)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Filename"
        Me.TabPage2.UseVisualStyleBackColor = true
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.Location = New System.Drawing.Point(145, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 26)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "%5 = Genre" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "%6 = Comment" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label12
        '
        Me.Label12.AutoSize = true
        Me.Label12.Location = New System.Drawing.Point(228, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(93, 26)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "%7 = Track" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "%8 = Total Tracks" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.Location = New System.Drawing.Point(77, 74)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 26)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "%3 = Album" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "%4 = Year"
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Location = New System.Drawing.Point(15, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 26)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "%1 = Artist" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "%2 = Title"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox_FilenameSyntax)
        Me.GroupBox2.Controls.Add(Me.Label_FilenameSyntax)
        Me.GroupBox2.Location = New System.Drawing.Point(19, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(293, 60)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "Filename Syntax"
        '
        'TextBox_FilenameSyntax
        '
        Me.TextBox_FilenameSyntax.Location = New System.Drawing.Point(6, 32)
        Me.TextBox_FilenameSyntax.Name = "TextBox_FilenameSyntax"
        Me.TextBox_FilenameSyntax.Size = New System.Drawing.Size(281, 20)
        Me.TextBox_FilenameSyntax.TabIndex = 9
        Me.TextBox_FilenameSyntax.Text = "%1 - %2"
        '
        'Label_FilenameSyntax
        '
        Me.Label_FilenameSyntax.AutoSize = true
        Me.Label_FilenameSyntax.Location = New System.Drawing.Point(6, 16)
        Me.Label_FilenameSyntax.Name = "Label_FilenameSyntax"
        Me.Label_FilenameSyntax.Size = New System.Drawing.Size(59, 13)
        Me.Label_FilenameSyntax.TabIndex = 0
        Me.Label_FilenameSyntax.Text = "Artist - Title"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox3)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(330, 109)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Extension"
        Me.TabPage6.UseVisualStyleBackColor = true
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton_Custom)
        Me.GroupBox3.Controls.Add(Me.RadioButton_UCase)
        Me.GroupBox3.Controls.Add(Me.RadioButton_LCase)
        Me.GroupBox3.Controls.Add(Me.TextBox_CustomFileExtension)
        Me.GroupBox3.Controls.Add(Me.RadioButton_NoChange)
        Me.GroupBox3.Location = New System.Drawing.Point(70, 27)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 49)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "File Extension"
        '
        'RadioButton_Custom
        '
        Me.RadioButton_Custom.AutoSize = true
        Me.RadioButton_Custom.Location = New System.Drawing.Point(93, 12)
        Me.RadioButton_Custom.Name = "RadioButton_Custom"
        Me.RadioButton_Custom.Size = New System.Drawing.Size(63, 17)
        Me.RadioButton_Custom.TabIndex = 12
        Me.RadioButton_Custom.TabStop = true
        Me.RadioButton_Custom.Text = "Custom:"
        Me.RadioButton_Custom.UseVisualStyleBackColor = true
        '
        'RadioButton_UCase
        '
        Me.RadioButton_UCase.AutoSize = true
        Me.RadioButton_UCase.Location = New System.Drawing.Point(6, 12)
        Me.RadioButton_UCase.Name = "RadioButton_UCase"
        Me.RadioButton_UCase.Size = New System.Drawing.Size(81, 17)
        Me.RadioButton_UCase.TabIndex = 10
        Me.RadioButton_UCase.TabStop = true
        Me.RadioButton_UCase.Text = "Upper Case"
        Me.RadioButton_UCase.UseVisualStyleBackColor = true
        '
        'RadioButton_LCase
        '
        Me.RadioButton_LCase.AutoSize = true
        Me.RadioButton_LCase.Checked = true
        Me.RadioButton_LCase.Location = New System.Drawing.Point(6, 30)
        Me.RadioButton_LCase.Name = "RadioButton_LCase"
        Me.RadioButton_LCase.Size = New System.Drawing.Size(81, 17)
        Me.RadioButton_LCase.TabIndex = 11
        Me.RadioButton_LCase.TabStop = true
        Me.RadioButton_LCase.Text = "Lower Case"
        Me.RadioButton_LCase.UseVisualStyleBackColor = true
        '
        'TextBox_CustomFileExtension
        '
        Me.TextBox_CustomFileExtension.Location = New System.Drawing.Point(157, 11)
        Me.TextBox_CustomFileExtension.Name = "TextBox_CustomFileExtension"
        Me.TextBox_CustomFileExtension.Size = New System.Drawing.Size(38, 20)
        Me.TextBox_CustomFileExtension.TabIndex = 14
        Me.TextBox_CustomFileExtension.TabStop = false
        Me.TextBox_CustomFileExtension.Text = ".mp3"
        '
        'RadioButton_NoChange
        '
        Me.RadioButton_NoChange.AutoSize = true
        Me.RadioButton_NoChange.Location = New System.Drawing.Point(93, 30)
        Me.RadioButton_NoChange.Name = "RadioButton_NoChange"
        Me.RadioButton_NoChange.Size = New System.Drawing.Size(79, 17)
        Me.RadioButton_NoChange.TabIndex = 13
        Me.RadioButton_NoChange.TabStop = true
        Me.RadioButton_NoChange.Text = "No Change"
        Me.RadioButton_NoChange.UseVisualStyleBackColor = true
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.CheckBox_ForceFix)
        Me.TabPage3.Controls.Add(Me.CheckBox_AutoFix)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(330, 109)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Fix"
        Me.TabPage3.UseVisualStyleBackColor = true
        '
        'CheckBox_ForceFix
        '
        Me.CheckBox_ForceFix.AutoSize = true
        Me.CheckBox_ForceFix.Location = New System.Drawing.Point(80, 49)
        Me.CheckBox_ForceFix.Name = "CheckBox_ForceFix"
        Me.CheckBox_ForceFix.Size = New System.Drawing.Size(69, 17)
        Me.CheckBox_ForceFix.TabIndex = 15
        Me.CheckBox_ForceFix.Text = "Force Fix"
        Me.CheckBox_ForceFix.UseVisualStyleBackColor = true
        '
        'CheckBox_AutoFix
        '
        Me.CheckBox_AutoFix.Location = New System.Drawing.Point(80, 61)
        Me.CheckBox_AutoFix.Name = "CheckBox_AutoFix"
        Me.CheckBox_AutoFix.Size = New System.Drawing.Size(204, 37)
        Me.CheckBox_AutoFix.TabIndex = 16
        Me.CheckBox_AutoFix.Text = "Automatically switch to fix if ID3 tag information is wanting."
        Me.CheckBox_AutoFix.UseVisualStyleBackColor = true
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(67, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(210, 33)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "When tag information is inadequate the filename will be fixed according to settin"& _ 
    "gs."
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.CheckBox_Filename_AddSpace)
        Me.TabPage4.Controls.Add(Me.CheckBox_Filename_RemoveSpace)
        Me.TabPage4.Controls.Add(Me.CheckBox_Filename_Replace)
        Me.TabPage4.Controls.Add(Me.CheckBox_Filename_Capitalize)
        Me.TabPage4.Controls.Add(Me.TextBox_MaxGroupTagLength)
        Me.TabPage4.Controls.Add(Me.CheckBox_Filename_RemoveGroup)
        Me.TabPage4.Controls.Add(Me.CheckBox_Filename_RemoveTrack)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(330, 109)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Fix Settings"
        Me.TabPage4.UseVisualStyleBackColor = true
        '
        'CheckBox_Filename_AddSpace
        '
        Me.CheckBox_Filename_AddSpace.AutoSize = true
        Me.CheckBox_Filename_AddSpace.Checked = true
        Me.CheckBox_Filename_AddSpace.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Filename_AddSpace.Location = New System.Drawing.Point(14, 84)
        Me.CheckBox_Filename_AddSpace.Name = "CheckBox_Filename_AddSpace"
        Me.CheckBox_Filename_AddSpace.Size = New System.Drawing.Size(223, 17)
        Me.CheckBox_Filename_AddSpace.TabIndex = 23
        Me.CheckBox_Filename_AddSpace.Text = "Add spaces around ""-"" if they are missing."
        Me.CheckBox_Filename_AddSpace.UseVisualStyleBackColor = true
        '
        'CheckBox_Filename_RemoveSpace
        '
        Me.CheckBox_Filename_RemoveSpace.AutoSize = true
        Me.CheckBox_Filename_RemoveSpace.Checked = true
        Me.CheckBox_Filename_RemoveSpace.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Filename_RemoveSpace.Location = New System.Drawing.Point(14, 69)
        Me.CheckBox_Filename_RemoveSpace.Name = "CheckBox_Filename_RemoveSpace"
        Me.CheckBox_Filename_RemoveSpace.Size = New System.Drawing.Size(177, 17)
        Me.CheckBox_Filename_RemoveSpace.TabIndex = 22
        Me.CheckBox_Filename_RemoveSpace.Text = "Remove extra space characters"
        Me.CheckBox_Filename_RemoveSpace.UseVisualStyleBackColor = true
        '
        'CheckBox_Filename_Replace
        '
        Me.CheckBox_Filename_Replace.AutoSize = true
        Me.CheckBox_Filename_Replace.Checked = true
        Me.CheckBox_Filename_Replace.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Filename_Replace.Location = New System.Drawing.Point(14, 54)
        Me.CheckBox_Filename_Replace.Name = "CheckBox_Filename_Replace"
        Me.CheckBox_Filename_Replace.Size = New System.Drawing.Size(123, 17)
        Me.CheckBox_Filename_Replace.TabIndex = 21
        Me.CheckBox_Filename_Replace.Text = "Replace ""_"" with "" """
        Me.CheckBox_Filename_Replace.UseVisualStyleBackColor = true
        '
        'CheckBox_Filename_Capitalize
        '
        Me.CheckBox_Filename_Capitalize.AutoSize = true
        Me.CheckBox_Filename_Capitalize.Checked = true
        Me.CheckBox_Filename_Capitalize.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Filename_Capitalize.Location = New System.Drawing.Point(14, 39)
        Me.CheckBox_Filename_Capitalize.Name = "CheckBox_Filename_Capitalize"
        Me.CheckBox_Filename_Capitalize.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox_Filename_Capitalize.TabIndex = 20
        Me.CheckBox_Filename_Capitalize.Text = "Capitalize"
        Me.CheckBox_Filename_Capitalize.UseVisualStyleBackColor = true
        '
        'TextBox_MaxGroupTagLength
        '
        Me.TextBox_MaxGroupTagLength.Location = New System.Drawing.Point(293, 22)
        Me.TextBox_MaxGroupTagLength.Name = "TextBox_MaxGroupTagLength"
        Me.TextBox_MaxGroupTagLength.Size = New System.Drawing.Size(26, 20)
        Me.TextBox_MaxGroupTagLength.TabIndex = 19
        Me.TextBox_MaxGroupTagLength.Text = "4"
        '
        'CheckBox_Filename_RemoveGroup
        '
        Me.CheckBox_Filename_RemoveGroup.AutoSize = true
        Me.CheckBox_Filename_RemoveGroup.Checked = true
        Me.CheckBox_Filename_RemoveGroup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Filename_RemoveGroup.Location = New System.Drawing.Point(14, 24)
        Me.CheckBox_Filename_RemoveGroup.Name = "CheckBox_Filename_RemoveGroup"
        Me.CheckBox_Filename_RemoveGroup.Size = New System.Drawing.Size(282, 17)
        Me.CheckBox_Filename_RemoveGroup.TabIndex = 18
        Me.CheckBox_Filename_RemoveGroup.Text = "Remove group tag from end of filename.    Max length:"
        Me.CheckBox_Filename_RemoveGroup.UseVisualStyleBackColor = true
        '
        'CheckBox_Filename_RemoveTrack
        '
        Me.CheckBox_Filename_RemoveTrack.AutoSize = true
        Me.CheckBox_Filename_RemoveTrack.Location = New System.Drawing.Point(14, 9)
        Me.CheckBox_Filename_RemoveTrack.Name = "CheckBox_Filename_RemoveTrack"
        Me.CheckBox_Filename_RemoveTrack.Size = New System.Drawing.Size(231, 17)
        Me.CheckBox_Filename_RemoveTrack.TabIndex = 17
        Me.CheckBox_Filename_RemoveTrack.Text = "Remove tracknumber from start of filename."
        Me.CheckBox_Filename_RemoveTrack.UseVisualStyleBackColor = true
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.CheckBox_UseWildcards)
        Me.TabPage5.Controls.Add(Me.GroupBox4)
        Me.TabPage5.Controls.Add(Me.Label6)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(330, 109)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Replace"
        Me.TabPage5.UseVisualStyleBackColor = true
        '
        'CheckBox_UseWildcards
        '
        Me.CheckBox_UseWildcards.AutoSize = true
        Me.CheckBox_UseWildcards.Checked = true
        Me.CheckBox_UseWildcards.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_UseWildcards.Location = New System.Drawing.Point(25, 87)
        Me.CheckBox_UseWildcards.Name = "CheckBox_UseWildcards"
        Me.CheckBox_UseWildcards.Size = New System.Drawing.Size(133, 17)
        Me.CheckBox_UseWildcards.TabIndex = 27
        Me.CheckBox_UseWildcards.Text = "Use Wildcards (*, #, ?)"
        Me.CheckBox_UseWildcards.UseVisualStyleBackColor = true
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TextBox_Delimeter)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.TextBox_Replacements)
        Me.GroupBox4.Location = New System.Drawing.Point(20, 36)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(292, 46)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = false
        Me.GroupBox4.Text = " Replacements"
        '
        'TextBox_Delimeter
        '
        Me.TextBox_Delimeter.Location = New System.Drawing.Point(236, 14)
        Me.TextBox_Delimeter.Name = "TextBox_Delimeter"
        Me.TextBox_Delimeter.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Delimeter.TabIndex = 25
        Me.TextBox_Delimeter.Text = ";"
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Location = New System.Drawing.Point(188, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Delimiter:"
        '
        'TextBox_Replacements
        '
        Me.TextBox_Replacements.Location = New System.Drawing.Point(5, 14)
        Me.TextBox_Replacements.Name = "TextBox_Replacements"
        Me.TextBox_Replacements.Size = New System.Drawing.Size(179, 20)
        Me.TextBox_Replacements.TabIndex = 24
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(29, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(286, 33)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Replacements are written in pairs divided by the delimiter." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Example: TextToReplace;Repl"& _ 
    "acement;TextToRemove;;"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.Legend)
        Me.GroupBox5.Controls.Add(Me.PictureBox_USER)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 319)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(300, 135)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = false
        Me.GroupBox5.Text = "Legend"
        '
        'Legend
        '
        Me.Legend.Controls.Add(Me.TabPage_Preview)
        Me.Legend.Controls.Add(Me.TabPage_Rename)
        Me.Legend.Location = New System.Drawing.Point(10, 16)
        Me.Legend.Name = "Legend"
        Me.Legend.SelectedIndex = 0
        Me.Legend.Size = New System.Drawing.Size(281, 100)
        Me.Legend.TabIndex = 3
        '
        'TabPage_Preview
        '
        Me.TabPage_Preview.Controls.Add(Me.PictureBox_FIX)
        Me.TabPage_Preview.Controls.Add(Me.PictureBox_OKTAG)
        Me.TabPage_Preview.Controls.Add(Me.PictureBox_WANTING)
        Me.TabPage_Preview.Controls.Add(Me.PictureBox_OKFIX)
        Me.TabPage_Preview.Controls.Add(Me.PictureBox_TAG)
        Me.TabPage_Preview.Controls.Add(Me.Label2)
        Me.TabPage_Preview.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Preview.Name = "TabPage_Preview"
        Me.TabPage_Preview.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Preview.Size = New System.Drawing.Size(273, 74)
        Me.TabPage_Preview.TabIndex = 0
        Me.TabPage_Preview.Text = "Preview"
        Me.TabPage_Preview.UseVisualStyleBackColor = true
        '
        'PictureBox_FIX
        '
        Me.PictureBox_FIX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.PictureBox_FIX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_FIX.Location = New System.Drawing.Point(6, 45)
        Me.PictureBox_FIX.Name = "PictureBox_FIX"
        Me.PictureBox_FIX.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox_FIX.TabIndex = 6
        Me.PictureBox_FIX.TabStop = false
        '
        'PictureBox_OKTAG
        '
        Me.PictureBox_OKTAG.BackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.PictureBox_OKTAG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_OKTAG.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox_OKTAG.Name = "PictureBox_OKTAG"
        Me.PictureBox_OKTAG.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox_OKTAG.TabIndex = 2
        Me.PictureBox_OKTAG.TabStop = false
        '
        'PictureBox_WANTING
        '
        Me.PictureBox_WANTING.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.PictureBox_WANTING.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_WANTING.Location = New System.Drawing.Point(6, 58)
        Me.PictureBox_WANTING.Name = "PictureBox_WANTING"
        Me.PictureBox_WANTING.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox_WANTING.TabIndex = 5
        Me.PictureBox_WANTING.TabStop = false
        '
        'PictureBox_OKFIX
        '
        Me.PictureBox_OKFIX.BackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.PictureBox_OKFIX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_OKFIX.Location = New System.Drawing.Point(6, 32)
        Me.PictureBox_OKFIX.Name = "PictureBox_OKFIX"
        Me.PictureBox_OKFIX.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox_OKFIX.TabIndex = 3
        Me.PictureBox_OKFIX.TabStop = false
        '
        'PictureBox_TAG
        '
        Me.PictureBox_TAG.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.PictureBox_TAG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_TAG.Location = New System.Drawing.Point(6, 19)
        Me.PictureBox_TAG.Name = "PictureBox_TAG"
        Me.PictureBox_TAG.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox_TAG.TabIndex = 4
        Me.PictureBox_TAG.TabStop = false
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(15, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(257, 65)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'TabPage_Rename
        '
        Me.TabPage_Rename.Controls.Add(Me.PictureBox_EMPTY)
        Me.TabPage_Rename.Controls.Add(Me.PictureBox_ERROR)
        Me.TabPage_Rename.Controls.Add(Me.PictureBox_RENAMED)
        Me.TabPage_Rename.Controls.Add(Me.PictureBox_EXISTS)
        Me.TabPage_Rename.Controls.Add(Me.Label9)
        Me.TabPage_Rename.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Rename.Name = "TabPage_Rename"
        Me.TabPage_Rename.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Rename.Size = New System.Drawing.Size(273, 74)
        Me.TabPage_Rename.TabIndex = 1
        Me.TabPage_Rename.Text = "Rename"
        Me.TabPage_Rename.UseVisualStyleBackColor = true
        '
        'PictureBox_EMPTY
        '
        Me.PictureBox_EMPTY.BackColor = System.Drawing.Color.Silver
        Me.PictureBox_EMPTY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_EMPTY.Location = New System.Drawing.Point(6, 45)
        Me.PictureBox_EMPTY.Name = "PictureBox_EMPTY"
        Me.PictureBox_EMPTY.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox_EMPTY.TabIndex = 11
        Me.PictureBox_EMPTY.TabStop = false
        '
        'PictureBox_ERROR
        '
        Me.PictureBox_ERROR.BackColor = System.Drawing.Color.Red
        Me.PictureBox_ERROR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_ERROR.Location = New System.Drawing.Point(6, 32)
        Me.PictureBox_ERROR.Name = "PictureBox_ERROR"
        Me.PictureBox_ERROR.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox_ERROR.TabIndex = 10
        Me.PictureBox_ERROR.TabStop = false
        '
        'PictureBox_RENAMED
        '
        Me.PictureBox_RENAMED.BackColor = System.Drawing.Color.Lime
        Me.PictureBox_RENAMED.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_RENAMED.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox_RENAMED.Name = "PictureBox_RENAMED"
        Me.PictureBox_RENAMED.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox_RENAMED.TabIndex = 8
        Me.PictureBox_RENAMED.TabStop = false
        '
        'PictureBox_EXISTS
        '
        Me.PictureBox_EXISTS.BackColor = System.Drawing.Color.Blue
        Me.PictureBox_EXISTS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_EXISTS.Location = New System.Drawing.Point(6, 19)
        Me.PictureBox_EXISTS.Name = "PictureBox_EXISTS"
        Me.PictureBox_EXISTS.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox_EXISTS.TabIndex = 9
        Me.PictureBox_EXISTS.TabStop = false
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Location = New System.Drawing.Point(15, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(240, 52)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "RENAMED: File has been succesfully renamed."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"EXISTS: A file with the new name already e"& _ 
    "xists."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ERROR: An error occured! File was not renamed."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"EMPTY: E"& _ 
    "mpty row."
        '
        'PictureBox_USER
        '
        Me.PictureBox_USER.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.PictureBox_USER.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_USER.Location = New System.Drawing.Point(34, 118)
        Me.PictureBox_USER.Name = "PictureBox_USER"
        Me.PictureBox_USER.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox_USER.TabIndex = 7
        Me.PictureBox_USER.TabStop = false
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Location = New System.Drawing.Point(43, 117)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(207, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "USER: Filename has been altered by user."
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.Button_StepRename)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.CheckBox_CaseSelection)
        Me.GroupBox6.Controls.Add(Me.Button_StepPreview)
        Me.GroupBox6.Location = New System.Drawing.Point(666, 319)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(114, 135)
        Me.GroupBox6.TabIndex = 26
        Me.GroupBox6.TabStop = false
        Me.GroupBox6.Text = "Main Controlls"
        '
        'Button_StepRename
        '
        Me.Button_StepRename.Location = New System.Drawing.Point(10, 79)
        Me.Button_StepRename.Name = "Button_StepRename"
        Me.Button_StepRename.Size = New System.Drawing.Size(95, 28)
        Me.Button_StepRename.TabIndex = 28
        Me.Button_StepRename.Text = "Step 3: Rename"
        Me.Button_StepRename.UseVisualStyleBackColor = true
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 30)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Step 2:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Check Filenames"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox_CaseSelection
        '
        Me.CheckBox_CaseSelection.AutoSize = true
        Me.CheckBox_CaseSelection.Location = New System.Drawing.Point(13, 113)
        Me.CheckBox_CaseSelection.Name = "CheckBox_CaseSelection"
        Me.CheckBox_CaseSelection.Size = New System.Drawing.Size(95, 17)
        Me.CheckBox_CaseSelection.TabIndex = 29
        Me.CheckBox_CaseSelection.Text = "Case selection"
        Me.CheckBox_CaseSelection.UseVisualStyleBackColor = true
        '
        'Button_StepPreview
        '
        Me.Button_StepPreview.Location = New System.Drawing.Point(10, 18)
        Me.Button_StepPreview.Name = "Button_StepPreview"
        Me.Button_StepPreview.Size = New System.Drawing.Size(95, 28)
        Me.Button_StepPreview.TabIndex = 26
        Me.Button_StepPreview.Text = "Step 1: Preview"
        Me.Button_StepPreview.UseVisualStyleBackColor = true
        '
        'ToolStrip_Status
        '
        Me.ToolStrip_Status.CanOverflow = false
        Me.ToolStrip_Status.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ProgressBar_Status, Me.StopButton, Me.Label_Status, Me.Label_Status2, Me.ToolStripLabel_EscToCancel})
        Me.ToolStrip_Status.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip_Status.Name = "ToolStrip_Status"
        Me.ToolStrip_Status.Size = New System.Drawing.Size(792, 32)
        Me.ToolStrip_Status.TabIndex = 12
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(47, 29)
        Me.ToolStripLabel1.Text = "Status:"
        '
        'ProgressBar_Status
        '
        Me.ProgressBar_Status.AutoSize = false
        Me.ProgressBar_Status.Name = "ProgressBar_Status"
        Me.ProgressBar_Status.Size = New System.Drawing.Size(118, 11)
        '
        'StopButton
        '
        Me.StopButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StopButton.Enabled = false
        Me.StopButton.Image = CType(resources.GetObject("StopButton.Image"),System.Drawing.Image)
        Me.StopButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.StopButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StopButton.Name = "StopButton"
        Me.StopButton.Size = New System.Drawing.Size(29, 29)
        '
        'Label_Status
        '
        Me.Label_Status.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label_Status.Name = "Label_Status"
        Me.Label_Status.Size = New System.Drawing.Size(32, 29)
        Me.Label_Status.Text = "Idle!"
        '
        'Label_Status2
        '
        Me.Label_Status2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Label_Status2.Name = "Label_Status2"
        Me.Label_Status2.Size = New System.Drawing.Size(461, 29)
        Me.Label_Status2.Text = "Files added: 00000000      Files searched: 00000000      Time Elapsed: 00h:" & _ 
    "00m:00s:000ms"
        '
        'ToolStripLabel_EscToCancel
        '
        Me.ToolStripLabel_EscToCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ToolStripLabel_EscToCancel.Name = "ToolStripLabel_EscToCancel"
        Me.ToolStripLabel_EscToCancel.Size = New System.Drawing.Size(115, 29)
        Me.ToolStripLabel_EscToCancel.Text = "(Press stop to cancel.)"
        Me.ToolStripLabel_EscToCancel.Visible = false
        '
        'Timer1
        '
        Me.Timer1.Enabled = true
        '
        'FormRenamer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 466)
        Me.Controls.Add(Me.ToolStrip_Status)
        Me.Controls.Add(Me.Lista)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MainMenu)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.MainMenuStrip = Me.MainMenu
        Me.MinimumSize = New System.Drawing.Size(800, 327)
        Me.Name = "FormRenamer"
        Me.Text = "ElroNia Organizer - File Renamer"
        Me.MainMenu.ResumeLayout(false)
        Me.MainMenu.PerformLayout
        CType(Me.Lista,System.ComponentModel.ISupportInitialize).EndInit
        Me.ListaMenu.ResumeLayout(false)
        Me.TabControl1.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.TabPage1.PerformLayout
        Me.TabPage2.ResumeLayout(false)
        Me.TabPage2.PerformLayout
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.TabPage6.ResumeLayout(false)
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        Me.TabPage3.ResumeLayout(false)
        Me.TabPage3.PerformLayout
        Me.TabPage4.ResumeLayout(false)
        Me.TabPage4.PerformLayout
        Me.TabPage5.ResumeLayout(false)
        Me.TabPage5.PerformLayout
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox4.PerformLayout
        Me.GroupBox5.ResumeLayout(false)
        Me.GroupBox5.PerformLayout
        Me.Legend.ResumeLayout(false)
        Me.TabPage_Preview.ResumeLayout(false)
        Me.TabPage_Preview.PerformLayout
        CType(Me.PictureBox_FIX,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox_OKTAG,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox_WANTING,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox_OKFIX,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox_TAG,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabPage_Rename.ResumeLayout(false)
        Me.TabPage_Rename.PerformLayout
        CType(Me.PictureBox_EMPTY,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox_ERROR,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox_RENAMED,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox_EXISTS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox_USER,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox6.ResumeLayout(false)
        Me.GroupBox6.PerformLayout
        Me.ToolStrip_Status.ResumeLayout(false)
        Me.ToolStrip_Status.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
End Class
