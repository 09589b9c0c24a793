Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CopyToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PasteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents GgeTreeView1 As GoogleWidgetEditor.GGETreeView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PropertyGrid1 As System.Windows.Forms.PropertyGrid
    Friend WithEvents ContextItemAdd As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsAddCodeSnippet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAddContent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAddEnum As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAddRequirements As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAddUserPref As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoBox As System.Windows.Forms.WebBrowser
    Friend WithEvents TableInput As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CodeTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents cmEditor As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ConvertToSnippetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAddBoolean As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSBBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBForward As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBHome As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator6 As System.Windows.Forms.ToolStripSeparator

End Class
