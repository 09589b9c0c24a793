<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure MyBase.Dispose still runs if disposing the container throws.
        ' Without it, the form's window handle and child controls would be left undisposed.
        Try
            ' disposing is False when this is called from the finalizer, where other managed
            ' objects may already be finalized. For that reason the container is only disposed on
            ' an explicit Dispose. components stays Nothing if the designer added no component
            ' that needs it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call disposes the controls in the Controls collection, which components
            ' does not hold. It must run last and for both values of disposing.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.CopyToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.CutToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PasteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.TSBBack = New System.Windows.Forms.ToolStripButton()
        Me.TSBForward = New System.Windows.Forms.ToolStripButton()
        Me.TSBHome = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.TSBPreviewScreen = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TableInput = New System.Windows.Forms.TableLayoutPanel
        Me.PropertyGrid1 = New System.Windows.Forms.PropertyGrid
        Me.CodeTextBox1 = New System.Windows.Forms.RichTextBox
        Me.cmEditor = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UndoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.RedoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ConvertToSnippetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InsertReplaceTagToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InsertTag = New System.Windows.Forms.ToolStripMenuItem
        Me.InsertJavaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InsertFunctionNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InfoBox = New System.Windows.Forms.WebBrowser
        Me.ContextItemAdd = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsAddCodeSnippet = New System.Windows.Forms.ToolStripMenuItem
        Me.tsAddContent = New System.Windows.Forms.ToolStripMenuItem
        Me.tsAddEnum = New System.Windows.Forms.ToolStripMenuItem
        Me.tsAddBoolean = New System.Windows.Forms.ToolStripMenuItem
        Me.tsAddRequirements = New System.Windows.Forms.ToolStripMenuItem
        Me.tsAddUserPref = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsRemove = New System.Windows.Forms.ToolStripMenuItem
        Me.tsRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.tsRename = New System.Windows.Forms.ToolStripMenuItem
        Me.tsEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveAsTemplateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ImportWidgetFromUrlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportFromClipBoardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportXmlWidgetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.CutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.SelectAllToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.BuildToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BuildWidgetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BuildAndUploadToTestSiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BuildAndTestShindigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.CopyTestUrlToClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyUrlToClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CodeManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripRefreshTree = New System.Windows.Forms.ToolStripButton
        Me.TSBAddCodeSnippet = New System.Windows.Forms.ToolStripButton
        Me.TSBAddContent = New System.Windows.Forms.ToolStripButton
        Me.TSBAddEnum = New System.Windows.Forms.ToolStripButton
        Me.TSBUserPref = New System.Windows.Forms.ToolStripButton
        Me.TSBAddRequire = New System.Windows.Forms.ToolStripButton
        Me.TSBDelete = New System.Windows.Forms.ToolStripButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.lblDescription = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.StripLine = New System.Windows.Forms.ToolStripStatusLabel
        Me.GgeTreeView1 = New GoogleWidgetEditor.GGETreeView
        Me.CodeTree1 = New GoogleWidgetEditor.CodeTree(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableInput.SuspendLayout()
        Me.cmEditor.SuspendLayout()
        Me.ContextItemAdd.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.PrintToolStripButton, Me.toolStripSeparator, Me.CopyToolStripButton, Me.CutToolStripButton, Me.PasteToolStripButton, Me.toolStripSeparator1, Me.HelpToolStripButton, Me.TSBBack, Me.TSBForward, Me.TSBHome, Me.ToolStripRefresh, Me.TSBPreviewScreen})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(875, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "&New"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = "&Open"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "&Save"
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton.Text = "&Print"
        Me.PrintToolStripButton.Visible = False
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'CopyToolStripButton
        '
        Me.CopyToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyToolStripButton.Image = CType(resources.GetObject("CopyToolStripButton.Image"), System.Drawing.Image)
        Me.CopyToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStripButton.Name = "CopyToolStripButton"
        Me.CopyToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CopyToolStripButton.Text = "&Copy"
        '
        'CutToolStripButton
        '
        Me.CutToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CutToolStripButton.Image = CType(resources.GetObject("CutToolStripButton.Image"), System.Drawing.Image)
        Me.CutToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolStripButton.Name = "CutToolStripButton"
        Me.CutToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CutToolStripButton.Text = "C&ut"
        '
        'PasteToolStripButton
        '
        Me.PasteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PasteToolStripButton.Image = CType(resources.GetObject("PasteToolStripButton.Image"), System.Drawing.Image)
        Me.PasteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteToolStripButton.Name = "PasteToolStripButton"
        Me.PasteToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PasteToolStripButton.Text = "&Paste"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "He&lp"
        '
        'TSBBack
        '
        Me.TSBBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBBack.Image = CType(resources.GetObject("TSBBack.Image"), System.Drawing.Image)
        Me.TSBBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBBack.Name = "TSBBack"
        Me.TSBBack.Size = New System.Drawing.Size(23, 22)
        Me.TSBBack.Text = "ToolStripButton1"
        '
        'TSBForward
        '
        Me.TSBForward.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBForward.Image = CType(resources.GetObject("TSBForward.Image"), System.Drawing.Image)
        Me.TSBForward.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBForward.Name = "TSBForward"
        Me.TSBForward.Size = New System.Drawing.Size(23, 22)
        Me.TSBForward.Text = "ToolStripButton2"
        '
        'TSBHome
        '
        Me.TSBHome.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBHome.Image = CType(resources.GetObject("TSBHome.Image"), System.Drawing.Image)
        Me.TSBHome.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBHome.Name = "TSBHome"
        Me.TSBHome.Size = New System.Drawing.Size(23, 22)
        Me.TSBHome.Text = "ToolStripButton1"
        '
        'ToolStripRefresh
        '
        Me.ToolStripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripRefresh.Image = CType(resources.GetObject("ToolStripRefresh.Image"), System.Drawing.Image)
        Me.ToolStripRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripRefresh.Name = "ToolStripRefresh"
        Me.ToolStripRefresh.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripRefresh.Text = "TSBRefresh"
        '
        'TSBPreviewScreen
        '
        Me.TSBPreviewScreen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBPreviewScreen.Image = CType(resources.GetObject("TSBPreviewScreen.Image"), System.Drawing.Image)
        Me.TSBPreviewScreen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBPreviewScreen.Name = "TSBPreviewScreen"
        Me.TSBPreviewScreen.Size = New System.Drawing.Size(23, 22)
        Me.TSBPreviewScreen.Text = "Preview Screen"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TableInput)
        Me.Panel1.Controls.Add(Me.InfoBox)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(633, 395)
        Me.Panel1.TabIndex = 7
        '
        'TableInput
        '
        Me.TableInput.ColumnCount = 1
        Me.TableInput.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableInput.Controls.Add(Me.PropertyGrid1, 0, 0)
        Me.TableInput.Controls.Add(Me.CodeTextBox1, 0, 1)
        Me.TableInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableInput.Location = New System.Drawing.Point(0, 0)
        Me.TableInput.Name = "TableInput"
        Me.TableInput.RowCount = 2
        Me.TableInput.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 192.0!))
        Me.TableInput.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableInput.Size = New System.Drawing.Size(633, 395)
        Me.TableInput.TabIndex = 8
        '
        'PropertyGrid1
        '
        Me.PropertyGrid1.CommandsVisibleIfAvailable = False
        Me.PropertyGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PropertyGrid1.Location = New System.Drawing.Point(3, 3)
        Me.PropertyGrid1.Name = "PropertyGrid1"
        Me.PropertyGrid1.Size = New System.Drawing.Size(627, 186)
        Me.PropertyGrid1.TabIndex = 6
        Me.PropertyGrid1.Visible = False
        '
        'CodeTextBox1
        '
        Me.CodeTextBox1.AcceptsTab = True
        Me.CodeTextBox1.AutoWordSelection = True
        Me.CodeTextBox1.ContextMenuStrip = Me.cmEditor
        Me.CodeTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CodeTextBox1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeTextBox1.Location = New System.Drawing.Point(3, 195)
        Me.CodeTextBox1.Name = "CodeTextBox1"
        Me.CodeTextBox1.Size = New System.Drawing.Size(627, 197)
        Me.CodeTextBox1.TabIndex = 7
        Me.CodeTextBox1.Text = ""
        Me.CodeTextBox1.WordWrap = False
        '
        'cmEditor
        '
        Me.cmEditor.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem1, Me.RedoToolStripMenuItem1, Me.ToolStripSeparator12, Me.ConvertToSnippetToolStripMenuItem, Me.ToolStripSeparator3, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.CutToolStripMenuItem, Me.SelectAllToolStripMenuItem, Me.InsertReplaceTagToolStripMenuItem, Me.InsertJavaToolStripMenuItem, Me.InsertFunctionNameToolStripMenuItem})
        Me.cmEditor.Name = "cmEditor"
        Me.cmEditor.Size = New System.Drawing.Size(189, 236)
        '
        'UndoToolStripMenuItem1
        '
        Me.UndoToolStripMenuItem1.Name = "UndoToolStripMenuItem1"
        Me.UndoToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoToolStripMenuItem1.Size = New System.Drawing.Size(188, 22)
        Me.UndoToolStripMenuItem1.Text = "Undo"
        '
        'RedoToolStripMenuItem1
        '
        Me.RedoToolStripMenuItem1.Name = "RedoToolStripMenuItem1"
        Me.RedoToolStripMenuItem1.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.RedoToolStripMenuItem1.Size = New System.Drawing.Size(188, 22)
        Me.RedoToolStripMenuItem1.Text = "Redo"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(185, 6)
        '
        'ConvertToSnippetToolStripMenuItem
        '
        Me.ConvertToSnippetToolStripMenuItem.Name = "ConvertToSnippetToolStripMenuItem"
        Me.ConvertToSnippetToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.ConvertToSnippetToolStripMenuItem.Text = "Convert To Snippet"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(185, 6)
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.CopyToolStripMenuItem.Text = "&Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.PasteToolStripMenuItem.Text = "&Paste"
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.CutToolStripMenuItem.Text = "&Cut"
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.SelectAllToolStripMenuItem.Text = "&Select All"
        '
        'InsertReplaceTagToolStripMenuItem
        '
        Me.InsertReplaceTagToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertTag})
        Me.InsertReplaceTagToolStripMenuItem.Name = "InsertReplaceTagToolStripMenuItem"
        Me.InsertReplaceTagToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.InsertReplaceTagToolStripMenuItem.Text = "Insert Replace Tag"
        '
        'InsertTag
        '
        Me.InsertTag.Name = "InsertTag"
        Me.InsertTag.Size = New System.Drawing.Size(80, 22)
        Me.InsertTag.Text = "a"
        '
        'InsertJavaToolStripMenuItem
        '
        Me.InsertJavaToolStripMenuItem.Name = "InsertJavaToolStripMenuItem"
        Me.InsertJavaToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.InsertJavaToolStripMenuItem.Text = "Insert Google Api"
        '
        'InsertFunctionNameToolStripMenuItem
        '
        Me.InsertFunctionNameToolStripMenuItem.Name = "InsertFunctionNameToolStripMenuItem"
        Me.InsertFunctionNameToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.InsertFunctionNameToolStripMenuItem.Text = "Insert Function Name"
        Me.InsertFunctionNameToolStripMenuItem.Visible = False
        '
        'InfoBox
        '
        Me.InfoBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InfoBox.Location = New System.Drawing.Point(0, 0)
        Me.InfoBox.MinimumSize = New System.Drawing.Size(20, 20)
        Me.InfoBox.Name = "InfoBox"
        Me.InfoBox.Size = New System.Drawing.Size(633, 395)
        Me.InfoBox.TabIndex = 7
        Me.InfoBox.Url = New System.Uri("C:\Documents and Settings\Administrator\Desktop\Programming Projects\GoogleGadgetEdi" & _
                "tor\GoogleGadgetEditor\HTML\UserPrefs.html", System.UriKind.Absolute)
        Me.InfoBox.Visible = False
        '
        'ContextItemAdd
        '
        Me.ContextItemAdd.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsAddCodeSnippet, Me.tsAddContent, Me.tsAddEnum, Me.tsAddRequirements, Me.tsAddUserPref, Me.ToolStripSeparator2, Me.tsRemove, Me.tsRefresh, Me.tsRename, Me.tsEdit, Me.DeleteToolStripMenuItem})
        Me.ContextItemAdd.Name = "ContextItemAdd"
        Me.ContextItemAdd.Size = New System.Drawing.Size(171, 230)
        '
        'tsAddCodeSnippet
        '
        Me.tsAddCodeSnippet.Name = "tsAddCodeSnippet"
        Me.tsAddCodeSnippet.Size = New System.Drawing.Size(170, 22)
        Me.tsAddCodeSnippet.Text = "Add Code Snippet"
        '
        'tsAddContent
        '
        Me.tsAddContent.Name = "tsAddContent"
        Me.tsAddContent.Size = New System.Drawing.Size(170, 22)
        Me.tsAddContent.Text = "Add Content"
        '
        'tsAddEnum
        '
        Me.tsAddEnum.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsAddBoolean})
        Me.tsAddEnum.Name = "tsAddEnum"
        Me.tsAddEnum.Size = New System.Drawing.Size(170, 22)
        Me.tsAddEnum.Text = "Add Enum"
        '
        'tsAddBoolean
        '
        Me.tsAddBoolean.Name = "tsAddBoolean"
        Me.tsAddBoolean.Size = New System.Drawing.Size(142, 22)
        Me.tsAddBoolean.Text = "Add Boolean"
        '
        'tsAddRequirements
        '
        Me.tsAddRequirements.Name = "tsAddRequirements"
        Me.tsAddRequirements.Size = New System.Drawing.Size(170, 22)
        Me.tsAddRequirements.Text = "Add Requirement"
        '
        'tsAddUserPref
        '
        Me.tsAddUserPref.Name = "tsAddUserPref"
        Me.tsAddUserPref.Size = New System.Drawing.Size(170, 22)
        Me.tsAddUserPref.Text = "Add User Pref"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(167, 6)
        '
        'tsRemove
        '
        Me.tsRemove.Name = "tsRemove"
        Me.tsRemove.Size = New System.Drawing.Size(170, 22)
        Me.tsRemove.Text = "Remove"
        '
        'tsRefresh
        '
        Me.tsRefresh.Name = "tsRefresh"
        Me.tsRefresh.Size = New System.Drawing.Size(170, 22)
        Me.tsRefresh.Text = "Refresh"
        '
        'tsRename
        '
        Me.tsRename.Name = "tsRename"
        Me.tsRename.Size = New System.Drawing.Size(170, 22)
        Me.tsRename.Text = "Rename"
        '
        'tsEdit
        '
        Me.tsEdit.Name = "tsEdit"
        Me.tsEdit.Size = New System.Drawing.Size(170, 22)
        Me.tsEdit.Text = "Edit"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.EditToolStripMenuItem1, Me.BuildToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(875, 24)
        Me.MenuStrip1.TabIndex = 6
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.toolStripSeparator4, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.SaveAsTemplateToolStripMenuItem, Me.CloseProjectToolStripMenuItem, Me.ToolStripSeparator10, Me.ImportWidgetFromUrlToolStripMenuItem, Me.ImportFromClipBoardToolStripMenuItem, Me.ImportXmlWidgetToolStripMenuItem, Me.toolStripSeparator5, Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.toolStripSeparator6, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem1.Text = "&File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = CType(resources.GetObject("NewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.NewToolStripMenuItem.Text = "&New"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        Me.toolStripSeparator4.Size = New System.Drawing.Size(224, 6)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save &As"
        '
        'SaveAsTemplateToolStripMenuItem
        '
        Me.SaveAsTemplateToolStripMenuItem.Name = "SaveAsTemplateToolStripMenuItem"
        Me.SaveAsTemplateToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.SaveAsTemplateToolStripMenuItem.Text = "Save As Template"
        '
        'CloseProjectToolStripMenuItem
        '
        Me.CloseProjectToolStripMenuItem.Name = "CloseProjectToolStripMenuItem"
        Me.CloseProjectToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.CloseProjectToolStripMenuItem.Text = "Close Project"
        Me.CloseProjectToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(224, 6)
        '
        'ImportWidgetFromUrlToolStripMenuItem
        '
        Me.ImportWidgetFromUrlToolStripMenuItem.Name = "ImportWidgetFromUrlToolStripMenuItem"
        Me.ImportWidgetFromUrlToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ImportWidgetFromUrlToolStripMenuItem.Text = "Import Widget From Url"
        '
        'ImportFromClipBoardToolStripMenuItem
        '
        Me.ImportFromClipBoardToolStripMenuItem.Name = "ImportFromClipBoardToolStripMenuItem"
        Me.ImportFromClipBoardToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ImportFromClipBoardToolStripMenuItem.Text = "Import From ClipBoard"
        '
        'ImportXmlWidgetToolStripMenuItem
        '
        Me.ImportXmlWidgetToolStripMenuItem.Image = CType(resources.GetObject("ImportXmlWidgetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImportXmlWidgetToolStripMenuItem.Name = "ImportXmlWidgetToolStripMenuItem"
        Me.ImportXmlWidgetToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ImportXmlWidgetToolStripMenuItem.Text = "Import Xml Widget From File"
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(224, 6)
        Me.toolStripSeparator5.Visible = False
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.PrintToolStripMenuItem.Text = "&Print"
        Me.PrintToolStripMenuItem.Visible = False
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Image = CType(resources.GetObject("PrintPreviewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Pre&view"
        Me.PrintPreviewToolStripMenuItem.Visible = False
        '
        'toolStripSeparator6
        '
        Me.toolStripSeparator6.Name = "toolStripSeparator6"
        Me.toolStripSeparator6.Size = New System.Drawing.Size(224, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'EditToolStripMenuItem1
        '
        Me.EditToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.RedoToolStripMenuItem, Me.toolStripSeparator7, Me.CutToolStripMenuItem1, Me.CopyToolStripMenuItem1, Me.PasteToolStripMenuItem1, Me.toolStripSeparator8, Me.SelectAllToolStripMenuItem1})
        Me.EditToolStripMenuItem1.Name = "EditToolStripMenuItem1"
        Me.EditToolStripMenuItem1.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem1.Text = "&Edit"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.UndoToolStripMenuItem.Text = "&Undo"
        Me.UndoToolStripMenuItem.Visible = False
        '
        'RedoToolStripMenuItem
        '
        Me.RedoToolStripMenuItem.Name = "RedoToolStripMenuItem"
        Me.RedoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.RedoToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.RedoToolStripMenuItem.Text = "&Redo"
        Me.RedoToolStripMenuItem.Visible = False
        '
        'toolStripSeparator7
        '
        Me.toolStripSeparator7.Name = "toolStripSeparator7"
        Me.toolStripSeparator7.Size = New System.Drawing.Size(141, 6)
        '
        'CutToolStripMenuItem1
        '
        Me.CutToolStripMenuItem1.Image = CType(resources.GetObject("CutToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolStripMenuItem1.Name = "CutToolStripMenuItem1"
        Me.CutToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem1.Size = New System.Drawing.Size(144, 22)
        Me.CutToolStripMenuItem1.Text = "Cu&t"
        '
        'CopyToolStripMenuItem1
        '
        Me.CopyToolStripMenuItem1.Image = CType(resources.GetObject("CopyToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStripMenuItem1.Name = "CopyToolStripMenuItem1"
        Me.CopyToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem1.Size = New System.Drawing.Size(144, 22)
        Me.CopyToolStripMenuItem1.Text = "&Copy"
        '
        'PasteToolStripMenuItem1
        '
        Me.PasteToolStripMenuItem1.Image = CType(resources.GetObject("PasteToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteToolStripMenuItem1.Name = "PasteToolStripMenuItem1"
        Me.PasteToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem1.Size = New System.Drawing.Size(144, 22)
        Me.PasteToolStripMenuItem1.Text = "&Paste"
        '
        'toolStripSeparator8
        '
        Me.toolStripSeparator8.Name = "toolStripSeparator8"
        Me.toolStripSeparator8.Size = New System.Drawing.Size(141, 6)
        '
        'SelectAllToolStripMenuItem1
        '
        Me.SelectAllToolStripMenuItem1.Name = "SelectAllToolStripMenuItem1"
        Me.SelectAllToolStripMenuItem1.Size = New System.Drawing.Size(144, 22)
        Me.SelectAllToolStripMenuItem1.Text = "Select &All"
        '
        'BuildToolStripMenuItem
        '
        Me.BuildToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BuildWidgetToolStripMenuItem, Me.BuildAndUploadToTestSiteToolStripMenuItem, Me.BuildAndTestShindigToolStripMenuItem, Me.ToolStripSeparator11, Me.CopyTestUrlToClipboardToolStripMenuItem, Me.CopyUrlToClipboardToolStripMenuItem})
        Me.BuildToolStripMenuItem.Name = "BuildToolStripMenuItem"
        Me.BuildToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.BuildToolStripMenuItem.Text = "Build"
        '
        'BuildWidgetToolStripMenuItem
        '
        Me.BuildWidgetToolStripMenuItem.Image = CType(resources.GetObject("BuildWidgetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BuildWidgetToolStripMenuItem.Name = "BuildWidgetToolStripMenuItem"
        Me.BuildWidgetToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.BuildWidgetToolStripMenuItem.Text = "Build Widget"
        '
        'BuildAndUploadToTestSiteToolStripMenuItem
        '
        Me.BuildAndUploadToTestSiteToolStripMenuItem.Image = CType(resources.GetObject("BuildAndUploadToTestSiteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BuildAndUploadToTestSiteToolStripMenuItem.Name = "BuildAndUploadToTestSiteToolStripMenuItem"
        Me.BuildAndUploadToTestSiteToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.BuildAndUploadToTestSiteToolStripMenuItem.Text = "Build and Upload To Test Site"
        '
        'BuildAndTestShindigToolStripMenuItem
        '
        Me.BuildAndTestShindigToolStripMenuItem.Name = "BuildAndTestShindigToolStripMenuItem"
        Me.BuildAndTestShindigToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.BuildAndTestShindigToolStripMenuItem.Text = "Build Test On Shindig"
        Me.BuildAndTestShindigToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(226, 6)
        '
        'CopyTestUrlToClipboardToolStripMenuItem
        '
        Me.CopyTestUrlToClipboardToolStripMenuItem.Name = "CopyTestUrlToClipboardToolStripMenuItem"
        Me.CopyTestUrlToClipboardToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.CopyTestUrlToClipboardToolStripMenuItem.Text = "Copy Test Url To Clipboard"
        '
        'CopyUrlToClipboardToolStripMenuItem
        '
        Me.CopyUrlToClipboardToolStripMenuItem.Name = "CopyUrlToClipboardToolStripMenuItem"
        Me.CopyUrlToClipboardToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.CopyUrlToClipboardToolStripMenuItem.Text = "Copy  Url To Clipboard"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CustomizeToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.CodeManagerToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'CustomizeToolStripMenuItem
        '
        Me.CustomizeToolStripMenuItem.Name = "CustomizeToolStripMenuItem"
        Me.CustomizeToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CustomizeToolStripMenuItem.Text = "&Customize"
        Me.CustomizeToolStripMenuItem.Visible = False
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'CodeManagerToolStripMenuItem
        '
        Me.CodeManagerToolStripMenuItem.Name = "CodeManagerToolStripMenuItem"
        Me.CodeManagerToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CodeManagerToolStripMenuItem.Text = "Co&de Manager"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.SearchToolStripMenuItem, Me.toolStripSeparator9, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        Me.ContentsToolStripMenuItem.Visible = False
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.IndexToolStripMenuItem.Text = "&Index"
        Me.IndexToolStripMenuItem.Visible = False
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.SearchToolStripMenuItem.Text = "&Search"
        Me.SearchToolStripMenuItem.Visible = False
        '
        'toolStripSeparator9
        '
        Me.toolStripSeparator9.Name = "toolStripSeparator9"
        Me.toolStripSeparator9.Size = New System.Drawing.Size(119, 6)
        Me.toolStripSeparator9.Visible = False
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.AboutToolStripMenuItem.Text = "&About..."
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 52)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitContainer1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer2.Size = New System.Drawing.Size(875, 395)
        Me.SplitContainer2.SplitterDistance = 238
        Me.SplitContainer2.TabIndex = 8
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Size = New System.Drawing.Size(238, 395)
        Me.SplitContainer1.SplitterDistance = 192
        Me.SplitContainer1.TabIndex = 8
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ToolStrip2)
        Me.GroupBox1.Controls.Add(Me.GgeTreeView1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(238, 192)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Project Infomation"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripRefreshTree, Me.TSBAddCodeSnippet, Me.TSBAddContent, Me.TSBAddEnum, Me.TSBUserPref, Me.TSBAddRequire, Me.TSBDelete})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 16)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(232, 25)
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripRefreshTree
        '
        Me.ToolStripRefreshTree.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripRefreshTree.Image = CType(resources.GetObject("ToolStripRefreshTree.Image"), System.Drawing.Image)
        Me.ToolStripRefreshTree.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripRefreshTree.Name = "ToolStripRefreshTree"
        Me.ToolStripRefreshTree.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripRefreshTree.Text = "Refresh"
        '
        'TSBAddCodeSnippet
        '
        Me.TSBAddCodeSnippet.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBAddCodeSnippet.Image = CType(resources.GetObject("TSBAddCodeSnippet.Image"), System.Drawing.Image)
        Me.TSBAddCodeSnippet.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBAddCodeSnippet.Name = "TSBAddCodeSnippet"
        Me.TSBAddCodeSnippet.Size = New System.Drawing.Size(23, 22)
        Me.TSBAddCodeSnippet.Text = "Add Code Snippet"
        '
        'TSBAddContent
        '
        Me.TSBAddContent.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBAddContent.Image = CType(resources.GetObject("TSBAddContent.Image"), System.Drawing.Image)
        Me.TSBAddContent.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBAddContent.Name = "TSBAddContent"
        Me.TSBAddContent.Size = New System.Drawing.Size(23, 22)
        Me.TSBAddContent.Text = "Add Content"
        '
        'TSBAddEnum
        '
        Me.TSBAddEnum.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBAddEnum.Image = CType(resources.GetObject("TSBAddEnum.Image"), System.Drawing.Image)
        Me.TSBAddEnum.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBAddEnum.Name = "TSBAddEnum"
        Me.TSBAddEnum.Size = New System.Drawing.Size(23, 22)
        Me.TSBAddEnum.Text = "Add Enum"
        '
        'TSBUserPref
        '
        Me.TSBUserPref.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBUserPref.Image = CType(resources.GetObject("TSBUserPref.Image"), System.Drawing.Image)
        Me.TSBUserPref.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBUserPref.Name = "TSBUserPref"
        Me.TSBUserPref.Size = New System.Drawing.Size(23, 22)
        Me.TSBUserPref.Text = "Add User Pref"
        '
        'TSBAddRequire
        '
        Me.TSBAddRequire.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBAddRequire.Image = CType(resources.GetObject("TSBAddRequire.Image"), System.Drawing.Image)
        Me.TSBAddRequire.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBAddRequire.Name = "TSBAddRequire"
        Me.TSBAddRequire.Size = New System.Drawing.Size(23, 22)
        Me.TSBAddRequire.Text = "Add Require"
        '
        'TSBDelete
        '
        Me.TSBDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBDelete.Enabled = False
        Me.TSBDelete.Image = CType(resources.GetObject("TSBDelete.Image"), System.Drawing.Image)
        Me.TSBDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBDelete.Name = "TSBDelete"
        Me.TSBDelete.Size = New System.Drawing.Size(23, 22)
        Me.TSBDelete.Text = "Delete Item"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(238, 199)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Code Box"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.CodeTree1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblDescription, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 72.16982!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 27.83019!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(232, 180)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'lblDescription
        '
        Me.lblDescription.BackColor = System.Drawing.Color.White
        Me.lblDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDescription.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDescription.Location = New System.Drawing.Point(3, 129)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(226, 51)
        Me.lblDescription.TabIndex = 1
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StripLine})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 450)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(875, 22)
        Me.StatusStrip1.TabIndex = 9
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'StripLine
        '
        Me.StripLine.Name = "StripLine"
        Me.StripLine.Size = New System.Drawing.Size(32, 17)
        Me.StripLine.Text = "Line:"
        '
        'GgeTreeView1
        '
        Me.GgeTreeView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GgeTreeView1.ContextMenuStrip = Me.ContextItemAdd
        Me.GgeTreeView1.ImageIndex = 0
        Me.GgeTreeView1.Location = New System.Drawing.Point(3, 44)
        Me.GgeTreeView1.Name = "GgeTreeView1"
        Me.GgeTreeView1.SelectedImageIndex = 0
        Me.GgeTreeView1.Size = New System.Drawing.Size(232, 145)
        Me.GgeTreeView1.TabIndex = 0
        Me.GgeTreeView1.WidgetClass = Nothing
        '
        'CodeTree1
        '
        Me.CodeTree1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CodeTree1.ImageKey = "OPEN"
        Me.CodeTree1.Location = New System.Drawing.Point(3, 3)
        Me.CodeTree1.Name = "CodeTree1"
        Me.CodeTree1.SelectedImageKey = "Sharing Overlay_ico_4.ico"
        Me.CodeTree1.ShowLines = False
        Me.CodeTree1.Size = New System.Drawing.Size(226, 123)
        Me.CodeTree1.TabIndex = 0
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(875, 472)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.SplitContainer2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.Text = "Google Widget Editor"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TableInput.ResumeLayout(False)
        Me.cmEditor.ResumeLayout(False)
        Me.ContextItemAdd.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
