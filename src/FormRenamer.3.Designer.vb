Partial Class FormRenamer
    Inherits System.Windows.Forms.Form

    Friend WithEvents Filename As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Extension As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NewFilename As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NewExtension As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStrip_Status As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ProgressBar_Status As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents Label_Status As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label_Status2 As System.Windows.Forms.ToolStripLabel

    Friend WithEvents Menu_SwitchTo_TagEditor_AndMove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_SwitchTo_TagEditor_AndCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripLabel_EscToCancel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Legend As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_Preview As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabPage_Rename As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_RestrictFileTypes As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox_AcceptedFileTypes As System.Windows.Forms.TextBox
    Friend WithEvents Menu_Help_Manual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ListaMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvertSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviewedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OKTAGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TAGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OKFIXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FIXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WANTINGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenamedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RENAMEDToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EXISTSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ERRORToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EMPTYToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClearSelectionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents AllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EmptySelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents StopButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

End Class
