''' <summary>
''' Holds one help entry: a key, a description, an optional category, a URL and whether the help is
''' local. Text fields start as empty strings rather than Nothing, and IsLocal starts False, so
''' reading an unset field gives an empty string. ToString returns the description, so list controls
''' show each entry by it. HelpFileCollection fills these fields from XML and keys each entry by its
''' upper-cased HelpKey.
''' </summary>
Public Class HelpList
    Private _HelpKey As String = String.Empty
    Private _IsLocal As Boolean = False
    Private _description As String = String.Empty
    Private _Category As String = String.Empty
    Private _url As String = String.Empty


    Public Overrides Function ToString() As String
        Return _description.ToString
    End Function

    Public Sub New()
    End Sub

    Public Property Category() As String
        Get
            Return _Category
        End Get
        Set(ByVal value As String)
            _Category = value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            _description = value
        End Set
    End Property
    Public Property HelpKey() As String
        Get
            Return _HelpKey
        End Get
        Set(ByVal value As String)
            _HelpKey = value
        End Set
    End Property
    Public Property IsLocal() As Boolean
        Get
            Return _IsLocal
        End Get
        Set(ByVal value As Boolean)
            _IsLocal = value
        End Set
    End Property
    Public Property Url() As String
        Get
            Return _url

        End Get
        Set(ByVal value As String)
            _url = value

        End Set
    End Property

End Class
