''' <summary>
''' Keyed collection of CodeSnippet objects, looked up by each snippet's Name. Every insertion goes
''' through InsertItem, which makes the collection the snippet's parent. Edits to a snippet
''' therefore reach SetDirty here and are forwarded to the owning Widget.
''' </summary>
Public Class CodeSnippets
    Inherits System.Collections.ObjectModel.KeyedCollection(Of String, CodeSnippet)
    Implements IObjectName
    Private _Parent As Widget = Nothing

    Private _IsDirty As Boolean = False
    Sub SetDirty()
        If Parent IsNot Nothing Then
            Parent.SetDirty()
        End If
    End Sub
    ''' <summary>
    ''' Add and Insert both end here. The base insert runs first, so a snippet rejected for a
    ''' duplicate Name is not re-parented. Inserting alone does not mark anything dirty.
    ''' </summary>
    Protected Overrides Sub InsertItem(ByVal index As System.Int32, ByVal item As CodeSnippet)
        MyBase.InsertItem(index, item)
        item.SetParent(Me)
    End Sub
    Overloads Sub Add(ByVal Name As String, ByVal Description As String, ByVal Code As String, ByVal Scope As CodeSnippet.enumScope)
        Dim oCodeSnippet As New CodeSnippet
        oCodeSnippet.Name = Name
        oCodeSnippet.Description = Description
        oCodeSnippet.Code = Code
        oCodeSnippet.Scope = Scope
        MyBase.Add(oCodeSnippet)
    End Sub

    Public Overloads Sub Add(ByVal oCodeSnippet As CodeSnippet)
        MyBase.Add(oCodeSnippet)
    End Sub
    ''' <summary>
    ''' The key is read once, when the item is added. Renaming a snippet later does not change its
    ''' key unless ChangeItemKey is called.
    ''' </summary>
    Protected Overloads Overrides Function GetKeyForItem(ByVal item As CodeSnippet) As String
        Return item.Name
    End Function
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
