' Holds a module's user preferences as an ordered list, gives each inserted item a back-reference
' to the list, and joins the items' XML. SetDirty passes up to the parent ModulePrefs through a
' late-bound call, and does nothing before SetParent is called.
Imports System.ComponentModel
Imports System.Text
Public Class UserPrefs
    Inherits Collections.ObjectModel.Collection(Of UserPref)
    Implements IObjectName


    Private _Parent As ModulePrefs = Nothing
    Private _IsDirty As Boolean = False

    Public Sub New()
    End Sub
    Public Sub SetDirty()
        If Not (Me.Parent Is Nothing) Then
            Parent.SetDirty()
        End If
    End Sub
    ''' <summary>
    ''' Collection(Of T) sends Add and Insert through InsertItem, so any item added in any way gets
    ''' its parent set here.
    ''' </summary>
    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As UserPref)
        MyBase.InsertItem(index, item)
        item.SetParent(Me)
    End Sub
    ''' <summary>
    ''' Datatype is a String property, so the enum is stored as its name. For example, [string]
    ''' becomes "string".
    ''' </summary>
    Public Overloads Function Add(ByVal Name As String, ByVal Display_name As String, ByVal Default_value As String, ByVal Datatype As UserPref.EnumDataType) As UserPref
        ' The properties are set before the item joins the list, so their SetDirty calls find no
        ' parent and report nothing.
        Dim oPref As New UserPref
        With oPref
            .Name = Name
            .Display_name = Display_name
            .Default_value = Default_value
            .Datatype = Datatype.ToString
        End With
        Return Add(oPref)
    End Function


    Public Overloads Function Add(ByVal oUserPref As UserPref) As UserPref
        MyBase.Add(oUserPref)
        Return oUserPref
    End Function

    Public Function BuildXml() As String
        Dim Ret As New StringBuilder
        Dim Data As String
        For Each oUP As UserPref In Me
            Data = oUP.BuildXml
            If Not String.IsNullOrEmpty(Data) Then
                ' Each pref's XML already ends in a newline, so AppendLine leaves a blank line
                ' after every pref.
                Ret.AppendLine(oUP.BuildXml)
            End If
        Next
        Return Ret.ToString
    End Function

    Public Property IsDirty() As Boolean
        Get
            Return _IsDirty
        End Get
        Set(ByVal value As Boolean)
            _IsDirty = value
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
#Region "Support Properties"
    Public ReadOnly Property ObjectName() As String Implements IObjectName.ObjectName
        Get
            Return "UserPrefs"
        End Get
    End Property
#End Region

End Class
