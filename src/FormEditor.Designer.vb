Partial Class FormEditor
    Inherits System.Windows.Forms.Form

    'NOTICE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEditor))
        Me.Lista = New System.Windows.Forms.DataGridView
        Me.State = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FilenameAndExtension = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Artist = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SongTitle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Album = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Year = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Genre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Comment = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Track = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalTracks = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Folder = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ListaMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.READOKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NOTAGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PreviewedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SYNOKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SYNERRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FOUNDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NOFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlteredToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SAVEOKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ERRORToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EMPTYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InvertSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.EmptySelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearSelectionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.OpenSourceFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.Menu_File = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_File_Exit = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Settings = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Settings_Save = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Settings_Load = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu_Settings_Default = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_SwitchTo = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_SwitchTo_FileRenamer = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_SwitchTo_FileRenamer_AndMove = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_SwitchTo_FileRenamer_AndCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Help = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Help_Manual = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Help_About = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Legend = New System.Windows.Forms.TabControl
        Me.TabPage_Read = New System.Windows.Forms.TabPage
        Me.PictureBox_READOK = New System.Windows.Forms.PictureBox
        Me.PictureBox_NOTAG = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabPage_Preview = New System.Windows.Forms.TabPage
        Me.PictureBox_SYNOK = New System.Windows.Forms.PictureBox
        Me.PictureBox_SYNERR = New System.Windows.Forms.PictureBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TabPage_SaveRepRem = New System.Windows.Forms.TabPage
        Me.PictureBox_SAVEOK = New System.Windows.Forms.PictureBox
        Me.PictureBox_EMPTY = New System.Windows.Forms.PictureBox
        Me.PictureBox_ERROR = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabPage_Search = New System.Windows.Forms.TabPage
        Me.PictureBox_FOUND = New System.Windows.Forms.PictureBox
        Me.PictureBox_NOF = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox_USER = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Button_ReplaceTags = New System.Windows.Forms.Button
        Me.Button_RemoveTags = New System.Windows.Forms.Button
        Me.CheckBox_CaseSelection = New System.Windows.Forms.CheckBox
        Me.Button_SaveTags = New System.Windows.Forms.Button
        Me.Button_ReadTags = New System.Windows.Forms.Button
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Button_Search = New System.Windows.Forms.Button
        Me.TextBox_Delimeter = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBox_StringToSearch = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button_Preview = New System.Windows.Forms.Button
        Me.TextBox_FilenameSyntax = New System.Windows.Forms.TextBox
        Me.Label_FilenameSyntax = New System.Windows.Forms.Label
        Me.CheckBox_ClearOtherFields = New System.Windows.Forms.CheckBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.CheckBox_RestrictFileTypes = New System.Windows.Forms.CheckBox
        Me.TextBox_AcceptedFileTypes = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button_AddFolder = New System.Windows.Forms.Button
        Me.Button_AddFiles = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label10 = New System.Windows.Forms.Label
        Me.Button_Replace = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextBox_DelimeterReplace = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox_Replacements = New System.Windows.Forms.TextBox
        Me.CheckBox_UseWildcards = New System.Windows.Forms.CheckBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip_Status = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ProgressBar_Status = New System.Windows.Forms.ToolStripProgressBar
        Me.StopButton = New System.Windows.Forms.ToolStripButton
        Me.Label_Status = New System.Windows.Forms.ToolStripLabel
        Me.Label_Status2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel_EscToCancel = New System.Windows.Forms.ToolStripLabel
        CType(Me.Lista, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ListaMenu.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Legend.SuspendLayout()
        Me.TabPage_Read.SuspendLayout()
        CType(Me.PictureBox_READOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_NOTAG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Preview.SuspendLayout()
        CType(Me.PictureBox_SYNOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SYNERR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_SaveRepRem.SuspendLayout()
        CType(Me.PictureBox_SAVEOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_EMPTY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_ERROR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Search.SuspendLayout()
        CType(Me.PictureBox_FOUND, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_NOF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_USER, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip_Status.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lista
        '
        Me.Lista.AllowDrop = True
        Me.Lista.AllowUserToAddRows = False
        Me.Lista.AllowUserToResizeRows = False
        Me.Lista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Lista.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Lista.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Lista.ColumnHeadersHeight = 22
        Me.Lista.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Lista.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.State, Me.FilenameAndExtension, Me.Artist, Me.SongTitle, Me.Album, Me.Year, Me.Genre, Me.Comment, Me.Track, Me.TotalTracks, Me.Folder})
        Me.Lista.Location = New System.Drawing.Point(0, 55)
        Me.Lista.Name = "Lista"
        Me.Lista.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Lista.Size = New System.Drawing.Size(792, 265)
        Me.Lista.TabIndex = 2
        Me.Lista.TabStop = False
        '
        'State
        '
        Me.State.HeaderText = "State"
        Me.State.Name = "State"
        Me.State.ReadOnly = True
        Me.State.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.State.Width = 62
        '
        'FilenameAndExtension
        '
        Me.FilenameAndExtension.HeaderText = "Filename & Extension"
        Me.FilenameAndExtension.Name = "FilenameAndExtension"
        Me.FilenameAndExtension.ReadOnly = True
        '
        'Artist
        '
        Me.Artist.HeaderText = "Artist"
        Me.Artist.Name = "Artist"
        '
        'SongTitle
        '
        Me.SongTitle.HeaderText = "Song Title"
        Me.SongTitle.Name = "SongTitle"
        '
        'Album
        '
        Me.Album.HeaderText = "Album"
        Me.Album.Name = "Album"
        '
        'Year
        '
        Me.Year.HeaderText = "Year"
        Me.Year.Name = "Year"
        Me.Year.Width = 62
        '
        'Genre
        '
        Me.Genre.HeaderText = "Genre"
        Me.Genre.Name = "Genre"
        Me.Genre.Width = 62
        '
        'Comment
        '
        Me.Comment.HeaderText = "Comment"
        Me.Comment.Name = "Comment"
        '
        'Track
        '
        Me.Track.HeaderText = "Track"
        Me.Track.Name = "Track"
        Me.Track.Width = 50
        '
        'TotalTracks
        '
        Me.TotalTracks.HeaderText = "Total Tracks"
        Me.TotalTracks.Name = "TotalTracks"
        Me.TotalTracks.Width = 50
        '
        'Folder
        '
        Me.Folder.HeaderText = "Folder"
        Me.Folder.Name = "Folder"
        Me.Folder.ReadOnly = True
        '
        'ListaMenu
        '
        Me.ListaMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllToolStripMenuItem, Me.AllToolStripMenuItem, Me.InvertSelectionToolStripMenuItem, Me.ClearSelectionToolStripMenuItem, Me.ToolStripMenuItem2, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripMenuItem3, Me.EmptySelectedToolStripMenuItem, Me.ClearSelectionToolStripMenuItem1, Me.ClearAllToolStripMenuItem, Me.ToolStripSeparator1, Me.OpenSourceFolderToolStripMenuItem})
        Me.ListaMenu.Name = "ListaMenu"
        Me.ListaMenu.Size = New System.Drawing.Size(225, 242)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadToolStripMenuItem, Me.PreviewedToolStripMenuItem, Me.SearchedToolStripMenuItem, Me.AlteredToolStripMenuItem})
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select By State"
        '
        'ReadToolStripMenuItem
        '
        Me.ReadToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.READOKToolStripMenuItem, Me.NOTAGToolStripMenuItem})
        Me.ReadToolStripMenuItem.Name = "ReadToolStripMenuItem"
        Me.ReadToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.ReadToolStripMenuItem.Text = "Read"
        '
        'READOKToolStripMenuItem
        '
        Me.READOKToolStripMenuItem.Image = CType(resources.GetObject("READOKToolStripMenuItem.Image"), System.Drawing.Image)
        Me.READOKToolStripMenuItem.Name = "READOKToolStripMenuItem"
        Me.READOKToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.READOKToolStripMenuItem.Text = "READOK"
        '
        'NOTAGToolStripMenuItem
        '
        Me.NOTAGToolStripMenuItem.Image = CType(resources.GetObject("NOTAGToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NOTAGToolStripMenuItem.Name = "NOTAGToolStripMenuItem"
        Me.NOTAGToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.NOTAGToolStripMenuItem.Text = "NOTAG"
        '
        'PreviewedToolStripMenuItem
        '
        Me.PreviewedToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SYNOKToolStripMenuItem, Me.SYNERRToolStripMenuItem})
        Me.PreviewedToolStripMenuItem.Name = "PreviewedToolStripMenuItem"
        Me.PreviewedToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.PreviewedToolStripMenuItem.Text = "Previewed"
        '
        'SYNOKToolStripMenuItem
        '
        Me.SYNOKToolStripMenuItem.Image = CType(resources.GetObject("SYNOKToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SYNOKToolStripMenuItem.Name = "SYNOKToolStripMenuItem"
        Me.SYNOKToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.SYNOKToolStripMenuItem.Text = "SYNOK"
        '
        'SYNERRToolStripMenuItem
        '
        Me.SYNERRToolStripMenuItem.Image = CType(resources.GetObject("SYNERRToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SYNERRToolStripMenuItem.Name = "SYNERRToolStripMenuItem"
        Me.SYNERRToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.SYNERRToolStripMenuItem.Text = "SYNERR"
        '
        'SearchedToolStripMenuItem
        '
        Me.SearchedToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FOUNDToolStripMenuItem, Me.NOFToolStripMenuItem})
        Me.SearchedToolStripMenuItem.Name = "SearchedToolStripMenuItem"
        Me.SearchedToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.SearchedToolStripMenuItem.Text = "Searched"
        '
        'FOUNDToolStripMenuItem
        '
        Me.FOUNDToolStripMenuItem.Image = CType(resources.GetObject("FOUNDToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FOUNDToolStripMenuItem.Name = "FOUNDToolStripMenuItem"
        Me.FOUNDToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.FOUNDToolStripMenuItem.Text = "FOUND"
        '
        'NOFToolStripMenuItem
        '
        Me.NOFToolStripMenuItem.Image = CType(resources.GetObject("NOFToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NOFToolStripMenuItem.Name = "NOFToolStripMenuItem"
        Me.NOFToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.NOFToolStripMenuItem.Text = "NOF"
        '
        'AlteredToolStripMenuItem
        '
        Me.AlteredToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SAVEOKToolStripMenuItem, Me.ERRORToolStripMenuItem, Me.EMPTYToolStripMenuItem})
        Me.AlteredToolStripMenuItem.Name = "AlteredToolStripMenuItem"
        Me.AlteredToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.AlteredToolStripMenuItem.Text = "Saved"
        '
        'SAVEOKToolStripMenuItem
        '
        Me.SAVEOKToolStripMenuItem.Image = CType(resources.GetObject("SAVEOKToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SAVEOKToolStripMenuItem.Name = "SAVEOKToolStripMenuItem"
        Me.SAVEOKToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.SAVEOKToolStripMenuItem.Text = "SAVEOK"
        '
        'ERRORToolStripMenuItem
        '
        Me.ERRORToolStripMenuItem.Image = CType(resources.GetObject("ERRORToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ERRORToolStripMenuItem.Name = "ERRORToolStripMenuItem"
        Me.ERRORToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.ERRORToolStripMenuItem.Text = "ERROR"
        '
        'EMPTYToolStripMenuItem
        '
        Me.EMPTYToolStripMenuItem.Image = CType(resources.GetObject("EMPTYToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EMPTYToolStripMenuItem.Name = "EMPTYToolStripMenuItem"
        Me.EMPTYToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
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
                    Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.InvertSelectionToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.InvertSelectionToolStripMenuItem.Text = "Invert Selection"
        '
        'ClearSelectionToolStripMenuItem
        '
        Me.ClearSelectionToolStripMenuItem.Name = "ClearSelectionToolStripMenuItem"
        Me.ClearSelectionToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.ClearSelectionToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.ClearSelectionToolStripMenuItem.Text = "Deselect"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(221, 6)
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
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(221, 6)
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(221, 6)
        '
        'OpenSourceFolderToolStripMenuItem
        '
        Me.OpenSourceFolderToolStripMenuItem.Image = CType(resources.GetObject("OpenSourceFolderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenSourceFolderToolStripMenuItem.Name = "OpenSourceFolderToolStripMenuItem"
        Me.OpenSourceFolderToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.OpenSourceFolderToolStripMenuItem.Text = "Open Source Folder"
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
        Me.Menu_File_Exit.Image = CType(resources.GetObject("Menu_File_Exit.Image"), System.Drawing.Image)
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
        Me.Menu_Settings_Save.Image = CType(resources.GetObject("Menu_Settings_Save.Image"), System.Drawing.Image)
        Me.Menu_Settings_Save.Name = "Menu_Settings_Save"
        Me.Menu_Settings_Save.Size = New System.Drawing.Size(159, 22)
        Me.Menu_Settings_Save.Text = "&Save"
        '
        'Menu_Settings_Load
        '
        Me.Menu_Settings_Load.Image = CType(resources.GetObject("Menu_Settings_Load.Image"), System.Drawing.Image)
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
        Me.Menu_SwitchTo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_SwitchTo_FileRenamer, Me.Menu_SwitchTo_FileRenamer_AndMove, Me.Menu_SwitchTo_FileRenamer_AndCopy})
        Me.Menu_SwitchTo.Name = "Menu_SwitchTo"
        Me.Menu_SwitchTo.Size = New System.Drawing.Size(80, 20)
        Me.Menu_SwitchTo.Text = "Switch &to ..."
        '
        'Menu_SwitchTo_FileRenamer
        '
        Me.Menu_SwitchTo_FileRenamer.Name = "Menu_SwitchTo_FileRenamer"
        Me.Menu_SwitchTo_FileRenamer.Size = New System.Drawing.Size(247, 22)
        Me.Menu_SwitchTo_FileRenamer.Text = "File &Renamer"
        '
        'Menu_SwitchTo_FileRenamer_AndMove
        '
        Me.Menu_SwitchTo_FileRenamer_AndMove.Image = CType(resources.GetObject("Menu_SwitchTo_FileRenamer_AndMove.Image"), System.Drawing.Image)
        Me.Menu_SwitchTo_FileRenamer_AndMove.Name = "Menu_SwitchTo_FileRenamer_AndMove"
        Me.Menu_SwitchTo_FileRenamer_AndMove.Size = New System.Drawing.Size(247, 22)
        Me.Menu_SwitchTo_FileRenamer_AndMove.Text = "File Renamer And Move Selected"
        '
        'Menu_SwitchTo_FileRenamer_AndCopy
        '
        Me.Menu_SwitchTo_FileRenamer_AndCopy.Image = CType(resources.GetObject("Menu_SwitchTo_FileRenamer_AndCopy.Image"), System.Drawing.Image)
        Me.Menu_SwitchTo_FileRenamer_AndCopy.Name = "Menu_SwitchTo_FileRenamer_AndCopy"
        Me.Menu_SwitchTo_FileRenamer_AndCopy.Size = New System.Drawing.Size(247, 22)
        Me.Menu_SwitchTo_FileRenamer_AndCopy.Text = "File Renamer And Copy Selected"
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
        Me.Menu_Help_Manual.Image = CType(resources.GetObject("Menu_Help_Manual.Image"), System.Drawing.Image)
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
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.Legend)
        Me.GroupBox5.Controls.Add(Me.PictureBox_USER)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 326)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(236, 128)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Legend"
        '
        'Legend
        '
        Me.Legend.Controls.Add(Me.TabPage_Read)
        Me.Legend.Controls.Add(Me.TabPage_Preview)
        Me.Legend.Controls.Add(Me.TabPage_SaveRepRem)
        Me.Legend.Controls.Add(Me.TabPage_Search)
        Me.Legend.Location = New System.Drawing.Point(10, 15)
        Me.Legend.Multiline = True
        Me.Legend.Name = "Legend"
        Me.Legend.SelectedIndex = 0
        Me.Legend.Size = New System.Drawing.Size(219, 92)
        Me.Legend.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.Legend.TabIndex = 3
        '
        'TabPage_Read
        '
        Me.TabPage_Read.Controls.Add(Me.PictureBox_READOK)
        Me.TabPage_Read.Controls.Add(Me.PictureBox_NOTAG)
        Me.TabPage_Read.Controls.Add(Me.Label2)
        Me.TabPage_Read.Location = New System.Drawing.Point(4, 40)
        Me.TabPage_Read.Name = "TabPage_Read"
        Me.TabPage_Read.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Read.Size = New System.Drawing.Size(211, 48)
        Me.TabPage_Read.TabIndex = 0
        Me.TabPage_Read.Text = "Read"
        Me.TabPage_Read.UseVisualStyleBackColor = True
        '
        'PictureBox_READOK
        '
        Me.PictureBox_READOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox_READOK.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_READOK.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox_READOK.Name = "PictureBox_READOK"
        Me.PictureBox_READOK.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox_READOK.TabIndex = 2
        Me.PictureBox_READOK.TabStop = False
        '
        'PictureBox_NOTAG
        '
        Me.PictureBox_NOTAG.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox_NOTAG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_NOTAG.Location = New System.Drawing.Point(6, 19)
        Me.PictureBox_NOTAG.Name = "PictureBox_NOTAG"
        Me.PictureBox_NOTAG.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox_NOTAG.TabIndex = 3
        Me.PictureBox_NOTAG.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(181, 26)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "READOK: Tag was succesfully read." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "NOTAG: No proper tag found!"
        '
        'TabPage_Preview
        '
        Me.TabPage_Preview.Controls.Add(Me.PictureBox_SYNOK)
        Me.TabPage_Preview.Controls.Add(Me.PictureBox_SYNERR)
        Me.TabPage_Preview.Controls.Add(Me.Label8)
        Me.TabPage_Preview.Location = New System.Drawing.Point(4, 40)
        Me.TabPage_Preview.Name = "TabPage_Preview"
        Me.TabPage_Preview.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Preview.Size = New System.Drawing.Size(211, 48)
        Me.TabPage_Preview.TabIndex = 1
        Me.TabPage_Preview.Text = "Preview"
        Me.TabPage_Preview.UseVisualStyleBackColor = True
        '
        'PictureBox_SYNOK
        '
        Me.PictureBox_SYNOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox_SYNOK.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_SYNOK.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox_SYNOK.Name = "PictureBox_SYNOK"
        Me.PictureBox_SYNOK.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox_SYNOK.TabIndex = 6
        Me.PictureBox_SYNOK.TabStop = False
        '
        'PictureBox_SYNERR
        '
        Me.PictureBox_SYNERR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox_SYNERR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_SYNERR.Location = New System.Drawing.Point(6, 19)
        Me.PictureBox_SYNERR.Name = "PictureBox_SYNERR"
        Me.PictureBox_SYNERR.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox_SYNERR.TabIndex = 7
        Me.PictureBox_SYNERR.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(180, 26)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "SYNOK: Filename syntax was OK." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SYNERR: Filename syntax incorrect!"
        '
        'TabPage_SaveRepRem
        '
        Me.TabPage_SaveRepRem.Controls.Add(Me.PictureBox_SAVEOK)
        Me.TabPage_SaveRepRem.Controls.Add(Me.PictureBox_EMPTY)
        Me.TabPage_SaveRepRem.Controls.Add(Me.PictureBox_ERROR)
        Me.TabPage_SaveRepRem.Controls.Add(Me.Label3)
        Me.TabPage_SaveRepRem.Location = New System.Drawing.Point(4, 40)
        Me.TabPage_SaveRepRem.Name = "TabPage_SaveRepRem"
        Me.TabPage_SaveRepRem.Size = New System.Drawing.Size(211, 48)
        Me.TabPage_SaveRepRem.TabIndex = 2
        Me.TabPage_SaveRepRem.Text = "Save / Replace / Remove"
        Me.TabPage_SaveRepRem.UseVisualStyleBackColor = True
        '
        'PictureBox_SAVEOK
        '
        Me.PictureBox_SAVEOK.BackColor = System.Drawing.Color.Lime
        Me.PictureBox_SAVEOK.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_SAVEOK.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox_SAVEOK.Name = "PictureBox_SAVEOK"
        Me.PictureBox_SAVEOK.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox_SAVEOK.TabIndex = 8
        Me.PictureBox_SAVEOK.TabStop = False
        '
        'PictureBox_EMPTY
        '
        Me.PictureBox_EMPTY.BackColor = System.Drawing.Color.Silver
        Me.PictureBox_EMPTY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_EMPTY.Location = New System.Drawing.Point(6, 32)
        Me.PictureBox_EMPTY.Name = "PictureBox_EMPTY"
        Me.PictureBox_EMPTY.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox_EMPTY.TabIndex = 10
        Me.PictureBox_EMPTY.TabStop = False
        '
        'PictureBox_ERROR
        '
        Me.PictureBox_ERROR.BackColor = System.Drawing.Color.Red
        Me.PictureBox_ERROR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_ERROR.Location = New System.Drawing.Point(6, 19)
        Me.PictureBox_ERROR.Name = "PictureBox_ERROR"
        Me.PictureBox_ERROR.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox_ERROR.TabIndex = 9
        Me.PictureBox_ERROR.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(195, 39)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "SAVEOK: Tag was succesfully altered." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ERROR: An error occured while sav" & _
            "ing!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "EMPTY: Empty row."
        '
        'TabPage_Search
        '
        Me.TabPage_Search.Controls.Add(Me.PictureBox_FOUND)
        Me.TabPage_Search.Controls.Add(Me.PictureBox_NOF)
        Me.TabPage_Search.Controls.Add(Me.Label4)
        Me.TabPage_Search.Location = New System.Drawing.Point(4, 40)
        Me.TabPage_Search.Name = "TabPage_Search"
        Me.TabPage_Search.Size = New System.Drawing.Size(211, 48)
        Me.TabPage_Search.TabIndex = 3
        Me.TabPage_Search.Text = "Search"
        Me.TabPage_Search.UseVisualStyleBackColor = True
        '
        'PictureBox_FOUND
        '
        Me.PictureBox_FOUND.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox_FOUND.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_FOUND.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox_FOUND.Name = "PictureBox_FOUND"
        Me.PictureBox_FOUND.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox_FOUND.TabIndex = 4
        Me.PictureBox_FOUND.TabStop = False
        '
        'PictureBox_NOF
        '
        Me.PictureBox_NOF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox_NOF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_NOF.Location = New System.Drawing.Point(6, 19)
        Me.PictureBox_NOF.Name = "PictureBox_NOF"
        Me.PictureBox_NOF.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox_NOF.TabIndex = 9
        Me.PictureBox_NOF.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(189, 26)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "FOUND: Search string found from tag!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "NOF: Search string not found from tag!"
        '
        'PictureBox_USER
        '
        Me.PictureBox_USER.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PictureBox_USER.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_USER.Location = New System.Drawing.Point(24, 111)
        Me.PictureBox_USER.Name = "PictureBox_USER"
        Me.PictureBox_USER.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox_USER.TabIndex = 5
        Me.PictureBox_USER.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(33, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(184, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "USER: Tag has been altered by user."
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.Button_ReplaceTags)
        Me.GroupBox6.Controls.Add(Me.Button_RemoveTags)
        Me.GroupBox6.Controls.Add(Me.CheckBox_CaseSelection)
        Me.GroupBox6.Controls.Add(Me.Button_SaveTags)
        Me.GroupBox6.Controls.Add(Me.Button_ReadTags)
        Me.GroupBox6.Location = New System.Drawing.Point(619, 326)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(161, 128)
        Me.GroupBox6.TabIndex = 15
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Main Controlls"
        '
        'Button_ReplaceTags
        '
        Me.Button_ReplaceTags.Location = New System.Drawing.Point(36, 49)
        Me.Button_ReplaceTags.Name = "Button_ReplaceTags"
        Me.Button_ReplaceTags.Size = New System.Drawing.Size(90, 26)
        Me.Button_ReplaceTags.TabIndex = 17
        Me.Button_ReplaceTags.Text = "Replace Tags"
        Me.Button_ReplaceTags.UseVisualStyleBackColor = True
        '
        'Button_RemoveTags
        '
        Me.Button_RemoveTags.Location = New System.Drawing.Point(36, 77)
        Me.Button_RemoveTags.Name = "Button_RemoveTags"
        Me.Button_RemoveTags.Size = New System.Drawing.Size(90, 26)
        Me.Button_RemoveTags.TabIndex = 18
        Me.Button_RemoveTags.Text = "Remove Tags"
        Me.Button_RemoveTags.UseVisualStyleBackColor = True
        '
        'CheckBox_CaseSelection
        '
        Me.CheckBox_CaseSelection.AutoSize = True
        Me.CheckBox_CaseSelection.Location = New System.Drawing.Point(37, 108)
        Me.CheckBox_CaseSelection.Name = "CheckBox_CaseSelection"
        Me.CheckBox_CaseSelection.Size = New System.Drawing.Size(95, 17)
        Me.CheckBox_CaseSelection.TabIndex = 19
        Me.CheckBox_CaseSelection.Text = "Case selection"
        Me.CheckBox_CaseSelection.UseVisualStyleBackColor = True
        '
        'Button_SaveTags
        '
        Me.Button_SaveTags.Location = New System.Drawing.Point(82, 20)
        Me.Button_SaveTags.Name = "Button_SaveTags"
        Me.Button_SaveTags.Size = New System.Drawing.Size(70, 26)
        Me.Button_SaveTags.TabIndex = 16
        Me.Button_SaveTags.Text = "Save Tags"
        Me.Button_SaveTags.UseVisualStyleBackColor = True
        '
        'Button_ReadTags
        '
        Me.Button_ReadTags.Location = New System.Drawing.Point(9, 20)
        Me.Button_ReadTags.Name = "Button_ReadTags"
        Me.Button_ReadTags.Size = New System.Drawing.Size(70, 26)
        Me.Button_ReadTags.TabIndex = 15
        Me.Button_ReadTags.Text = "Read Tags"
        Me.Button_ReadTags.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox4)
        Me.TabPage5.Controls.Add(Me.Label6)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(308, 102)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Search"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button_Search)
        Me.GroupBox4.Controls.Add(Me.TextBox_Delimeter)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.TextBox_StringToSearch)
        Me.GroupBox4.Location = New System.Drawing.Point(13, 20)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(279, 71)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Search Strings"
        '
        'Button_Search
        '
        Me.Button_Search.Location = New System.Drawing.Point(148, 40)
        Me.Button_Search.Name = "Button_Search"
        Me.Button_Search.Size = New System.Drawing.Size(78, 26)
        Me.Button_Search.TabIndex = 14
        Me.Button_Search.Text = "Search"
        Me.Button_Search.UseVisualStyleBackColor = True
        '
        'TextBox_Delimeter
        '
        Me.TextBox_Delimeter.Location = New System.Drawing.Point(92, 43)
        Me.TextBox_Delimeter.Name = "TextBox_Delimeter"
        Me.TextBox_Delimeter.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Delimeter.TabIndex = 13
        Me.TextBox_Delimeter.Text = ";"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(43, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Delimiter:"
        '
        'TextBox_StringToSearch
        '
        Me.TextBox_StringToSearch.Location = New System.Drawing.Point(5, 14)
        Me.TextBox_StringToSearch.Name = "TextBox_StringToSearch"
        Me.TextBox_StringToSearch.Size = New System.Drawing.Size(268, 20)
        Me.TextBox_StringToSearch.TabIndex = 12
        Me.TextBox_StringToSearch.Text = "=;(;)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(34, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(243, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Strings are searched from visible tag cells (above)."
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(308, 102)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Get Tag From Filename"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button_Preview)
        Me.GroupBox2.Controls.Add(Me.TextBox_FilenameSyntax)
        Me.GroupBox2.Controls.Add(Me.Label_FilenameSyntax)
        Me.GroupBox2.Controls.Add(Me.CheckBox_ClearOtherFields)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(279, 88)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Filename Syntax"
        '
        'Button_Preview
        '
        Me.Button_Preview.Location = New System.Drawing.Point(156, 56)
        Me.Button_Preview.Name = "Button_Preview"
        Me.Button_Preview.Size = New System.Drawing.Size(62, 26)
        Me.Button_Preview.TabIndex = 11
        Me.Button_Preview.Text = "Preview"
        Me.Button_Preview.UseVisualStyleBackColor = True
        '
        'TextBox_FilenameSyntax
        '
        Me.TextBox_FilenameSyntax.Location = New System.Drawing.Point(6, 32)
        Me.TextBox_FilenameSyntax.Name = "TextBox_FilenameSyntax"
        Me.TextBox_FilenameSyntax.Size = New System.Drawing.Size(267, 20)
        Me.TextBox_FilenameSyntax.TabIndex = 9
        Me.TextBox_FilenameSyntax.Text = "%1 - %2"
        '
        'Label_FilenameSyntax
        '
        Me.Label_FilenameSyntax.AutoSize = True
        Me.Label_FilenameSyntax.Location = New System.Drawing.Point(6, 16)
        Me.Label_FilenameSyntax.Name = "Label_FilenameSyntax"
        Me.Label_FilenameSyntax.Size = New System.Drawing.Size(59, 13)
        Me.Label_FilenameSyntax.TabIndex = 0
        Me.Label_FilenameSyntax.Text = "Artist - Title"
        '
        'CheckBox_ClearOtherFields
        '
        Me.CheckBox_ClearOtherFields.AutoSize = True
        Me.CheckBox_ClearOtherFields.Checked = True
        Me.CheckBox_ClearOtherFields.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_ClearOtherFields.Location = New System.Drawing.Point(44, 61)
        Me.CheckBox_ClearOtherFields.Name = "CheckBox_ClearOtherFields"
        Me.CheckBox_ClearOtherFields.Size = New System.Drawing.Size(109, 17)
        Me.CheckBox_ClearOtherFields.TabIndex = 10
        Me.CheckBox_ClearOtherFields.Text = "Clear Other Fields"
        Me.CheckBox_ClearOtherFields.UseVisualStyleBackColor = True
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
        Me.TabPage1.Size = New System.Drawing.Size(308, 102)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Add Files"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'CheckBox_RestrictFileTypes
        '
        Me.CheckBox_RestrictFileTypes.AutoSize = True
        Me.CheckBox_RestrictFileTypes.Checked = True
        Me.CheckBox_RestrictFileTypes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_RestrictFileTypes.Location = New System.Drawing.Point(51, 56)
        Me.CheckBox_RestrictFileTypes.Name = "CheckBox_RestrictFileTypes"
        Me.CheckBox_RestrictFileTypes.Size = New System.Drawing.Size(213, 17)
        Me.CheckBox_RestrictFileTypes.TabIndex = 7
        Me.CheckBox_RestrictFileTypes.Text = "Restrict accepted file types to following:"
        Me.CheckBox_RestrictFileTypes.UseVisualStyleBackColor = True
        '
        'TextBox_AcceptedFileTypes
        '
        Me.TextBox_AcceptedFileTypes.Location = New System.Drawing.Point(67, 76)
        Me.TextBox_AcceptedFileTypes.Name = "TextBox_AcceptedFileTypes"
        Me.TextBox_AcceptedFileTypes.Size = New System.Drawing.Size(176, 20)
        Me.TextBox_AcceptedFileTypes.TabIndex = 8
        Me.TextBox_AcceptedFileTypes.Text = ".mp3;.ogg;.wma;.ape"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(48, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(223, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "(You can also drag and drop files and folders.)"
        '
        'Button_AddFolder
        '
        Me.Button_AddFolder.Location = New System.Drawing.Point(159, 20)
        Me.Button_AddFolder.Name = "Button_AddFolder"
        Me.Button_AddFolder.Size = New System.Drawing.Size(86, 29)
        Me.Button_AddFolder.TabIndex = 6
        Me.Button_AddFolder.Text = "Add Folder"
        Me.Button_AddFolder.UseVisualStyleBackColor = True
        '
        'Button_AddFiles
        '
        Me.Button_AddFiles.Location = New System.Drawing.Point(67, 21)
        Me.Button_AddFiles.Name = "Button_AddFiles"
        Me.Button_AddFiles.Size = New System.Drawing.Size(86, 29)
        Me.Button_AddFiles.TabIndex = 5
        Me.Button_AddFiles.Text = "Add Files"
        Me.Button_AddFiles.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(276, 329)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(316, 128)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Button_Replace)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.CheckBox_UseWildcards)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(308, 102)
        Me.TabPage3.TabIndex = 5
        Me.TabPage3.Text = "Replace"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(50, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(213, 13)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Replacents are done only to  selected cells."
        '
        'Button_Replace
        '
        Me.Button_Replace.Location = New System.Drawing.Point(190, 69)
        Me.Button_Replace.Name = "Button_Replace"
        Me.Button_Replace.Size = New System.Drawing.Size(78, 26)
        Me.Button_Replace.TabIndex = 15
        Me.Button_Replace.Text = "Replace"
        Me.Button_Replace.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox_DelimeterReplace)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.TextBox_Replacements)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 21)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(292, 44)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Replacements"
        '
        'TextBox_DelimeterReplace
        '
        Me.TextBox_DelimeterReplace.Location = New System.Drawing.Point(249, 14)
        Me.TextBox_DelimeterReplace.Name = "TextBox_DelimeterReplace"
        Me.TextBox_DelimeterReplace.Size = New System.Drawing.Size(37, 20)
        Me.TextBox_DelimeterReplace.TabIndex = 25
        Me.TextBox_DelimeterReplace.Text = ";"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(200, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Delimiter:"
        '
        'TextBox_Replacements
        '
        Me.TextBox_Replacements.Location = New System.Drawing.Point(5, 14)
        Me.TextBox_Replacements.Name = "TextBox_Replacements"
        Me.TextBox_Replacements.Size = New System.Drawing.Size(189, 20)
        Me.TextBox_Replacements.TabIndex = 24
        Me.TextBox_Replacements.Text = "[*];;"
        '
        'CheckBox_UseWildcards
        '
        Me.CheckBox_UseWildcards.AutoSize = True
        Me.CheckBox_UseWildcards.Checked = True
        Me.CheckBox_UseWildcards.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_UseWildcards.Location = New System.Drawing.Point(51, 74)
        Me.CheckBox_UseWildcards.Name = "CheckBox_UseWildcards"
        Me.CheckBox_UseWildcards.Size = New System.Drawing.Size(133, 17)
        Me.CheckBox_UseWildcards.TabIndex = 26
        Me.CheckBox_UseWildcards.Text = "Use Wildcards (*, #, ?)"
        Me.CheckBox_UseWildcards.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'ToolStrip_Status
        '
        Me.ToolStrip_Status.CanOverflow = False
        Me.ToolStrip_Status.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ProgressBar_Status, Me.StopButton, Me.Label_Status, Me.Label_Status2, Me.ToolStripLabel_EscToCancel})
        Me.ToolStrip_Status.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip_Status.Name = "ToolStrip_Status"
        Me.ToolStrip_Status.Size = New System.Drawing.Size(792, 32)
        Me.ToolStrip_Status.TabIndex = 16
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(47, 29)
        Me.ToolStripLabel1.Text = "Status:"
        '
        'ProgressBar_Status
        '
        Me.ProgressBar_Status.AutoSize = False
        Me.ProgressBar_Status.Name = "ProgressBar_Status"
        Me.ProgressBar_Status.Size = New System.Drawing.Size(118, 11)
        '
        'StopButton
        '
        Me.StopButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StopButton.Enabled = False
        Me.StopButton.Image = CType(resources.GetObject("StopButton.Image"), System.Drawing.Image)
        Me.StopButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.StopButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StopButton.Name = "StopButton"
        Me.StopButton.Size = New System.Drawing.Size(29, 29)
        '
        'Label_Status
        '
        Me.Label_Status.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Status.Name = "Label_Status"
        Me.Label_Status.Size = New System.Drawing.Size(32, 29)
        Me.Label_Status.Text = "Idle!"
        '
        'Label_Status2
        '
        Me.Label_Status2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Label_Status2.Name = "Label_Status2"
        Me.Label_Status2.Size = New System.Drawing.Size(461, 29)
        Me.Label_Status2.Text = "Files added: 00000000      Files searched: 00000000      Time Elapsed: " & _
            "00h:00m:00s:000ms"
        '
        'ToolStripLabel_EscToCancel
        '
        Me.ToolStripLabel_EscToCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel_EscToCancel.Name = "ToolStripLabel_EscToCancel"
        Me.ToolStripLabel_EscToCancel.Size = New System.Drawing.Size(115, 29)
        Me.ToolStripLabel_EscToCancel.Text = "(Press stop to cancel.)"
        Me.ToolStripLabel_EscToCancel.Visible = False
        '
        'FormEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 466)
        Me.Controls.Add(Me.ToolStrip_Status)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Lista)
        Me.Controls.Add(Me.MainMenu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(800, 327)
        Me.Name = "FormEditor"
        Me.Text = "ElroNia Organizer - Tag Editor"
        CType(Me.Lista, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ListaMenu.ResumeLayout(False)
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Legend.ResumeLayout(False)
        Me.TabPage_Read.ResumeLayout(False)
        Me.TabPage_Read.PerformLayout()
        CType(Me.PictureBox_READOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_NOTAG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Preview.ResumeLayout(False)
        Me.TabPage_Preview.PerformLayout()
        CType(Me.PictureBox_SYNOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SYNERR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_SaveRepRem.ResumeLayout(False)
        Me.TabPage_SaveRepRem.PerformLayout()
        CType(Me.PictureBox_SAVEOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_EMPTY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_ERROR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Search.ResumeLayout(False)
        Me.TabPage_Search.PerformLayout()
        CType(Me.PictureBox_FOUND, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_NOF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_USER, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip_Status.ResumeLayout(False)
        Me.ToolStrip_Status.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
