''' <summary>
''' Holds one named code snippet for editing in a property grid: its name, description, code text
''' and a public or private scope. Each setter stores the value and then calls SetDirty, which
''' passes the change up to the owning CodeSnippets collection. That collection sets itself as the
''' parent when the snippet is inserted. A snippet that belongs to no collection only stores values.
''' </summary>
Public Class CodeSnippet
    Implements IObjectName
    Private _Name As String = String.Empty
    Private _Description As String = String.Empty
    Private _Code As String = String.Empty
    Private _Scope As enumScope
    ''' <summary>
    ''' Declared as CodeSnippets, but SetParent assigns it from an Object, so a parent of any other
    ''' type fails with a cast error at run time.
    ''' </summary>
    Private _Parent As CodeSnippets

    Protected ReadOnly Property Parent() As Object
        Get
            Return _Parent
        End Get
    End Property
    Public Sub SetParent(ByVal ParentObject As Object)
        _Parent = ParentObject
    End Sub
    <System.ComponentModel.Description("Name of the Code Snippet")> _
    <System.ComponentModel.Category("Misc")> _
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Description("Description of the Code Snippet")> _
    <System.ComponentModel.Category("Misc")> _
    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal Value As String)
            _Description = Value
            SetDirty()
        End Set
    End Property
    ''' <summary>
    ''' Code and Scope carry Browsable(False), so the grid shows only Name and Description.
    ''' </summary>
    <System.ComponentModel.Description("Code of the Code Snippet")> _
    <System.ComponentModel.Category("Misc")> _
    <System.ComponentModel.Browsable(False)> _
    Public Property Code() As String
        Get
            Return _Code
        End Get
        Set(ByVal Value As String)
            _Code = Value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Description("Share the code with the public")> _
    <System.ComponentModel.Category("Misc")> _
    <System.ComponentModel.Browsable(False)> _
    Public Property Scope() As enumScope
        Get
            Return _Scope
        End Get
        Set(ByVal Value As enumScope)
            _Scope = Value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ObjectName() As String Implements IObjectName.ObjectName
        Get
            Return Name
        End Get
    End Property


    Sub New()

    End Sub
    ''' <summary>
    ''' The values go through the property setters, so SetDirty runs four times, but the parent is
    ''' still Nothing here and no change is reported.
    ''' </summary>
    Sub New(ByVal Name As String, ByVal Description As String, ByVal Code As String, ByVal Scope As enumScope)
        Me.Name = Name
        Me.Description = Description
        Me.Code = Code
        Me.Scope = Scope
    End Sub
    ''' <summary>
    ''' Parent is typed Object, so this SetDirty call is late bound and resolved on the runtime
    ''' parent object.
    ''' </summary>
    Public Sub SetDirty()
        If Parent IsNot Nothing Then
            Parent.SetDirty()
        End If
    End Sub
    Public Enum enumScope
        [Public]
        [Private]
    End Enum

End Class
