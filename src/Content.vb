' One HTML content block with a name, a description, a view type and the markup itself, which
' renders itself as a Content element with its text in a CDATA section. Each setter calls SetDirty
' to flag the change. ViewType is edited in the grid as a drop-down filled by the Views converter.
' ViewCollection creates these blocks and joins their XML.
Imports System.Text

Partial Public Class Content
    Inherits GGE.BaseItem
    Private _viewType As String = String.Empty
    Private _description As String = String.Empty
    Private _Name As String = String.Empty
    Private _content As String = String.Empty

    <System.ComponentModel.Description("The Main Code")> _
    <System.ComponentModel.Category("Misc")>
    <ComponentModel.Browsable(False)> _
    Public Property Content() As String
        Get
            Return _content
        End Get
        Set(ByVal Value As String)
            _content = Value
            SetDirty()
        End Set
    End Property


    <System.ComponentModel.Category("Misc")>
    <System.ComponentModel.Description("Description")> _
    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal Value As String)
            _description = Value
            SetDirty()
        End Set
    End Property


    <System.ComponentModel.Category("Misc")>
    <System.ComponentModel.Description("Name of the code")> _
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
            SetDirty()
        End Set
    End Property


    ''' <summary>
    ''' The Views converter limits the grid to the names it reads from its XML file, so a typed
    ''' value outside that list is refused.
    ''' </summary>
    <System.ComponentModel.TypeConverterAttribute(GetType(GoogleWidgetEditor.Views))> _
    <System.ComponentModel.Description("View Type Home,Canvas,Profile")> _
   <System.ComponentModel.Category("Misc")>
    Public Property ViewType() As String
        Get
            Return _viewType
        End Get
        Set(ByVal Value As String)
            _viewType = Value
            SetDirty()
        End Set
    End Property


    <ComponentModel.Browsable(False)> _
    Public Overrides ReadOnly Property ObjectName() As String
        Get
            Return Name
        End Get
    End Property
    Sub New()

    End Sub
    ''' <summary>
    ''' The enum member's name becomes the text. For example, enumViewType.Canvas gives "Canvas".
    ''' </summary>
    Sub New(ByVal Name As String, ByVal Description As String, ByVal ViewType As enumViewType)
        Me.Name = Name
        Me.Description = Description
        Me.ViewType = ViewType.ToString()
    End Sub
    ''' <summary>
    ''' Only the view type is set; Name, Description and Content stay empty.
    ''' </summary>
    Sub New(ByVal ViewType As String)
        Me.ViewType = ViewType
    End Sub
    ''' <summary>
    ''' An empty ViewType omits the view attribute. The Content text is written as-is inside the CDATA
    ''' section, without escaping.
    ''' </summary>
    Public Overloads Overrides Function BuildXml() As String
        Dim sBuilder As New StringBuilder
        ' Example: ViewType "Home" and Content "<b>Hi</b>" give the opening line with view="Home",
        ' then the text, then the closing line, each ending in a line break.
        If ViewType = "" Then
            sBuilder.AppendLine("<Content type=""html""><![CDATA[")
        Else
            sBuilder.AppendLine("<Content type=""html"" view=""" & ViewType & """><![CDATA[")
        End If
        sBuilder.AppendLine(Content)
        sBuilder.AppendLine("]]></Content>")

        Return sBuilder.ToString
    End Function

    Public Enum enumViewType
        Home
        Canvas
        Preview
        Profile
    End Enum
End Class
