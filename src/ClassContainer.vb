''' <summary>
''' Wraps any object together with a kind tag, an optional help page name, and flags for whether it
''' may be deleted and whether it is expanded. The constructors only copy their arguments into the
''' properties. Name reads ObjectName from the wrapped object each time it is called and does not
''' store it.
''' </summary>
Public Class ClassContainer
    ''' <summary>
    ''' This is the kind tag for ClassObject. It stays None until a constructor or the setter gives
    ''' another value.
    ''' </summary>
    Public Enum enumClassType
        None = 0
        CodeSnippet = 1
        CodeSnippets = 2
        Content = 3
        Contents = 4
        [Enum] = 5
        [Module] = 6
        ModulePrefs = 7
        RequireLibs = 8
        Require = 9
        UserPref = 10
        UserPrefs = 11
        Application = 12
        oAuth = 13
    End Enum
    Private _Expanded As Boolean = False
    Private _CanDelete As Boolean = False
    Private _Name As String = String.Empty
    Private _HelpPage As String = String.Empty
    Private _ClassType As enumClassType = enumClassType.None
    Private _ClassObject As Object = Nothing

    ''' <summary>
    ''' Leaves every field at its initializer: no object, kind None, an empty help page, and not
    ''' deletable.
    ''' </summary>
    Public Sub New()
    End Sub
    Public Sub New(ByVal ClassObject As Object, ByVal ClassType As enumClassType, ByVal CanDelete As Boolean)
        Me.ClassObject = ClassObject
        Me.ClassType = ClassType
        Me.CanDelete = CanDelete
    End Sub
    Public Sub New(ByVal ClassObject As Object, ByVal ClassType As enumClassType, ByVal HelpPage As String, ByVal CanDelete As Boolean)
        Me.ClassObject = ClassObject
        Me.ClassType = ClassType
        Me.HelpPage = HelpPage
        Me.CanDelete = CanDelete
    End Sub
    Public Property CanDelete() As Boolean
        Get
            Return _CanDelete
        End Get
        Set(ByVal value As Boolean)
            _CanDelete = value
        End Set
    End Property
    Public Property Expanded() As Boolean
        Get
            Return _Expanded
        End Get
        Set(ByVal value As Boolean)
            _Expanded = value
        End Set
    End Property
    Public Property HelpPage() As String
        Get
            Return _HelpPage
        End Get
        Set(ByVal value As String)
            _HelpPage = value
        End Set
    End Property
    
    ''' <summary>
    ''' Makes a late-bound call on the wrapped object, so it fails when ClassObject is Nothing or
    ''' has no ObjectName member. A wrapped RequireLibs, for example, returns "RequireLibs".
    ''' </summary>
    Public ReadOnly Property Name() As String
        Get
            Return _ClassObject.ObjectName
        End Get
    End Property

    Public Property ClassObject() As Object
        Get
            Return _ClassObject
        End Get
        Set(ByVal value As Object)
            _ClassObject = value
        End Set
    End Property
    Public Property ClassType() As enumClassType
        Get
            Return _ClassType
        End Get
        Set(ByVal value As enumClassType)
            _ClassType = value
        End Set
    End Property
End Class
