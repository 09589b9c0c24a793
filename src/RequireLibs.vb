' Keeps an ordered list of Require entries, joins their XML, and looks up entries by feature name
' without regard to case. Every insert, through any Add overload or Insert, passes through
' InsertItem, which points the item back at this list.
Imports System.Text
Public Class RequireLibs
    Inherits Collections.ObjectModel.Collection(Of Require)
    Implements IObjectName
    Private _Parent As Widget = Nothing
    Private _IsDirty As Boolean = False
    Public Overloads Sub Add(ByVal oRequire As Require)
        MyBase.Add(oRequire)
    End Sub
    ''' <summary>
    ''' These overloads build the Require from a feature name, with or without the optional flag.
    ''' </summary>
    Public Overloads Sub Add(ByVal feature As String)
        MyBase.Add(New Require(feature))
    End Sub
    Public Overloads Sub Add(ByVal feature As String, ByVal [Optional] As Boolean)
        MyBase.Add(New Require(feature, [Optional]))
    End Sub
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Forwards to the parent through a late-bound call and does nothing when there is no parent.
    ''' It does not change IsDirty here.
    ''' </summary>
    Public Sub SetDirty()
        If Not (Me.Parent Is Nothing) Then
            Parent.SetDirty()
        End If
    End Sub
    Public Function BuildXml() As String
        Dim Ret As New StringBuilder
        Dim Data As String
        For Each oRequire As Require In Me
            Data = oRequire.BuildXml
            ' Entries whose XML is empty are left out, so they add no blank lines.
            If Not String.IsNullOrEmpty(Data) Then
                Ret.AppendLine(oRequire.BuildXml)
            End If
        Next
        Return Ret.ToString
    End Function

    ''' <summary>
    ''' Compares the upper-cased forms, so "abc" matches "ABC".
    ''' </summary>
    Public Function HasReqLib(ByVal Name As String) As Boolean
        For Each r As Require In Me
            If r.Feature.ToUpper = Name.ToUpper Then Return True
        Next
        Return False
    End Function

    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Require)
        MyBase.InsertItem(index, item)
        item.SetParent(Me)
    End Sub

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
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ObjectName() As String Implements IObjectName.ObjectName
        Get
            Return "RequireLibs"
        End Get
    End Property
End Class
