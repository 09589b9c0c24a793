''' <summary>
''' Shows a Widget as a project tree. PopulateTree clears the nodes and rebuilds a fixed layout: a
''' project root holding ModulePrefs (with UserPrefs and oAuth inside it), RequireLibs, CodeSnippets
''' and Content folders. Every node's Tag holds a ClassContainer wrapping its item. AddNodeItem
''' looks up the folder keys that PopulateTree assigns to place new items, so PopulateTree must run
''' first. RefreshNodes and RefreshNode only copy names back into node texts after edits and never
''' add or remove nodes. Clicks and double-clicks on ClassContainer-tagged nodes are re-raised as
''' NodeSelected and NodeDoubleClicked.
''' </summary>
Public Class GGETreeView
    Inherits TreeView

#Region "Properties"
    Public Event NodeSelected(ByRef Node As ClassContainer)
    Public Event NodeDoubleClicked(ByRef Node As ClassContainer)
    ''' <summary>
    ''' Only PopulateTree reads this; the tree stays empty while it is Nothing.
    ''' </summary>
    Private _widgetClass As Widget
#End Region

#Region "Constructor"
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.ImageList = ImageList1
    End Sub

#End Region

#Region "Properties"
    ''' <summary>
    ''' Setting this does not rebuild the tree. Call PopulateTree afterwards. The widget gets the
    ''' tree as its parent, so its edits mark it dirty from then on.
    ''' </summary>
    Public Property WidgetClass() As Widget
        Get
            Return _widgetClass
        End Get
        Set(ByVal value As Widget)
            _widgetClass = value
            If value IsNot Nothing Then value.SetParent(Me)
        End Set
    End Property
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Works from SelectedNode, so it reports whichever node the preceding click selected. Folder
    ''' and root nodes also carry ClassContainer tags and are reported too.
    ''' </summary>
    Private Sub GGETreeView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        Dim TNode As TreeNode = Me.SelectedNode
        If Not TNode Is Nothing Then
            If Not TNode.Tag Is Nothing Then
                If TypeOf TNode.Tag Is ClassContainer Then
                    OnNodeDoubleClicked(TNode.Tag)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fires for any mouse button.
    ''' </summary>
    Private Sub GGETreeView_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles Me.NodeMouseClick
        If Not e.Node.Tag Is Nothing Then
            If TypeOf e.Node.Tag Is ClassContainer Then
                OnNodeSelected(e.Node.Tag)
            End If
        End If
    End Sub
#End Region

#Region "Widget Class Category Functions"
    Private Sub OnNodeDoubleClicked(ByRef Node As ClassContainer)
        RaiseEvent NodeDoubleClicked(Node)
    End Sub
    Private Sub OnNodeSelected(ByRef Node As ClassContainer)
        RaiseEvent NodeSelected(Node)
    End Sub
    ''' <summary>
    ''' Places the item under the folder chosen by its ClassType; an Enum goes under the
    ''' caller-supplied EnumParent. A type with no case here, a missing folder key or a Nothing
    ''' EnumParent leaves ParentNode as Nothing. The Add then fails inside the Try and the function
    ''' returns Nothing.
    ''' </summary>
    Public Function AddNodeItem(ByVal oContainer As ClassContainer, Optional ByVal EnumParent As TreeNode = Nothing) As TreeNode
        ' Assumes PopulateTree has already built the root; on an empty tree this index throws
        ' outside the Try.
        Dim Project As TreeNode = Me.Nodes(0)
        Dim ParentNode As TreeNode = Nothing


        Select Case oContainer.ClassType
            Case ClassContainer.enumClassType.ModulePrefs
                ParentNode = Project.Nodes("ModulePrefs")
            Case ClassContainer.enumClassType.Content
                ParentNode = Project.Nodes("Content")
            Case ClassContainer.enumClassType.Enum
                ParentNode = EnumParent
            Case ClassContainer.enumClassType.Require
                ParentNode = Project.Nodes("RequireLibs")
            Case ClassContainer.enumClassType.UserPref
                ParentNode = Project.Nodes("ModulePrefs")
                ' UserPrefs is nested one level down, under the ModulePrefs folder.
                ParentNode = ParentNode.Nodes("UserPrefs")
            Case ClassContainer.enumClassType.CodeSnippet
                ParentNode = Project.Nodes("CodeSnippets")
        End Select
        Try

            ' The node is keyed and labelled by the item's name at the moment it is added; later
            ' refreshes change only the text.
            Dim Node As TreeNode = ParentNode.Nodes.Add(oContainer.Name, oContainer.Name)
            Node.Tag = oContainer
            ' User prefs get the USER image; every other type added here shows MODULE.
            If oContainer.ClassType = ClassContainer.enumClassType.UserPref Then
                Node.ImageKey = "USER"
                Node.SelectedImageKey = "USER"
            Else
                Node.ImageKey = "MODULE"
                Node.SelectedImageKey = "MODULE"
            End If
            Return Node
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' LockWindowUpdate suppresses drawing while texts change, and the saved selection is put back
    ''' afterwards. The root text comes from its tag's Name, read late-bound.
    ''' </summary>
    Public Sub RefreshNodes()
        LockWindowUpdate(Me.Handle)
        Dim NodeSelected As TreeNode = Me.SelectedNode
        If Me.Nodes.Count > 0 Then
            Me.Nodes(0).Text = Me.Nodes(0).Tag.Name
            ' Every node PopulateTree builds is tagged with a ClassContainer, so the recursion
            ' reaches the whole tree.
            RefreshNodes(Me.Nodes(0))
        End If
        Me.SelectedNode = NodeSelected
        LockWindowUpdate(0)
    End Sub

    ''' <summary>
    ''' Cheaper than RefreshNodes when only the selected item was edited; without a selection
    ''' nothing changes.
    ''' </summary>
    Public Sub RefreshNode()
        LockWindowUpdate(Me.Handle)
        Dim NodeSelected As TreeNode = Me.SelectedNode
        If Not NodeSelected Is Nothing Then
            If Me.Nodes.Count > 0 Then
                If Not NodeSelected.Tag Is Nothing AndAlso TypeOf NodeSelected.Tag Is ClassContainer Then
                    ' NodeSelected here is the local copy of the selection, not the event of the
                    ' same name.
                    NodeSelected.Text = NodeSelected.Tag.Name

                End If
            End If
        End If
        LockWindowUpdate(0)
    End Sub
    Private Sub RefreshNodes(ByVal TNode As TreeNode)
        Dim ChildNode As TreeNode
        For Each ChildNode In TNode.Nodes
            If Not ChildNode.Tag Is Nothing Then
                If TypeOf ChildNode.Tag Is ClassContainer Then
                    ChildNode.Text = ChildNode.Tag.Name
                    RefreshNodes(ChildNode)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Every call clears the tree and rebuilds it from WidgetClass, so expansion state and
    ''' selection are lost.
    ''' </summary>
    Public Sub PopulateTree()
        Dim ParentNode As TreeNode
        Dim ModPrefNode As TreeNode
        Me.Nodes.Clear()
        If Not Me.WidgetClass Is Nothing Then
            Dim WidgetProject As TreeNode = Me.Nodes.Add("PROJECT", Me.WidgetClass.ProjectName)
            WidgetProject.Tag = New ClassContainer(Me.WidgetClass, ClassContainer.enumClassType.Application, False)
            WidgetProject.ImageKey = "APP"
            WidgetProject.SelectedImageKey = "APP"

            'Adds the ModulePrefs
            ModPrefNode = WidgetProject.Nodes.Add("ModulePrefs", "ModulePrefs")
            ' Folder containers are built with a display name and False, while item containers get
            ' no name and True.
            ModPrefNode.Tag = New ClassContainer(Me.WidgetClass.ModulePrefs, ClassContainer.enumClassType.ModulePrefs, "ModulePrefs", False)
            ModPrefNode.ImageKey = "OPEN_FOLDER"
            ModPrefNode.SelectedImageKey = "OPEN_FOLDER"


            Dim UserPrefsNode As TreeNode = ModPrefNode.Nodes.Add("UserPrefs", "UserPrefs")
            UserPrefsNode.Tag = New ClassContainer(Me.WidgetClass.ModulePrefs.UserPrefs, ClassContainer.enumClassType.UserPrefs, "UserPrefs", False)
            UserPrefsNode.ImageKey = "OPEN_FOLDER"
            UserPrefsNode.SelectedImageKey = "OPEN_FOLDER"

            'oAuth should be added to this type
            Dim oAuthNode As TreeNode = ModPrefNode.Nodes.Add("oAuth", "oAuth")
            oAuthNode.Tag = New ClassContainer(Me.WidgetClass.ModulePrefs.oAuth, ClassContainer.enumClassType.oAuth, "oAuth", False)
            oAuthNode.ImageKey = "OPEN_FOLDER"
            oAuthNode.SelectedImageKey = "OPEN_FOLDER"

            'Add User Preferences
            Dim oTNode As TreeNode
            For Each oUserPref As UserPref In Me.WidgetClass.ModulePrefs.UserPrefs
                oTNode = UserPrefsNode.Nodes.Add(oUserPref.Name, oUserPref.Name)
                oTNode.Tag = New ClassContainer(oUserPref, ClassContainer.enumClassType.UserPref, True) 'Keeps track of if we made this node
                For Each oEnum As EnumValue In oUserPref.Enums
                    ' Enum keys join the pref name and the enum value, so pref "size" with value
                    ' "2" gets key "size2", while the node text shows the display value.
                    Dim EnumNode As TreeNode = oTNode.Nodes.Add(oUserPref.Name & oEnum.Value, oEnum.Display_value)
                    EnumNode.Tag = New ClassContainer(oEnum, ClassContainer.enumClassType.Enum, True)
                    EnumNode.ImageKey = "MODULE"
                    EnumNode.SelectedImageKey = "MODULE"
                Next
            Next

            '<Require
            ParentNode = WidgetProject.Nodes.Add("RequireLibs", "RequireLibs")
            ParentNode.ImageKey = "OPEN_FOLDER"
            ParentNode.SelectedImageKey = "OPEN_FOLDER"
            ParentNode.Tag = New ClassContainer(Me.WidgetClass.RequireLibs, ClassContainer.enumClassType.RequireLibs, "Require", False)
            For Each oRequire As Require In Me.WidgetClass.RequireLibs
                With oRequire
                    ' Requires, snippets and contents are added with text only and no key, so they
                    ' cannot be found by key afterwards.
                    Dim RequireNode As TreeNode = ParentNode.Nodes.Add(oRequire.Feature)

                    RequireNode.Tag = New ClassContainer(oRequire, ClassContainer.enumClassType.Require, True)
                    RequireNode.ImageKey = "MODULE"
                    RequireNode.SelectedImageKey = "MODULE"
                End With
            Next
            '</Require>
            '<CodeSnippet
            Dim CodeSnippetNode As TreeNode = WidgetProject.Nodes.Add("CodeSnippets", "CodeSnippets", "CodeSnippet")
            CodeSnippetNode.ImageKey = "OPEN_FOLDER"
            CodeSnippetNode.SelectedImageKey = "OPEN_FOLDER"


            Dim snippetNode As TreeNode

            CodeSnippetNode.Tag = New ClassContainer(Me.WidgetClass.Code_Snippets, ClassContainer.enumClassType.CodeSnippets, "CodeSnippet", False)
            For Each oSnippet As CodeSnippet In Me.WidgetClass.Code_Snippets
                With oSnippet
                    snippetNode = CodeSnippetNode.Nodes.Add(oSnippet.Name)
                    snippetNode.Tag = New ClassContainer(oSnippet, ClassContainer.enumClassType.CodeSnippet, True)
                    snippetNode.ImageKey = "MODULE"
                    snippetNode.SelectedImageKey = "MODULE"
                End With
            Next
            '</CodeSnippet>



            '<Content
            ParentNode = WidgetProject.Nodes.Add("Content", "Content", "Content")
            ParentNode.ImageKey = "OPEN_FOLDER"
            ParentNode.SelectedImageKey = "OPEN_FOLDER"
            ParentNode.Tag = New ClassContainer(Me.WidgetClass.Content, ClassContainer.enumClassType.Contents, "Content", False)
            Dim oContentNode As TreeNode
            For Each oContent As Content In Me.WidgetClass.Content
                oContentNode = ParentNode.Nodes.Add(oContent.Name)
                oContentNode.Tag = New ClassContainer(oContent, ClassContainer.enumClassType.Content, True)
                oContentNode.ImageKey = "MODULE"
                oContentNode.SelectedImageKey = "MODULE"
            Next
            '</Content>
            Me.Nodes(0).Expand()
        End If
    End Sub
#End Region


End Class
