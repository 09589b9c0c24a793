''' <summary>
''' A pair of display text and value, plus the keyed collection that holds these pairs for one user
''' preference. Enums_Collection keys each pair by Value and becomes its parent on insertion. Edits
''' to a pair therefore call SetDirty up through the collection to its UserPref parent. The
''' collection's ObjectName is the ParentPref text, while a pair's ObjectName is its display text.
''' </summary>
Public Class EnumValue
    Implements IObjectName
    Private _Name As String = String.Empty
    Private _value As String = String.Empty
    Private _display_value As String = String.Empty
    ''' <summary>
    ''' Declared as Enums_Collection, but SetParent takes Object, so a parent of another type fails
    ''' on assignment at run time.
    ''' </summary>
    Private _Parent As Enums_Collection = Nothing

    Protected ReadOnly Property Parent() As Object
        Get
            Return _Parent
        End Get
    End Property

    <System.ComponentModel.Category("Misc")> _
    <System.ComponentModel.Description("Enum Value")> _
    Public Property Value() As String
        Get
            Return _value
        End Get
        Set(ByVal Value As String)
            _value = Value
            SetDirty()
        End Set
    End Property

    <System.ComponentModel.Description("Display Value")> _
    <System.ComponentModel.Category("Misc")> _
    Public Property Display_value() As String
        Get
            Return _display_value
        End Get
        Set(ByVal Value As String)
            _display_value = Value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ObjectName() As String Implements IObjectName.ObjectName
        Get
            Return Display_value
        End Get
    End Property
    Sub New()

    End Sub
    ''' <summary>
    ''' Display text comes first and value second, the same order that Enums_Collection.Add uses.
    ''' </summary>
    Sub New(ByVal display_value As String, ByVal value As String)
        Me.Display_value = display_value
        Me.Value = value
    End Sub
    Sub SetDirty()
        If Parent IsNot Nothing Then
            Parent.SetDirty()
        End If
    End Sub
    'Parent Handler
    Sub SetParent(ByVal o_Parent As Object)

        _Parent = o_Parent
    End Sub

End Class
Public Class Enums_Collection
    Inherits Collections.ObjectModel.KeyedCollection(Of String, EnumValue)
    Implements IObjectName
    Private _Parent As UserPref = Nothing
    Private _IsDirty As Boolean = False
    ''' <summary>
    ''' Only stored here and returned as ObjectName; nothing else in the collection reads it.
    ''' </summary>
    Private _ParentPref As String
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
    <ComponentModel.Browsable(False)> _
    Public Property ParentPref() As String
        Get
            Return _ParentPref
        End Get
        Set(ByVal Value As String)
            _ParentPref = Value
        End Set
    End Property
    Public ReadOnly Property ObjectName() As String Implements IObjectName.ObjectName
        Get
            Return _ParentPref
        End Get
    End Property
    ''' <summary>
    ''' Pairs are looked up by Value, not by display text. Two pairs with the same Value cannot both
    ''' be added, while equal display texts are allowed.
    ''' </summary>
    Protected Overloads Overrides Function GetKeyForItem(ByVal item As EnumValue) As String
        Return item.Value
    End Function

    Sub SetDirty()
        If Parent IsNot Nothing Then
            Parent.SetDirty()
        End If
    End Sub
    ''' <summary>
    ''' Also reached from Add. The base insertion runs first, and then the parent is set.
    ''' </summary>
    Protected Overrides Sub InsertItem(ByVal index As System.Int32, ByVal item As EnumValue)
        MyBase.InsertItem(index, item)
        item.SetParent(Me)

    End Sub
    Overloads Sub Add(ByVal display_value As String, ByVal value As String)
        Add(New EnumValue(display_value, value))
    End Sub
    ''' <summary>
    ''' Sets the parent here, and InsertItem sets it again after the insertion.
    ''' </summary>
    Overloads Sub Add(ByVal o_Enum As EnumValue)
        o_Enum.SetParent(Me)
        MyBase.Add(o_Enum)
    End Sub
End Class
