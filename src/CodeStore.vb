''' <summary>
''' Holds one stored code entry for the property grid: a name, a namespace location, a description,
''' two code texts, an example, a required library and a public or private scope. The setters of
''' Name, Description, Code, Code2, RequireLib and Scope call SetDirty. SetDirty forwards the change
''' to the owning CodeStoreCollection once InsertItem there has set the parent. Example and
''' Name_Space only store their value. Without a parent, SetDirty does nothing.
''' </summary>
Public Class CodeStore
    Implements IObjectName
    Private _Name As String = String.Empty
    Private _Description As String = String.Empty
    Private _Code As String = String.Empty
    Private _Code2 As String = String.Empty
    Private _Example As String = String.Empty
    Private _nameSpace As String = String.Empty
    Private _RequireLib As String = String.Empty
    Private _Scope As enumScope
    ''' <summary>
    ''' Declared as CodeStoreCollection, but SetParent accepts Object, so a parent of another type
    ''' fails at run time when it is assigned.
    ''' </summary>
    Private _Parent As CodeStoreCollection

    Protected ReadOnly Property Parent() As Object
        Get
            Return _Parent
        End Get
    End Property
    Public Sub SetParent(ByVal ParentObject As Object)
        _Parent = ParentObject
    End Sub
    ''' <summary>
    ''' Example and Name_Space are shown in the grid, while Code, Code2, RequireLib, Scope and
    ''' ObjectName are hidden by Browsable(False).
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.Category("Misc")> _
      <System.ComponentModel.Description("Example of use")> _
    Public Property Example() As String
        Get
            Return _Example
        End Get
        Set(ByVal Value As String)
            ' This setter has no SetDirty call, so editing the example does not reach the parent.
            _Example = Value
        End Set
    End Property
    <System.ComponentModel.Description("Location In Namespace")> _
    <System.ComponentModel.Category("Misc")> _
 <System.ComponentModel.Browsable(True)> _
    Public Property Name_Space() As String
        Get
            Return _nameSpace
        End Get
        Set(ByVal Value As String)
            ' Also stores the value without calling SetDirty.
            _nameSpace = Value
        End Set
    End Property

    <System.ComponentModel.Category("Misc")> _
    <System.ComponentModel.Description("Name of the Code Snippet")> _
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Category("Misc")> _
    <System.ComponentModel.Description("Description of the Code Snippet")> _
    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal Value As String)
            _Description = Value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Category("Misc")> _
    <System.ComponentModel.Description("Code of the Code Snippet")> _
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
    <System.ComponentModel.Category("Misc")> _
   <System.ComponentModel.Description("Code of the Code Snippet")> _
    <System.ComponentModel.Browsable(False)> _
    Public Property Code2() As String
        Get
            Return _Code2
        End Get
        Set(ByVal Value As String)
            _Code2 = Value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Description("Required Lib")> _
    <System.ComponentModel.Browsable(False)> _
  <System.ComponentModel.Category("Misc")> _
    Public Property RequireLib() As String
        Get
            Return _RequireLib
        End Get
        Set(ByVal Value As String)
            _RequireLib = Value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Description("Share the code with the public")> _
    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.Category("Misc")> _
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
    ''' The property setters run before any parent exists, so their SetDirty calls report nothing.
    ''' </summary>
    Sub New(ByVal Name As String, ByVal Description As String, ByVal Code As String, ByVal Scope As enumScope)
        Me.Name = Name
        Me.Description = Description
        Me.Code = Code
        Me.Scope = Scope
    End Sub
    ''' <summary>
    ''' Same as the four-argument form, plus RequireLib. Code2, Example and Name_Space stay empty.
    ''' </summary>
    Sub New(ByVal Name As String, ByVal Description As String, ByVal Code As String, ByVal Scope As enumScope, ByVal ReqLib As String)
        Me.Name = Name
        Me.Description = Description
        Me.Code = Code
        Me.Scope = Scope
        Me.RequireLib = ReqLib
    End Sub
    ''' <summary>
    ''' Late-bound call on the parent, which is held as Object.
    ''' </summary>
    Public Sub SetDirty()
        If Parent IsNot Nothing Then
            Parent.SetDirty()
        End If
    End Sub
    ''' <summary>
    ''' Declared in the same order as CodeSnippet.enumScope, Public then Private, so both enums use
    ''' the values 0 and 1 that the CType in CodeStoreCollection.Add maps between.
    ''' </summary>
    Public Enum enumScope
        [Public]
        [Private]
    End Enum
End Class
