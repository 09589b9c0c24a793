' Base list for GGE objects. It links each inserted child back to the list through SetParent, so a
' SetDirty call from a child climbs the parent chain. Save uses a serializer built for the runtime
' type, and ObjectName and BuildXml return empty strings until overridden.
Imports System.Xml.Serialization
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Namespace GGE

Public Class BaseCollection(Of T)
    Inherits System.Collections.ObjectModel.Collection(Of T)
    Implements IObjectName


    Private _Parent As Object = Nothing
    Private _IsDirty As Boolean = False

    <System.ComponentModel.Description("Is this item or its childern dirty"), System.ComponentModel.Category("Misc"), System.ComponentModel.Browsable(False)> _
    Public Property IsDirty() As Boolean
        Get
            Return _IsDirty
        End Get
        Set(ByVal value As Boolean)
            _IsDirty = value
        End Set
    End Property
    Protected ReadOnly Property Parent() As Object Implements IObjectName.Parent
        Get
            Return _Parent
        End Get
    End Property
    <System.ComponentModel.Browsable(False)> _
    Public Overridable ReadOnly Property ObjectName() As String Implements IObjectName.ObjectName
        Get
            Return ""
        End Get

    End Property

    Public Sub SetDirty() Implements IObjectName.SetDirty
        ' Parent is typed Object, so this call is late bound. The climb stops at the first object
        ' with no parent, and this collection's own IsDirty is left unchanged.
        If Me.Parent IsNot Nothing Then
            Me.Parent.SetDirty()
        End If
    End Sub
    Public Overridable Sub SetParent(ByVal ParentObject As Object) Implements IObjectName.SetParent
        _Parent = ParentObject

    End Sub
    Public Sub Save(ByVal filename As String)
        Dim s As New XmlSerializer(Me.GetType())
        Dim sw As New StringWriter()
        s.Serialize(sw, Me)
        My.Computer.FileSystem.WriteAllText(filename, sw.ToString, False, System.Text.Encoding.Default)
    End Sub

    Public Overridable Function BuildXml() As String
        Return ""
    End Function

    ''' <summary>
    ''' Only Add and Insert reach this override. Replacing an element through the indexer goes
    ''' through SetItem, which does not set the parent, and removing an item leaves its parent set.
    ''' </summary>
    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
        MyBase.InsertItem(index, item)
        If TypeOf item Is IObjectName Then
            Dim i As IObjectName = CType(item, IObjectName)
            i.SetParent(Me)
        End If

    End Sub


End Class
End Namespace
