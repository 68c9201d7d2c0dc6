Partial Class FormEditor
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_RestrictFileTypes As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox_AcceptedFileTypes As System.Windows.Forms.TextBox
    Friend WithEvents Menu_Help_Manual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviewedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvertSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClearAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents READOKToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NOTAGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SYNOKToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SYNERRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FOUNDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NOFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlteredToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SAVEOKToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ERRORToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EMPTYToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearSelectionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents State As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FilenameAndExtension As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Artist As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SongTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Album As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Year As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Genre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comment As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Track As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalTracks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Folder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmptySelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenSourceFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_DelimeterReplace As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Replacements As System.Windows.Forms.TextBox
    Friend WithEvents Button_Replace As System.Windows.Forms.Button
    Friend WithEvents CheckBox_UseWildcards As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip_Status As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel

End Class
