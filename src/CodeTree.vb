''' <summary>
''' Deserializes a CodeStoreCollection from an XML file and shows it as a tree under a single "Code"
''' root. Each entry's dot-separated Name_Space becomes nested folder nodes, with the entry itself
''' as a leaf. LoadData drives the sequence: it attaches the images, loads the file through
''' LoadItems, then rebuilds the tree through RefreshData, which builds each path with AddNode.
''' Clicks on leaves tagged with a CodeStore are re-raised as NodeSelected and NodeDoubleClicked.
''' </summary>
Public Class CodeTree
    Inherits TreeView

#Region "Properties"
    Public Event NodeSelected(ByRef Node As CodeStore)
    Public Event NodeDoubleClicked(ByRef Node As CodeStore)
    'Collection of Code
    Private o_CodeStoreCollection As CodeStoreCollection
#End Region

#Region "Event Handlers"
    Private Sub OnNodeDoubleClicked(ByRef Node As CodeStore)
        RaiseEvent NodeDoubleClicked(Node)
    End Sub
    Private Sub OnNodeSelected(ByRef Node As CodeStore)
        RaiseEvent NodeSelected(Node)
    End Sub
#End Region

#Region "Functions"
    ''' <summary>
    ''' Replaces the held collection with the file's contents; read or parse errors propagate to the
    ''' caller of LoadData.
    ''' </summary>
    Private Sub LoadItems(ByVal filename As String)
        'Read the contents of the file
        Dim sContents As String
        sContents = My.Computer.FileSystem.ReadAllText(filename)
        Dim ser As New System.Xml.Serialization.XmlSerializer(GetType(CodeStoreCollection))
        Dim reader As New System.IO.StringReader(sContents)
        Dim settings As New System.Xml.XmlReaderSettings()
        ' DTDs are refused and no resolver is set, so the reader fetches no external entities.
        settings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
        settings.XmlResolver = Nothing
        o_CodeStoreCollection = DirectCast(ser.Deserialize(System.Xml.XmlReader.Create(reader, settings)), CodeStoreCollection)
    End Sub
    Public Sub LoadData(ByVal FileName As String)
        Me.ImageList = ImageList1
        LoadItems(FileName)
        RefreshData()
    End Sub
    ''' <summary>
    ''' Needs a loaded collection, otherwise the loop runs over Nothing and throws; each call
    ''' discards and rebuilds every node.
    ''' </summary>
    Public Sub RefreshData()
        Dim oParentNode As TreeNode = Nothing
        Me.Nodes.Clear()
        Me.Nodes.Add("Code", "Code")

        For Each objCode As CodeStore In o_CodeStoreCollection
            Dim sNames As String() = objCode.Name_Space.Split(CChar("."))
            Dim sName As String
            'Get to the parent node
            oParentNode = Me.Nodes("Code")

            'Add the Namespaces
            For Each sName In sNames
                ' Reuses existing nodes level by level, so namespaces "A.B" and "A.C" share one
                ' "A" folder.
                oParentNode = AddNode(oParentNode, sName)
                oParentNode.ImageKey = "OPEN"
            Next

            'Add the Node itself
            oParentNode = AddNode(oParentNode, objCode.Name)
            'Assign the object
            oParentNode.Tag = objCode
            oParentNode.ImageKey = "CODE"
        Next
    End Sub
    ''' <summary>
    ''' TreeNodeCollection key lookups ignore case, so the upper-cased key still matches Name on
    ''' later calls. Two entries with the same namespace and name therefore share one leaf, and its
    ''' Tag ends up holding the later entry.
    ''' </summary>
    Public Function AddNode(ByVal CurrentNode As TreeNode, ByVal Name As String) As TreeNode
        'If it exists then return it
        If CurrentNode.Nodes.ContainsKey(Name) Then
            Return CurrentNode.Nodes(Name)
        End If
        Return CurrentNode.Nodes.Add(Name.ToUpper(), Name)
    End Function
#End Region

#Region "Constructors"
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Reads SelectedNode, not the node under the cursor; namespace folders and the root have no
    ''' Tag and are ignored.
    ''' </summary>
    Private Sub CodeTree_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        Dim TNode As TreeNode = Me.SelectedNode
        If Not TNode Is Nothing Then
            If Not TNode.Tag Is Nothing Then
                If TypeOf TNode.Tag Is CodeStore Then
                    OnNodeDoubleClicked(TNode.Tag)
                End If
            End If
        End If
    End Sub
    Private Sub CodeTree_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles Me.NodeMouseClick
        If Not e.Node.Tag Is Nothing Then
            If TypeOf e.Node.Tag Is CodeStore Then
                OnNodeSelected(e.Node.Tag)
            End If
        End If
    End Sub
#End Region

    Public ReadOnly Property CodeStoreCollection() As CodeStoreCollection
        Get
            Return o_CodeStoreCollection
        End Get
    End Property
End Class
