' Keeps CodeStore entries in insertion order and saves them as XML. InsertItem makes the
' collection each entry's parent, so edits to an entry call SetDirty here, which passes them on to
' the owning Widget. The IsDirty flag is separate and changes only through its own property.
Imports System.IO
Imports System.Text
Imports System.Xml.Serialization
Public Class CodeStoreCollection
    Inherits System.Collections.ObjectModel.Collection(Of CodeStore)
    Implements IObjectName
    Private _Parent As Widget = Nothing

    Private _IsDirty As Boolean = False

    ''' <summary>
    ''' XmlSerializer writes only the items of a collection type, not IsDirty or the parent. The
    ''' file is overwritten in UTF-16, as the XML declaration says.
    ''' </summary>
    Public Sub Save(ByVal filename As String)

        ' Items are written through their public read-write properties. ObjectName is read-only
        ' and Parent is protected, so neither of them appears in the file.
        Dim writer As XmlSerializer = New XmlSerializer(GetType(CodeStoreCollection))

        Dim sw As New StringWriter()

        writer.Serialize(sw, Me)

        'Write the Xml into a file
        My.Computer.FileSystem.WriteAllText(filename, sw.ToString, False, Encoding.Unicode)
    End Sub


    Sub SetDirty()
        If Parent IsNot Nothing Then
            Parent.SetDirty()
        End If
    End Sub
    ''' <summary>
    ''' Runs for every Add or Insert. Collection has no key, so duplicate entries are accepted.
    ''' </summary>
    Protected Overrides Sub InsertItem(ByVal index As System.Int32, ByVal item As CodeStore)
        MyBase.InsertItem(index, item)
        item.SetParent(Me)
    End Sub
    Overloads Sub Add(ByVal Name As String, ByVal Name_Space As String, ByVal Description As String, ByVal Code As String, ByVal Scope As CodeSnippet.enumScope)
        Dim oCodeStore As New CodeStore
        oCodeStore.Name = Name
        oCodeStore.Description = Description
        oCodeStore.Code = Code
        ' The scope argument is a CodeSnippet.enumScope, and CType maps it by underlying value.
        ' For example, CodeSnippet.enumScope.Private (1) becomes CodeStore.enumScope.Private (1).
        ' Code2, Example and RequireLib stay empty.
        oCodeStore.Scope = CType(Scope, CodeStore.enumScope)
        oCodeStore.Name_Space = Name_Space
        MyBase.Add(oCodeStore)
    End Sub

    Public Overloads Sub Add(ByVal oCodeStore As CodeStore)
        MyBase.Add(oCodeStore)
    End Sub

    Public Property IsDirty() As Boolean
        Get
            Return _IsDirty
        End Get
        Set(ByVal Value As Boolean)
            _IsDirty = Value
        End Set
    End Property

    Protected ReadOnly Property Parent() As Object
        Get
            Return _Parent
        End Get
    End Property

    Public Sub SetParent(ByVal ParentObject As Object)
        _Parent = ParentObject
    End Sub


    Public ReadOnly Property ObjectName() As String Implements IObjectName.ObjectName
        Get
            Return "CodeSnippets"
        End Get
    End Property
End Class
