' Handles the project tree, switches the editing area between a code editor, a property grid and a
' browser page, and adds, deletes, opens and imports project items. Each tree node's Tag holds a
' ClassContainer that wraps a model object and its ClassType. A node click uses that type to
' choose the view, to bind the editor to the object and to set which add commands are enabled. The
' add and delete methods keep the shared o_Widget collections and the tree in step. Open and
' import methods replace o_Widget and then rebuild the tree from it.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The help list is loaded first because ShowInfoScreen("Home") looks its page up in
    ''' o_ClassGlobal.Help. With no list, Contains fails and nothing is shown. ShowPreviewScreen
    ''' then sends the same InfoBox to the welcome page.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        o_ClassGlobal.Help.LoadList("")

        ' The five flags are code snippet, content, enum, requirement and user pref. Nothing is
        ' selected yet, so every add command starts disabled.
        ShowHideMenu(False, False, False, False, False)
        ShowInfoScreen("Home")
        GgeTreeView1.PopulateTree()
        CodeTree1.LoadData(My.Application.Info.DirectoryPath & "\Data\Java\Java.xml")
        o_ClassGlobal.loadFTPSettings(My.Application.Info.DirectoryPath & "\Data\Settings\FTP.xml")
        ShowPreviewScreen(Application.StartupPath & "\Data\Help\Welcome.htm")
        LoadCodeStoreItems(My.Application.Info.DirectoryPath & "\Data\Java\Java.xml")
        SetupCodeMenuItem()
        ' Node clicks later call o_CodeHilight.ColorCode after rebinding the editor, so the
        ' highlighter is given CodeTextBox1 here.
        o_CodeHilight.CodeEdit = CodeTextBox1
    End Sub

    ''' <summary>
    ''' The Delete toolbar button and menu item follow the selected node's CanDelete flag.
    ''' DeleteItem checks the same flag again before removing anything.
    ''' </summary>
    Private Sub GgeTreeView1_NodeSelected(ByRef Node As ClassContainer) Handles GgeTreeView1.NodeSelected
        TSBDelete.Enabled = Node.CanDelete
        DeleteToolStripMenuItem.Enabled = Node.CanDelete
    End Sub

    ''' <summary>
    ''' Double-clicking a code store entry puts its code on the clipboard. Clear runs first, so a
    ''' snippet without code leaves the clipboard empty rather than holding older text.
    ''' </summary>
    Private Sub CodeTree1_NodeDoubleClicked(ByRef Node As CodeStore) Handles CodeTree1.NodeDoubleClicked
        ' Clipboard.SetText throws on null or empty text, so a snippet with no code copies nothing.
        Clipboard.Clear()
        If Not String.IsNullOrEmpty(Node.Code) Then Clipboard.SetText(Node.Code)
    End Sub

    Private Sub CodeTree1_NodeSelected(ByRef Node As CodeStore) Handles CodeTree1.NodeSelected
        lblDescription.Text = Node.Description
    End Sub

    Private Sub GgeTreeView1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GgeTreeView1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right-click does not itself change the TreeView selection, so the node under the
            ' mouse is selected here and the menu is built for it.
            Dim o_Node As TreeNode = GgeTreeView1.GetNodeAt(e.Location)
            If o_Node IsNot Nothing Then GgeTreeView1.SelectedNode = o_Node
            If GgeTreeView1.SelectedNode IsNot Nothing Then
                ' The context menu's visible items depend only on the node's ClassType; see
                ' ShowHideContextMenu.
                ShowHideContextMenu(CType(GgeTreeView1.SelectedNode.Tag, ClassContainer).ClassType)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks the view from the clicked node's type. Content and CodeSnippet nodes get the grid
    ''' above an editor bound to the object. ModulePrefs and oAuth get the grid alone with Edit
    ''' enabled. Collection nodes get their help page. Any other type gets the grid with Edit
    ''' disabled. The add commands are enabled for every type except enum, which only a UserPref
    ''' node enables.
    ''' </summary>
    Private Sub GgeTreeView1_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles GgeTreeView1.NodeMouseClick
        ' A node with no Tag is ignored, so the current view and menus stay as they were.
        If e.Node.Tag IsNot Nothing Then

            Dim Container As ClassContainer = CType(e.Node.Tag, ClassContainer)

            If Container.ClassType = ClassContainer.enumClassType.Content Then
                Dim oCont As Content = CType(Container.ClassObject, Content)

                ' A control cannot hold two bindings for the same property, so the previous node's
                ' "Text" binding must go before the new one is added. Mono keeps a cleared binding
                ' writing to its old object, so it is told to write no more first.
                For Each OldBinding As Binding In CodeTextBox1.DataBindings : OldBinding.DataSourceUpdateMode = DataSourceUpdateMode.Never : Next
                CodeTextBox1.DataBindings.Clear()
                ' With OnPropertyChanged, typed code reaches the model on each keystroke, so a menu
                ' command right after typing sees it.
                CodeTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", oCont, "Content", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))

                ' ColorCode runs after the rebinding, so it works on the newly bound text.
                o_CodeHilight.ColorCode()
                ShowCodePropertyGrid(Container.ClassObject)
                EditToolStripMenuItem1.Enabled = True
                ' Enum stays disabled here because enums are only added under a selected UserPref
                ' node.
                ShowHideMenu(True, True, False, True, True)
            ElseIf Container.ClassType = ClassContainer.enumClassType.CodeSnippet Then
                ' Same steps as the Content branch, but the editor is bound to the snippet's Code
                ' property.
                Dim oCont As CodeSnippet = CType(Container.ClassObject, CodeSnippet)

                For Each OldBinding As Binding In CodeTextBox1.DataBindings : OldBinding.DataSourceUpdateMode = DataSourceUpdateMode.Never : Next
                CodeTextBox1.DataBindings.Clear()
                CodeTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", oCont, "Code", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))

                o_CodeHilight.ColorCode()
                ShowCodePropertyGrid(Container.ClassObject)
                EditToolStripMenuItem1.Enabled = True
                ShowHideMenu(True, True, False, True, True)
            ElseIf Container.ClassType = ClassContainer.enumClassType.ModulePrefs Or Container.ClassType = ClassContainer.enumClassType.oAuth Then
                ' These types have no code, so the property grid fills both rows of TableInput.
                ShowPropertyGrid(Container.ClassObject)
                EditToolStripMenuItem1.Enabled = True
                ShowHideMenu(True, True, False, True, True)
            ElseIf Container.ClassType = ClassContainer.enumClassType.UserPrefs Or Container.ClassType = ClassContainer.enumClassType.RequireLibs Or _
            Container.ClassType = ClassContainer.enumClassType.Contents Or Container.ClassType = ClassContainer.enumClassType.CodeSnippets Then
                ' Collection nodes show the page named by their HelpPage through the help list
                ' lookup in ShowInfoScreen.
                ShowInfoScreen(Container.HelpPage)
                EditToolStripMenuItem1.Enabled = False
                ShowHideMenu(True, True, False, True, True)
            Else
                ShowPropertyGrid(Container.ClassObject)
                EditToolStripMenuItem1.Enabled = False
                ' Only here is the enum command enabled, because AddEnum casts the selected node's
                ' object to UserPref and adds the new enum to it.
                If Container.ClassType = ClassContainer.enumClassType.UserPref Then
                    ShowHideMenu(True, True, True, True, True)
                Else
                    ShowHideMenu(True, True, False, True, True)
                End If
            End If
        End If
    End Sub

    Private Sub TreeView1_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs)
        Dim Container As Object = e.Node.Tag
    End Sub

    ''' <summary>
    ''' Cut, copy, paste and select all are switched together. The views that show the code editor
    ''' pass True, and the grid-only and browser views pass False.
    ''' </summary>
    Private Sub ShowHideCutCopyPaste(ByVal Enable As Boolean)
        CutToolStripMenuItem1.Enabled = Enable
        CopyToolStripMenuItem1.Enabled = Enable
        PasteToolStripMenuItem1.Enabled = Enable
        SelectAllToolStripMenuItem1.Enabled = Enable

    End Sub

    ''' <summary>
    ''' TableInput has two rows, and here the editor spans both. The grid is hidden but is still
    ''' given the object, so it is ready if a later view shows it.
    ''' </summary>
    Private Sub ShowCodeOnly(Optional ByVal oProperty As Object = Nothing)

        PropertyGrid1.Visible = False
        CodeTextBox1.Visible = True
        InfoBox.Visible = False
        TableInput.Visible = True
        PropertyGrid1.SelectedObject = oProperty
        TableInput.SetRow(CodeTextBox1, 0)
        TableInput.SetRowSpan(CodeTextBox1, 2)
        ShowHideCutCopyPaste(True)
    End Sub

    ''' <summary>
    ''' The grid takes row 0 and the editor row 1, one row each. A later call to ShowCodeOnly or
    ''' ShowPropertyGrid changes the spans again.
    ''' </summary>
    Private Sub ShowCodePropertyGrid(Optional ByVal oProperty As Object = Nothing)

        PropertyGrid1.Visible = True
        CodeTextBox1.Visible = True
        TableInput.Visible = True
        InfoBox.Visible = False
        PropertyGrid1.SelectedObject = oProperty
        TableInput.SetRow(PropertyGrid1, 0)
        TableInput.SetRowSpan(PropertyGrid1, 1)
        TableInput.SetRow(CodeTextBox1, 1)
        TableInput.SetRowSpan(CodeTextBox1, 1)
        ShowHideCutCopyPaste(True)
    End Sub

    ''' <summary>
    ''' The editor is hidden and the grid spans both rows. Editing commands are off because there is
    ''' no text to act on.
    ''' </summary>
    Private Sub ShowPropertyGrid(Optional ByVal oProperty As Object = Nothing)
        PropertyGrid1.Visible = True
        CodeTextBox1.Visible = False
        InfoBox.Visible = False
        TableInput.Visible = True
        PropertyGrid1.SelectedObject = oProperty
        TableInput.SetRow(PropertyGrid1, 0)
        TableInput.SetRowSpan(PropertyGrid1, 2)
        ShowHideCutCopyPaste(False)
    End Sub

    ''' <summary>
    ''' The page name is upper-cased before the lookup, so "Home" is looked up as "HOME". A page not
    ''' in the list navigates nothing, and the browser keeps whatever it last showed. TableInput is
    ''' hidden so the browser has the area.
    ''' </summary>
    Private Sub ShowInfoScreen(ByVal Page As String)
        Dim oHelp As HelpList

        PropertyGrid1.Visible = True
        CodeTextBox1.Visible = True
        InfoBox.Visible = True
        TableInput.Visible = False

        If o_ClassGlobal.Help.Contains(Page.ToUpper) = True Then
            oHelp = o_ClassGlobal.Help.Item(Page.ToUpper)
            If oHelp IsNot Nothing Then
                ' Local help URLs are relative to the application's Data folder. Remote ones are
                ' navigated as given.
                If oHelp.IsLocal = True Then
                    'load in a file
                    InfoBox.Navigate(My.Application.Info.DirectoryPath & "\Data\" & oHelp.Url)
                Else
                    InfoBox.Navigate(oHelp.Url)
                End If
            End If
        End If
        ShowHideCutCopyPaste(False)
    End Sub

    ''' <summary>
    ''' Unlike ShowInfoScreen, Page is a full path or URL and is not looked up. With AutoRefresh the
    ''' browser is also refreshed after the navigation is issued.
    ''' </summary>
    Private Sub ShowPreviewScreen(ByVal Page As String, Optional ByVal AutoRefresh As Boolean = False)

        PropertyGrid1.Visible = True
        CodeTextBox1.Visible = True
        InfoBox.Visible = True
        TableInput.Visible = False
        ShowHideCutCopyPaste(False)
        InfoBox.Navigate(Page)
        If AutoRefresh = True Then
            InfoBox.Refresh()
        End If

    End Sub

    Private Sub tsRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsRename.Click
        ' Only Application nodes can be renamed. InputBox returns an empty string on Cancel, so
        ' Cancel or a blank name leaves the name unchanged. Otherwise both the model and the
        ' node's text are updated.
        If GgeTreeView1.SelectedNode IsNot Nothing Then
            Dim Project As ClassContainer = CType(GgeTreeView1.SelectedNode.Tag, ClassContainer)
            If Project.ClassType = ClassContainer.enumClassType.Application Then
                Dim OProject As Widget = CType(Project.ClassObject, Widget)
                Dim NewName As String = InputBox("Rename", "Rename", OProject.ProjectName)
                If NewName <> "" Then
                    OProject.ProjectName = NewName
                    GgeTreeView1.SelectedNode.Text = NewName
                End If
            End If
        End If
    End Sub


    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As System.Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged

        ' After a grid edit, the selected tree node is refreshed so the tree can reflect the
        ' changed values.
        GgeTreeView1.RefreshNode()


    End Sub

    Private Sub tsAddCodeSnippet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsAddCodeSnippet.Click
        AddCodeSnippet()
    End Sub

    Private Sub tsAddContent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsAddContent.Click
        AddContent()
    End Sub

    Private Sub tsAddUserPref_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsAddUserPref.Click
        AddUserPref()
    End Sub

    Private Sub tsAddRequirements_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsAddRequirements.Click
        AddRequirements()
    End Sub

    Private Sub tsAddEnum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsAddEnum.Click
        AddEnum()
    End Sub

    ''' <summary>
    ''' Collects the names that follow the word "function" in script text. The text is split on
    ''' whitespace, braces, brackets, quotes and punctuation, with empty pieces dropped. A token
    ''' containing "function" arms the flag, and the next non-empty token is taken as a name. For
    ''' "function init(a, b) {" the tokens are function, init, a and b, and the result is {"init"}.
    ''' </summary>
    Private Function BuildFunctionList(ByVal Text As String) As String()

        Dim sName As String

        Dim Separators() As Char = {vbCr, vbLf, _
                                vbTab, _
                                "{", "}", _
                                ",", """", _
                                ";", ":", _
                                "(", ")", _
                                "/", "\", _
                                "<", ">", _
                                "=", " "}

        Dim SplitText() As String

        SplitText = Text.Split(Separators, StringSplitOptions.RemoveEmptyEntries)

        Dim TakeValue As Boolean = False
        sName = ""
        Dim i As Integer
        For i = 0 To SplitText.Length - 1
            SplitText(i) = SplitText(i).Trim
        Next
        For Each a As String In SplitText
            Dim nName() As String
            a = a.Trim
            If a.Contains("function") Then
                TakeValue = True
            ElseIf Not String.IsNullOrEmpty(a) Then
                If TakeValue Then
                    nName = a.Split("("c)
                    If String.IsNullOrEmpty(sName) Then
                        sName = nName(0)
                    Else
                        sName = sName & "," & nName(0)
                    End If
                    TakeValue = False
                End If
            End If
        Next
        ' The names are joined with commas and then split, so text with no function yields a
        ' one-element array holding an empty string.
        Return sName.Split(","c)
    End Function

    ''' <summary>
    ''' Removes the selected item's model object from the collection that owns it, chosen by
    ''' ClassType, and then removes its node. Nodes with CanDelete False are left alone. The Tag is
    ''' cleared before the node is removed, so the detached node no longer refers to the model
    ''' object.
    ''' </summary>
    Public Sub DeleteItem()
        Dim Container As ClassContainer

        If GgeTreeView1.SelectedNode IsNot Nothing Then
            If GgeTreeView1.SelectedNode.Tag IsNot Nothing Then
                Container = CType(GgeTreeView1.SelectedNode.Tag, ClassContainer)
                If Container.CanDelete = True Then
                    Select Case Container.ClassType
                        Case ClassContainer.enumClassType.CodeSnippet
                            o_Widget.Code_Snippets.Remove(Container.ClassObject)
                        Case ClassContainer.enumClassType.Content
                            o_Widget.Content.Remove(CType(Container.ClassObject, Content))

                        Case ClassContainer.enumClassType.Enum
                            Dim NodeParentContainer As ClassContainer

                            ' Enum nodes are added as children of their UserPref node in AddEnum,
                            ' so the parent's Tag holds the UserPref that owns the enum.
                            NodeParentContainer = CType(GgeTreeView1.SelectedNode.Parent.Tag, ClassContainer)
                            Dim oUserPref As UserPref = CType(NodeParentContainer.ClassObject, UserPref)
                            oUserPref.Enums.Remove(Container.ClassObject)
                            oUserPref = Nothing
                            NodeParentContainer = Nothing
                        Case ClassContainer.enumClassType.Require
                            o_Widget.RequireLibs.Remove(CType(Container.ClassObject, Require))
                        Case ClassContainer.enumClassType.UserPref
                            o_Widget.ModulePrefs.UserPrefs.Remove(CType(Container.ClassObject, UserPref))
                    End Select
                    ' Clearing the Tag and removing the node happen for every deletable type once
                    ' the Select has run.
                    GgeTreeView1.SelectedNode.Tag = Nothing
                    GgeTreeView1.SelectedNode.Remove()
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Every add follows this pattern. A new object is edited in the AddItem dialog's property grid
    ''' and only joins o_Widget and the tree on OK. On Cancel the object is dropped, and the new
    ''' node is marked deletable.
    ''' </summary>
    Public Sub AddRequirements()

        Dim oRequire As New Require
        ' Each add gets a fresh dialog: under Mono a reused one's drop-down lists stay disabled.
        Dim AddItem As New AddItem
        AddItem.AddPropertyGrid.SelectedObject = oRequire

        If AddItem.ShowDialog() = Windows.Forms.DialogResult.OK Then
            o_Widget.RequireLibs.Add(oRequire)

            GgeTreeView1.AddNodeItem(New ClassContainer(oRequire, ClassContainer.enumClassType.Require, True), Nothing)
        Else
            oRequire = Nothing
        End If
    End Sub

    ''' <summary>
    ''' User prefs go into ModulePrefs.UserPrefs. DeleteItem removes them from that same collection.
    ''' </summary>
    Public Sub AddUserPref()
        Dim nUSerPref As New UserPref
        Dim AddItem As New AddItem
        AddItem.AddPropertyGrid.SelectedObject = nUSerPref

        If AddItem.ShowDialog() = Windows.Forms.DialogResult.OK Then
            o_Widget.ModulePrefs.UserPrefs.Add(nUSerPref)
            GgeTreeView1.AddNodeItem(New ClassContainer(nUSerPref, ClassContainer.enumClassType.UserPref, True), Nothing)
        Else
            nUSerPref = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The selected node is assumed to be a UserPref, since node clicks and the context menu only
    ''' enable adding enums for that type. The new enum node is added under the selected node, which
    ''' DeleteItem relies on to find the owner.
    ''' </summary>
    Private Sub AddEnum()
        Dim Container As ClassContainer
        If GgeTreeView1.SelectedNode IsNot Nothing Then
            Container = CType(GgeTreeView1.SelectedNode.Tag, ClassContainer)

            Dim oUserPref As UserPref = CType(Container.ClassObject, UserPref)
            Dim nEnum As New EnumValue
            Dim AddItem As New AddItem
            AddItem.AddPropertyGrid.SelectedObject = nEnum
            If AddItem.ShowDialog() = Windows.Forms.DialogResult.OK Then
                oUserPref.Enums.Add(nEnum)
                GgeTreeView1.AddNodeItem(New ClassContainer(nEnum, ClassContainer.enumClassType.Enum, True), GgeTreeView1.SelectedNode)
            End If
            nEnum = Nothing
            oUserPref = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Content items are added to o_Widget.Content, the list DeleteItem removes them from.
    ''' </summary>
    Private Sub AddContent()
        Dim nContent As New Content
        Dim AddItem As New AddItem
        AddItem.AddPropertyGrid.SelectedObject = nContent
        If AddItem.ShowDialog() = Windows.Forms.DialogResult.OK Then
            o_Widget.Content.Add(nContent)
            GgeTreeView1.AddNodeItem(New ClassContainer(nContent, ClassContainer.enumClassType.Content, True), Nothing)
        Else
            nContent = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Snippets are added to o_Widget.Code_Snippets, the list DeleteItem removes them from.
    ''' </summary>
    Private Sub AddCodeSnippet()
        Dim nCodeSnippet As New CodeSnippet
        Dim AddItem As New AddItem
        AddItem.AddPropertyGrid.SelectedObject = nCodeSnippet
        If AddItem.ShowDialog() = Windows.Forms.DialogResult.OK Then
            o_Widget.Code_Snippets.Add(nCodeSnippet)
            GgeTreeView1.AddNodeItem(New ClassContainer(nCodeSnippet, ClassContainer.enumClassType.CodeSnippet, True), Nothing)
        Else
            nCodeSnippet = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Every optional item is hidden first and then shown for the clicked type only. Application
    ''' gets rename, Content gets edit, and UserPref gets add enum, which also enables the toolbar
    ''' button. The other listed types show none of these.
    ''' </summary>
    Private Sub ShowHideContextMenu(ByVal ItemType As ClassContainer.enumClassType)

        tsRename.Visible = False
        tsRemove.Visible = False
        tsAddEnum.Visible = False
        tsEdit.Visible = False
        TSBAddEnum.Enabled = False
        Select Case ItemType
            Case ClassContainer.enumClassType.Application
                tsRename.Visible = True
            Case ClassContainer.enumClassType.CodeSnippet
            Case ClassContainer.enumClassType.Content
                tsEdit.Visible = True
            Case ClassContainer.enumClassType.Enum
            Case ClassContainer.enumClassType.Module
            Case ClassContainer.enumClassType.ModulePrefs
            Case ClassContainer.enumClassType.None
            Case ClassContainer.enumClassType.Require
            Case ClassContainer.enumClassType.RequireLibs
            Case ClassContainer.enumClassType.UserPref
                tsAddEnum.Visible = True
                TSBAddEnum.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' Opens a saved project file into o_Widget. o_Widget is created first because CheckISDirty
    ''' reads its IsDirty flag. Choosing Cancel in the save prompt stops the open. The dialog starts
    ''' in the last folder used, or in the bundled examples folder the first time.
    ''' </summary>
    Public Sub OpenProject()
        Dim oOpenFile As OpenFileDialog

        If o_Widget Is Nothing Then
            o_Widget = New Widget
        End If

        If CheckISDirty() = True Then
            oOpenFile = New OpenFileDialog()
            If String.IsNullOrEmpty(My.Settings.LAST_OPEN_PATH) Then
                oOpenFile.InitialDirectory = My.Application.Info.DirectoryPath & "\Data\Examples"
            Else
                oOpenFile.InitialDirectory = My.Settings.LAST_OPEN_PATH
            End If

            oOpenFile.Filter = "Widget Project  (*.WXml)|*.WXml"
            oOpenFile.FilterIndex = 1
            oOpenFile.RestoreDirectory = True
            If oOpenFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Try
                    LoadItems(oOpenFile.FileName, o_Widget)
                    ' Taken only once the file has loaded, so a failed open keeps the project's file.
                    FileName = oOpenFile.FileName
                    ' The full path is resolved before taking its folder, so the next open dialog
                    ' starts where this file was found.
                    My.Settings.LAST_OPEN_PATH = System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(FileName))
                    ' All add commands are disabled again because no node is selected in the
                    ' rebuilt tree.
                    ShowHideMenu(False, False, False, False, False)
                    GgeTreeView1.WidgetClass = o_Widget
                    GgeTreeView1.PopulateTree()
                    ' The project was just loaded, so it is marked clean and the next open or
                    ' import does not prompt to save it.
                    o_Widget.UnDirty()
                    ShowPreviewScreen(Application.StartupPath & "\Data\Help\Welcome.htm")
                Catch ex As Exception
                    MessageBox.Show("Cannot read file from disk. Original error: " & ex.Message)
                Finally
                End Try
            End If
            oOpenFile = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Each flag drives both the menu item and the matching toolbar button, so the two always
    ''' agree.
    ''' </summary>
    Public Sub ShowHideMenu(ByVal CodeSnip As Boolean, ByVal Content As Boolean, ByVal [Enum] As Boolean, ByVal Req As Boolean, ByVal UserP As Boolean)

        tsAddCodeSnippet.Enabled = CodeSnip
        TSBAddCodeSnippet.Enabled = CodeSnip
        tsAddContent.Enabled = Content
        TSBAddContent.Enabled = Content
        tsAddEnum.Enabled = [Enum]
        TSBAddEnum.Enabled = [Enum]
        tsAddRequirements.Enabled = Req
        TSBAddRequire.Enabled = Req
        tsAddUserPref.Enabled = UserP
        TSBUserPref.Enabled = UserP

    End Sub

    Public ReadOnly Property Widget() As Widget
        Get
            Return o_Widget
        End Get
    End Property

    ''' <summary>
    ''' Returns True when the caller may replace the project. Yes saves and then proceeds, No
    ''' discards the changes and proceeds, and Cancel returns False. A project with no changes
    ''' proceeds without asking.
    ''' </summary>
    Private Function CheckISDirty() As Boolean
        Dim Result As DialogResult
        If o_Widget.IsDirty Then
            'you wish to save changes
            Result = MsgBox("Save Changes", MsgBoxStyle.YesNoCancel, "Save Changes")
            If Result = Windows.Forms.DialogResult.Yes Then
                SaveProject(False)
                Return True
            ElseIf Result = Windows.Forms.DialogResult.No Then
                Return True
            Else
                Return False
            End If

        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Downloads a gadget XML file to a fixed temp path and imports it as a new project. An empty
    ''' URL does nothing.
    ''' </summary>
    Private Sub ImportFromUrl(ByVal Url As String)
        Try

            Dim sPath As String = My.Application.Info.DirectoryPath & "\Data\Temp\Temp.xml"
            If String.IsNullOrEmpty(Url) = False Then
                If My.Computer.FileSystem.FileExists(sPath) Then
                    ' The old temp file is deleted first, so the FileExists check below can only
                    ' see this download.
                    My.Computer.FileSystem.DeleteFile(sPath)
                End If
                My.Computer.Network.DownloadFile(Url, sPath)
                If My.Computer.FileSystem.FileExists(sPath) Then
                    ' Imported into a widget of its own first, so a file that cannot be imported
                    ' leaves the current project, its file and its tree as they were.
                    Dim oImport As New Widget
                    oImport.ImportWidget(sPath)
                    o_Widget = oImport
                    ' FileName is cleared, so the imported project is no longer tied to the file
                    ' that was open before.
                    FileName = ""
                    GgeTreeView1.WidgetClass = o_Widget
                    GgeTreeView1.PopulateTree()
                End If
                ' The import is marked dirty, so CheckISDirty offers to save it before it is
                ' replaced.
                o_Widget.IsDirty = True
                ShowPreviewScreen(Application.StartupPath & "\Data\Help\Welcome.htm")
            End If
        Catch ex As Exception
            ' Download and import errors are reported, and the current project stays loaded.
            ErrorHandler.ShowError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Imports a gadget from the clipboard's text. The text is written to the same temp file used
    ''' by the URL import, using the system default encoding. An empty clipboard does nothing.
    ''' </summary>
    Private Sub ImportFromClipBoard()
        Dim sPath As String = My.Application.Info.DirectoryPath & "\Data\Temp\Temp.xml"
        Dim SourceText As String
        SourceText = Clipboard.GetText()

        Try
            If String.IsNullOrEmpty(SourceText) = False Then
                If My.Computer.FileSystem.FileExists(sPath) Then
                    My.Computer.FileSystem.DeleteFile(sPath)
                End If
                My.Computer.FileSystem.WriteAllText(sPath, SourceText, False, System.Text.Encoding.Default)

                If My.Computer.FileSystem.FileExists(sPath) Then
                    Dim oImport As New Widget
                    oImport.ImportWidget(sPath)
                    o_Widget = oImport
                    FileName = ""
                    GgeTreeView1.WidgetClass = o_Widget
                    GgeTreeView1.PopulateTree()
                End If
                o_Widget.IsDirty = True
            End If
        Catch ex As Exception
            ' Text that is not a gadget is reported, and the current project stays loaded.
            ErrorHandler.ShowError(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Imports a gadget XML file picked by the user, starting in My Documents. Choosing Cancel in
    ''' the save prompt stops the import. On success the new project replaces o_Widget, has no file
    ''' name and is marked dirty.
    ''' </summary>
    Private Sub ImportWidgetFromFile()
        Dim sFile As String
        Try
            If CheckISDirty() Then
                Dim oOpenFile As New OpenFileDialog
                oOpenFile.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                oOpenFile.Filter = "Xml File (*.xml)|*.xml"
                If oOpenFile.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    sFile = oOpenFile.FileName
                    Dim oImport As New Widget
                    oImport.ImportWidget(sFile)
                    o_Widget = oImport
                    FileName = ""
                    GgeTreeView1.WidgetClass = o_Widget
                    GgeTreeView1.PopulateTree()
                    o_Widget.IsDirty = True
                End If
            End If
        Catch ex As Exception
            ErrorHandler.ShowError(ex.Message)
        End Try
    End Sub
End Class
