''' <summary>
''' Keeps a widget module project in memory, loads it from module XML, saves it as a serialized
''' project file and renders it back to module XML. Widget owns a ModulePrefs, which owns the
''' UserPrefs and an oAuth block, plus the required features, content views and code snippets; a
''' Require holds one feature. Setters call SetDirty, which forwards along the SetParent link; edits
''' in ModulePrefs and oAuth end at the Widget, which raises IsDirty only when it has a parent
''' itself. ImportWidget fills the children the constructor made, and BuildXml gathers each child's
''' fragment, nesting features inside ModulePrefs and expanding &lt;%name%&gt; snippet tags.
''' </summary>
Public Class Widget
    Implements GoogleWidgetEditor.IObjectName
    ''' <summary>
    ''' Backs ProjectName and so ObjectName; ImportWidget fills it from the title or, when that is
    ''' empty, from the file name.
    ''' </summary>
    Private _projectName As String = String.Empty
    Private _ModulePrefs As ModulePrefs = Nothing
    Private _UserPrefs As UserPrefs = Nothing
    Private _RequireLibs As RequireLibs = Nothing
    Private _content As ViewCollection = Nothing
    Private _Canvas As String = String.Empty
    Private _CodeSnippets As CodeSnippets = Nothing

    ''' <summary>
    ''' Set only through SetParent; while it stays Nothing, SetDirty leaves IsDirty False, so edits
    ''' that reach a widget with no parent never mark it dirty.
    ''' </summary>
    Private _Parent As Object = Nothing
    Private _IsDirty As Boolean = False
    <System.ComponentModel.Browsable(False)> _
    Public Property IsDirty() As Boolean
        Get
            Return _IsDirty
        End Get
        Set(ByVal value As Boolean)
            _IsDirty = value
        End Set
    End Property
    ''' <summary>
    ''' Removes only space characters: "My Widget 2" becomes "MyWidget2", while tabs and other
    ''' characters stay as they are.
    ''' </summary>
    Public Function GetCleanedProjectName() As String
        Dim CleanedFilename As String
        CleanedFilename = ProjectName
        CleanedFilename = CleanedFilename.Replace(" ", "")
        Return CleanedFilename
    End Function
    ''' <summary>
    ''' Clears only this widget's flag, without going through SetDirty; a ModulePrefs keeps its own
    ''' IsDirty value.
    ''' </summary>
    Public Sub UnDirty()
        IsDirty = False
    End Sub

    ''' <summary>
    ''' Each child gets this widget as its parent so that its edits reach SetDirty. A child object
    ''' assigned later through a property setter is not linked this way, except ModulePrefs.
    ''' </summary>
    Public Sub New()
        ModulePrefs = New ModulePrefs
        ModulePrefs.SetParent(Me)

        Code_Snippets = New CodeSnippets
        Code_Snippets.SetParent(Me)
        RequireLibs = New RequireLibs
        RequireLibs.SetParent(Me)

        Content = New ViewCollection
        Content.SetParent(Me)
    End Sub
    ''' <summary>
    ''' Adds to the collections the constructor created rather than replacing them, so importing
    ''' into a widget that already holds features, preferences or views keeps the earlier entries
    ''' beside the new ones. ModulePrefs attributes are read first, then Require, UserPref and
    ''' Content elements, and the project name fallback comes last. A load error from XmlDocument or
    ''' an unknown category name ends the method with an exception, leaving the values read so far
    ''' in place.
    ''' </summary>
    Public Sub ImportWidget(ByVal FileName As String)

        Dim mPrf As System.Xml.XmlNode = Nothing
        Dim xdoc As System.Xml.XmlDocument
        xdoc = New System.Xml.XmlDocument
        ' With no resolver, Load fetches no external DTD or entity that the file refers to.
        xdoc.XmlResolver = Nothing
        Dim nList As System.Xml.XmlNodeList
        xdoc.Load(FileName)
        Dim sConvert As String
        'List the require libs
        Dim RequireDoc As System.Xml.XmlNode = Nothing
        Dim sFeature As String
        Dim FeatureBoolean As String

        'List the User Prefs
        Dim UserPrefDoc As System.Xml.XmlNode = Nothing
        Dim xEnums As System.Xml.XmlNode
        Dim datatype As String
        Dim tUserPref As UserPref
        Dim oEnumValue As EnumValue

        'List the Views
        Dim ContentDoc As System.Xml.XmlNode = Nothing
        Dim ThisView As Content
        Dim ViewName As String

        sConvert = ""

        ' Expects ModulePrefs as the root's first child.
        mPrf = xdoc.DocumentElement.ChildNodes(0)

        ModulePrefs.Title = ReadXmlAttribute(mPrf, "title")
        ' Setting ProjectName calls SetDirty, which marks the widget only when it has a parent.
        ProjectName = ModulePrefs.Title
        ModulePrefs.Directory_title = ReadXmlAttribute(mPrf, "directory_title")
        ModulePrefs.Author = ReadXmlAttribute(mPrf, "author")
        ModulePrefs.Author_email = ReadXmlAttribute(mPrf, "author_email")
        ModulePrefs.Author_location = ReadXmlAttribute(mPrf, "author_location")
        ModulePrefs.Author_link = ReadXmlAttribute(mPrf, "author_link")
        ModulePrefs.Author_photo = ReadXmlAttribute(mPrf, "author_photo")


        sConvert = ReadXmlAttribute(mPrf, "category")
        ' Enum.Parse ignores case and also accepts numbers, so "fun_games" and "3" both give
        ' Fun_Games; an unknown name throws ArgumentException, which is not caught here. An empty
        ' or missing attribute keeps the current value, Tools by default.
        If Not String.IsNullOrEmpty(sConvert) Then ModulePrefs.Category = [Enum].Parse(GetType(ModulePrefs.enumGoogleCategorys), sConvert, True)

        sConvert = ReadXmlAttribute(mPrf, "category2")
        If Not String.IsNullOrEmpty(sConvert) Then ModulePrefs.Category2 = [Enum].Parse(GetType(ModulePrefs.enumGoogleCategorys), sConvert, True)

        ModulePrefs.Render_inline = ReadXmlAttribute(mPrf, "render_inline")
        ModulePrefs.Title_url = ReadXmlAttribute(mPrf, "title_url")
        ModulePrefs.Screenshot = ReadXmlAttribute(mPrf, "screenshot")
        ModulePrefs.Thumbnail = ReadXmlAttribute(mPrf, "thumbnail")
        ModulePrefs.Height = ReadXmlAttribute(mPrf, "height")
        ModulePrefs.Description = ReadXmlAttribute(mPrf, "description")
        ' Type 1 makes a missing attribute False; a present one comes back as its text and is
        ' converted to Boolean by this assignment, so "true" or "1" gives True, while other text
        ' throws outside ReadXmlAttribute's Try.
        ModulePrefs.Scrolling = ReadXmlAttribute(mPrf, "scrolling", 1)
        ModulePrefs.Width = ReadXmlAttribute(mPrf, "width")

        ' Val reads the leading number: "" and "auto" give 0 and become 300, stored as the string
        ' "300", while "250px" gives 250 and is kept as written.
        If Val(ModulePrefs.Width) = 0 Then ModulePrefs.Width = 300
        If Val(ModulePrefs.Height) = 0 Then ModulePrefs.Height = 300
        mPrf = Nothing
        ' GetElementsByTagName searches the whole document in document order and matches the name
        ' case-sensitively, so Require elements are taken from any depth, not only from inside
        ' ModulePrefs.
        nList = xdoc.GetElementsByTagName("Require")
        For Each RequireDoc In nList
            sFeature = ReadXmlAttribute(RequireDoc, "feature")
            FeatureBoolean = ReadXmlAttribute(RequireDoc, "optional")
            ' Without an optional attribute the one-argument Add is used; otherwise the attribute
            ' text, such as "true", is passed on unchanged. Elements with no feature name are
            ' skipped in both branches.
            If FeatureBoolean = "" Then
                If Not String.IsNullOrEmpty(sFeature) Then RequireLibs.Add(sFeature)
            Else
                If Not String.IsNullOrEmpty(sFeature) Then RequireLibs.Add(sFeature, FeatureBoolean)
            End If
        Next

        nList = xdoc.GetElementsByTagName("UserPref")
        ' Each UserPref element becomes a new UserPref added to ModulePrefs.UserPrefs, even one
        ' with no name.
        For Each UserPrefDoc In nList
            tUserPref = New UserPref
            tUserPref.Name = ReadXmlAttribute(UserPrefDoc, "name")
            tUserPref.Display_name = ReadXmlAttribute(UserPrefDoc, "display_name")
            tUserPref.Default_value = ReadXmlAttribute(UserPrefDoc, "default_value")

            datatype = ReadXmlAttribute(UserPrefDoc, "datatype")
            ' Children are read as enum values only when a datatype attribute is present; without
            ' it they are ignored and Datatype is not set.
            If Not String.IsNullOrEmpty(datatype) Then
                tUserPref.Datatype = datatype
                ' Every child node becomes an EnumValue, not only EnumValue elements; a comment
                ' child has no attributes and yields an entry with empty value and display value.
                For Each xEnums In UserPrefDoc.ChildNodes
                    oEnumValue = New EnumValue
                    oEnumValue.Display_value = ReadXmlAttribute(xEnums, "display_value")
                    oEnumValue.Value = ReadXmlAttribute(xEnums, "value")
                    ' Display text falls back to the value, so value="red" with no display_value
                    ' shows as "red".
                    If oEnumValue.Display_value = "" Then oEnumValue.Display_value = oEnumValue.Value
                    tUserPref.Enums.Add(oEnumValue)
                Next
            End If
            ModulePrefs.UserPrefs.Add(tUserPref)
        Next

        'List the Views
        nList = xdoc.GetElementsByTagName("Content")
        For Each ContentDoc In nList
            ThisView = New Content
            ' A view attribute sets both ViewType and Name; without it the type attribute, when
            ' present, sets Name only, so a Content element with type="html" gets Name "html" and
            ' no ViewType from this loop.
            ViewName = ReadXmlAttribute(ContentDoc, "view")
            If Not String.IsNullOrEmpty(ViewName) Then
                ThisView.ViewType = ViewName
                ThisView.Name = ViewName
            End If
            If ViewName = "" Then
                ViewName = ReadXmlAttribute(ContentDoc, "type")
                If Not String.IsNullOrEmpty(ViewName) Then ThisView.Name = ViewName
            End If
            ThisView.Description = ""
            ' InnerText joins all text below the element, so a CDATA body comes through as its raw
            ' text while any child element tags are dropped.
            ThisView.Content = ContentDoc.InnerText
            Content.Add(ThisView)
        Next
        ' Fallback when the title was empty or missing: a file "My Widget.xml" gives the name "My
        ' Widget".
        If ProjectName = "" Then
            ProjectName = System.IO.Path.GetFileNameWithoutExtension(FileName)
        End If
    End Sub
    ''' <summary>
    ''' Returns the attribute text whenever the attribute exists, whatever ReturnDataType says; only
    ''' a missing attribute produces the typed default: 0 and unknown codes give "", 1 gives False,
    ''' 2 gives True. A Nothing node, or one with no attribute collection such as a comment, throws
    ''' inside the Try and gets the same default, so callers get no exception from here.
    ''' </summary>
    Private Function ReadXmlAttribute(ByVal Xnode As System.Xml.XmlNode, ByVal Name As String, Optional ByVal ReturnDataType As Integer = 0) As Object
        Try
            If Not Xnode.Attributes(Name) Is Nothing Then
                Return Xnode.Attributes(Name).Value
            Else
                Select Case ReturnDataType
                    Case 0 ' STRING
                        Return ""
                    Case 1 ' BOOLEAN
                        Return False
                    Case 2 ' BOOLEAN
                        Return True
                    Case Else
                        Return ""
                End Select
            End If
        Catch ex As Exception
            Select Case ReturnDataType
                Case 0 ' STRING
                    Return ""
                Case 1 ' BOOLEAN
                    Return False
                Case 2 ' BOOLEAN
                    Return True
                Case Else
                    Return ""
            End Select
        End Try
    End Function
    ''' <summary>
    ''' XmlSerializer writes public read/write properties only. The Parent links and ObjectName are
    ''' left out, while IsDirty is stored. An existing file is overwritten, in UTF-16 as the XML
    ''' declaration says.
    ''' </summary>
    Public Sub Save(ByVal filename As String)
        ' Serialize walks the public read/write properties, so ModulePrefs, RequireLibs, Content,
        ' Code_Snippets and ProjectName are written with everything they hold.
        Dim oX As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(Widget))
        Dim oStringWriter As System.IO.StringWriter = New System.IO.StringWriter
        oX.Serialize(oStringWriter, Me)
        ' The text is complete in memory before the file is touched, so an error while serializing
        ' leaves an existing file as it was.
        My.Computer.FileSystem.WriteAllText(filename, oStringWriter.ToString, False, System.Text.Encoding.Unicode)
    End Sub

    ''' <summary>
    ''' A collection created here is not linked to this widget with SetParent, unlike the one from
    ''' the constructor.
    ''' </summary>
    Public Sub AddRequireLibs(ByVal Feature As String)
        If RequireLibs Is Nothing Then RequireLibs = New RequireLibs
        With RequireLibs
            .Add(Feature)
        End With
    End Sub
    ''' <summary>
    ''' Edits from ModulePrefs and oAuth end here; the flag is raised only when this widget itself
    ''' has a parent, so a widget whose SetParent was never called keeps IsDirty False.
    ''' </summary>
    Public Sub SetDirty()
        If Parent Is Nothing Then Exit Sub
        IsDirty = True
    End Sub

    ''' <summary>
    ''' The required features are rendered first because ModulePrefs.BuildXml places them inside its
    ''' own element; if ModulePrefs is Nothing they are dropped with it. BuildView goes to
    ''' Content.BuildXml unchanged, and Content is used without a Nothing check, so it must be set.
    ''' </summary>
    Public Function BuildXml(Optional ByVal BuildView As String = "") As String
        Dim RequireStr As String = String.Empty

        Dim sBuilder As New System.Text.StringBuilder
        ' The declaration names UTF-8 but the result is a .NET string; whoever writes it out must
        ' use that encoding for the two to agree.
        sBuilder.AppendLine("<?xml version='1.0' encoding='UTF-8'?>")
        sBuilder.AppendLine("<Module>")

        If Not RequireLibs Is Nothing Then
            RequireStr = RequireLibs.BuildXml
        End If

        If Not ModulePrefs Is Nothing Then
            sBuilder.AppendLine(ModulePrefs.BuildXml(RequireStr))
        End If

        sBuilder.AppendLine(FindReplaceTags(Content.BuildXml(BuildView)))

        sBuilder.AppendLine("</Module>")

        Return sBuilder.ToString
    End Function
    ''' <summary>
    ''' Replaces each tag whose name is a key in Code_Snippets with that snippet's Code; tags with
    ''' no snippet stay as written. The tag list is taken once before any replacement, so tags
    ''' inside inserted snippet code are not expanded. Example: "&lt;b&gt;&lt;%sig%&gt;&lt;/b&gt;"
    ''' with snippet sig coded "Bye" gives "&lt;b&gt;Bye&lt;/b&gt;".
    ''' </summary>
    Private Function FindReplaceTags(ByVal Code As String) As String
        Dim oTag As New MPTools.Strings.TagExtractor
        Dim sTags() As String = oTag.ExtractTags(Code, "<%", "%>", True)
        Dim tCodeSnippet As CodeSnippet
        For Each sTag As String In sTags
            ' Contains guards the lookup, so an unknown name gives Nothing and its tag is left
            ' alone.
            tCodeSnippet = If(Code_Snippets.Contains(sTag), Code_Snippets.Item(sTag), Nothing)
            If Not tCodeSnippet Is Nothing Then
                ' The delimiters are added back here, so a tag name matches only in its bare form
                ' between <% and %>. Replace handles every occurrence at once, so a repeated name
                ' finds nothing on later passes.
                Code = Code.Replace("<%" & sTag & "%>", tCodeSnippet.Code)
            End If
        Next
        Return Code
    End Function
    ''' <summary>
    ''' Overwrites eleven fields, each through a ModulePrefs setter that calls SetDirty; an omitted
    ''' string argument clears its field to "", Category falls back to Tools and Scaling to False.
    ''' Fields not listed, such as Title, Scrolling and Category2, are left unchanged.
    ''' </summary>
    Public Sub SetModPrefs(Optional ByVal Author As String = "", _
                           Optional ByVal Author_email As String = "", _
                           Optional ByVal Author_affiliation As String = "", _
                           Optional ByVal Screenshot As String = "", _
                           Optional ByVal Thumbnail As String = "", _
                           Optional ByVal Category As String = "", _
                           Optional ByVal Description As String = "", _
                           Optional ByVal Render_inline As String = "", _
                           Optional ByVal Height As String = "", _
                           Optional ByVal Width As String = "", _
                           Optional ByVal Scaling As String = "")
        ' A ModulePrefs created here is linked to this widget by the property setter.
        If ModulePrefs Is Nothing Then ModulePrefs = New ModulePrefs
        With ModulePrefs
            .Author = Author
            .Author_email = Author_email
            .Author_affiliation = Author_affiliation
            .Screenshot = Screenshot
            .Thumbnail = Thumbnail
            ' Empty gives Tools; otherwise the name is parsed ignoring case, and an unknown name
            ' throws ArgumentException.
            .Category = If(Category = "", ModulePrefs.enumGoogleCategorys.Tools, [Enum].Parse(GetType(ModulePrefs.enumGoogleCategorys), Category, True))
            .Description = Description
            .Render_inline = Render_inline
            .Height = Height
            .Width = Width
            ' AndAlso keeps CBool from seeing the empty string, which it cannot convert; "true" or
            ' "1" gives True, and other text throws InvalidCastException.
            .Scaling = Scaling <> "" AndAlso CBool(Scaling)
        End With
    End Sub


    <System.ComponentModel.Browsable(False)> _
    Public Property Code_Snippets() As CodeSnippets
        Get
            Return _CodeSnippets
        End Get
        Set(ByVal value As CodeSnippets)
            _CodeSnippets = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Property Content() As ViewCollection
        Get
            Return _content
        End Get
        Set(ByVal value As ViewCollection)
            _content = value
        End Set
    End Property
    <System.ComponentModel.Browsable(False)> _
    Public Property ModulePrefs() As ModulePrefs
        Get
            Return _ModulePrefs
        End Get
        Set(ByVal value As ModulePrefs)
            _ModulePrefs = value
            ' One read from a project file is linked too, so its edits and its oAuth's reach SetDirty.
            value.SetParent(Me)
        End Set
    End Property

    Public Property ProjectName() As String
        Get
            Return _projectName
        End Get

        Set(ByVal value As String)
            _projectName = value
            ' Every rename, including the one ImportWidget makes from the title, goes through
            ' SetDirty.
            SetDirty()
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Property RequireLibs() As RequireLibs
        Get
            Return _RequireLibs
        End Get
        Set(ByVal value As RequireLibs)
            _RequireLibs = value
        End Set
    End Property
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ObjectName() As String Implements GoogleWidgetEditor.IObjectName.ObjectName
        Get
            ' Follows ProjectName, so it is empty until a name is set.
            Return ProjectName
        End Get
    End Property

    ''' <summary>
    ''' Giving the widget a parent is what lets SetDirty raise IsDirty.
    ''' </summary>
    Public Sub SetParent(ByVal ParentObject As Object)
        _Parent = ParentObject
    End Sub
    Protected ReadOnly Property Parent() As Object
        Get
            Return _Parent
        End Get
    End Property

End Class
''' <summary>
''' Holds the module settings that BuildXml writes as the ModulePrefs element. Every property setter
''' calls SetDirty, which forwards to the Widget given in SetParent; those edits do not set this
''' object's own IsDirty.
''' </summary>
Public Class ModulePrefs
    Implements GoogleWidgetEditor.IObjectName

    ''' <summary>
    ''' Written by name through ToString, so BuildXml emits e.g. "Fun_Games", and ImportWidget
    ''' parses those names back ignoring case.
    ''' </summary>
    Public Enum enumGoogleCategorys
        News = 0
        Tools = 1
        Communication = 2
        Fun_Games = 3
        Finance = 4
        Sports = 5
        Lifestyle = 6
        Technology = 7
        Politics = 8
    End Enum

    Private _title As String = String.Empty
    Private _author As String = String.Empty
    Private _author_email As String = String.Empty
    Private _author_affiliation As String = String.Empty
    Private _author_location As String = String.Empty
    Private _screenshot As String = String.Empty
    Private _thumbnail As String = String.Empty
    ''' <summary>
    ''' Both categories start as Tools, which is also what SetModPrefs uses for an empty category.
    ''' </summary>
    Private _category As enumGoogleCategorys = enumGoogleCategorys.Tools
    Private _category2 As enumGoogleCategorys = enumGoogleCategorys.Tools
    Private _description As String = String.Empty
    Private _render_inline As String = String.Empty
    Private _height As String = String.Empty
    Private _width As String = String.Empty
    Private _scaling As Boolean = False
    Private _author_link As String = String.Empty
    Private _directory_title As String = String.Empty
    Private _title_url As String = String.Empty
    Private _author_photo As String = String.Empty
    Private _scrolling As Boolean = False
    Private _UserPrefs As UserPrefs = Nothing
    Private _oAuth As oAuth = Nothing
    ''' <summary>
    ''' Typed Widget although SetParent takes Object, so the object passed in must convert to
    ''' Widget.
    ''' </summary>
    Private _Parent As Widget = Nothing
    Private _IsDirty As Boolean = False

    ''' <summary>
    ''' UserPrefs is linked to this ModulePrefs at once; oAuth is only created here and gets its
    ''' link when SetParent runs, to the Widget rather than to this object.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        _UserPrefs = New UserPrefs
        _oAuth = New oAuth
        _UserPrefs.SetParent(Me)
    End Sub

    ''' <summary>
    ''' Forwards through a late-bound call, since Parent is typed Object.
    ''' </summary>
    Public Sub SetDirty()
        If Parent Is Nothing Then Exit Sub
        Parent.SetDirty()
    End Sub

    ''' <summary>
    ''' A collection created here goes straight into the field, so neither SetDirty nor a SetParent
    ''' link happens for it.
    ''' </summary>
    Public Function AddUserPref(ByVal Name As String, ByVal Display_name As String, ByVal Default_value As String, ByVal Datatype As UserPref.EnumDataType) As UserPref
        If _UserPrefs Is Nothing Then _UserPrefs = New UserPrefs
        Return UserPrefs.Add(Name, Display_name, Default_value, Datatype)
    End Function

    Public Function BuildXml(Optional ByVal Require As String = "") As String
        Dim sBuilder As New System.Text.StringBuilder
        ' Attributes are single-quoted; SecurityElement.Escape turns ', ", <, > and & into
        ' entities, so a title like Tom's becomes Tom&apos;s and cannot end the attribute early.
        sBuilder.AppendLine("<ModulePrefs title='" & System.Security.SecurityElement.Escape(Title) & "' ")
        sBuilder.AppendLine(" directory_title = '" & System.Security.SecurityElement.Escape(Directory_title) & "' ")
        sBuilder.AppendLine(" author = '" & System.Security.SecurityElement.Escape(Author) & "' ")
        sBuilder.AppendLine(" author_email = '" & System.Security.SecurityElement.Escape(Author_email) & "' ")
        sBuilder.AppendLine(" author_location = '" & System.Security.SecurityElement.Escape(Author_location) & "' ")
        sBuilder.AppendLine(" author_link = '" & System.Security.SecurityElement.Escape(Author_link) & "' ")
        sBuilder.AppendLine(" author_photo = '" & System.Security.SecurityElement.Escape(Author_photo) & "' ")
        ' Enum names are plain identifiers, so the two categories go in unescaped.
        sBuilder.AppendLine(" category = '" & Category.ToString & "' ")
        sBuilder.AppendLine(" category2 = '" & Category2.ToString & "' ")
        sBuilder.AppendLine(" render_inline = '" & System.Security.SecurityElement.Escape(Render_inline) & "' ")
        sBuilder.AppendLine(" title_url = '" & System.Security.SecurityElement.Escape(Title_url) & "' ")
        sBuilder.AppendLine(" screenshot = '" & System.Security.SecurityElement.Escape(Screenshot) & "' ")
        sBuilder.AppendLine(" thumbnail = '" & System.Security.SecurityElement.Escape(Thumbnail) & "' ")
        sBuilder.AppendLine(" width = '" & System.Security.SecurityElement.Escape(Width) & "' ")
        sBuilder.AppendLine(" height = '" & System.Security.SecurityElement.Escape(Height) & "' ")
        sBuilder.AppendLine(" description = '" & System.Security.SecurityElement.Escape(Description) & "' ")
        ' Concatenating a Boolean writes "True" or "False", which ImportWidget's Boolean
        ' conversion reads back.
        sBuilder.AppendLine(" scrolling = '" & Scrolling & "'> ")
        ' The required features sit inside ModulePrefs before the oAuth block, which is written
        ' even when all its fields are empty.
        If Not String.IsNullOrEmpty(Require) Then sBuilder.AppendLine(Require)
        sBuilder.AppendLine(oAuth.BuildXml)
        sBuilder.AppendLine("</ModulePrefs>")
        Dim sXml As String
        ' UserPref elements go after the closing tag, as siblings inside Module. An item whose
        ' trimmed XML is empty is skipped; otherwise BuildXml is called a second time and that
        ' untrimmed text is written.
        For Each item As UserPref In Me.UserPrefs
            sXml = item.BuildXml.Trim
            If Not String.IsNullOrEmpty(sXml) Then
                sBuilder.AppendLine(item.BuildXml)
            End If
        Next

        Return sBuilder.ToString
    End Function


    <System.ComponentModel.Browsable(False)> _
    Public Property IsDirty() As Boolean
        Get
            Return _IsDirty
        End Get
        Set(ByVal value As Boolean)
            _IsDirty = value
            ' Only setting the flag reaches the widget; clearing it leaves the widget as it is.
            If value Then SetDirty()
        End Set
    End Property
    Protected ReadOnly Property Parent() As Object
        Get
            Return _Parent
        End Get
    End Property
    ''' <summary>
    ''' The same ParentObject goes to oAuth, so oAuth's edits reach the Widget directly instead of
    ''' passing through this object.
    ''' </summary>
    Public Sub SetParent(ByVal ParentObject As Object)
        _Parent = ParentObject
        ' oAuth edits reach the same widget.
        _oAuth.SetParent(ParentObject)
    End Sub
    <System.ComponentModel.Description("Category of the Widget")> _
    <System.ComponentModel.Category("Google")> _
    Public Property Category2() As enumGoogleCategorys
        Get
            Return _category2
        End Get
        Set(ByVal value As enumGoogleCategorys)
            _category2 = value
            ' Like every setter here, it stores the value and then calls SetDirty, so the widget
            ' is marked even when the value is unchanged.
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Category("Author")> _
    <System.ComponentModel.Description("Author of the Widget")> _
    Public Property Author() As String
        Get
            Return _author
        End Get
        Set(ByVal value As String)
            _author = value
            SetDirty()
        End Set
    End Property

    <System.ComponentModel.Category("Author")> _
    <System.ComponentModel.Description("Author Affiliation")> _
    Public Property Author_affiliation() As String
        Get
            Return _author_affiliation
        End Get
        Set(ByVal value As String)
            _author_affiliation = value
            SetDirty()
        End Set
    End Property

    <System.ComponentModel.Category("Author")> _
    <System.ComponentModel.Description("Email Address of the Author")> _
    Public Property Author_email() As String
        Get
            Return _author_email
        End Get
        Set(ByVal value As String)
            _author_email = value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Category("Author")> _
    <System.ComponentModel.Description("Location of the Author")> _
    Public Property Author_location() As String
        Get
            Return _author_location
        End Get
        Set(ByVal value As String)
            _author_location = value
            SetDirty()
        End Set
    End Property


    <System.ComponentModel.Category("Author")> _
    <System.ComponentModel.Description("Link to Author Website")> _
    Public Property Author_link() As String
        Get
            Return _author_link
        End Get
        Set(ByVal value As String)
            _author_link = value
            SetDirty()
        End Set
    End Property

    <System.ComponentModel.Category("Author")> _
    <System.ComponentModel.Description("Photo of the Author")> _
    Public Property Author_photo() As String
        Get
            Return _author_photo
        End Get
        Set(ByVal value As String)
            _author_photo = value
            SetDirty()
        End Set
    End Property

    <System.ComponentModel.Category("Google")> _
    <System.ComponentModel.Description("Widget Title in Directory")> _
    Public Property Directory_title() As String
        Get
            Return _directory_title
        End Get
        Set(ByVal value As String)
            _directory_title = value
            SetDirty()
        End Set
    End Property

    <System.ComponentModel.Category("Widget Settings")> _
   <System.ComponentModel.Description("Show Scroll Bars")> _
    Public Property Scrolling() As Boolean
        Get
            Return _scrolling
        End Get
        Set(ByVal value As Boolean)
            _scrolling = value
            SetDirty()
        End Set
    End Property

    <System.ComponentModel.Category("Widget Info")> _
    <System.ComponentModel.Description("????")> _
    Public Property Title_url() As String
        Get
            Return _title_url
        End Get
        Set(ByVal value As String)
            _title_url = value
            SetDirty()
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.Category("Widget Settings")> _
    <System.ComponentModel.Description("Collection of User Prefs")> _
    Public Property UserPrefs() As UserPrefs
        Get
            Return _UserPrefs
        End Get
        Set(ByVal value As UserPrefs)
            ' A replacement collection is not linked to this object with SetParent, unlike the one
            ' from the constructor.
            _UserPrefs = value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Browsable(False)> _
   <System.ComponentModel.Category("Widget Settings")> _
   <System.ComponentModel.Description("oAuth Settings")> _
    Public Property oAuth() As oAuth
        Get
            Return _oAuth
        End Get
        Set(ByVal value As oAuth)
            ' A replacement oAuth is not linked to the Widget, so its own edits reach SetDirty
            ' only after SetParent runs again.
            _oAuth = value
            SetDirty()
        End Set
    End Property


    <System.ComponentModel.Description("Category of the Widget")> _
    <System.ComponentModel.Category("Google")> _
    Public Property Category() As enumGoogleCategorys
        Get
            Return _category
        End Get
        Set(ByVal value As enumGoogleCategorys)
            _category = value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Category("Widget Info")> _
    <System.ComponentModel.Description("Widget Description")> _
    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            _description = value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Category("Widget Settings")> _
    <System.ComponentModel.Description("Height of the Widget")> _
    Public Property Height() As String
        Get
            Return _height
        End Get
        Set(ByVal value As String)
            _height = value
            SetDirty()
        End Set
    End Property

    <System.ComponentModel.Category("Widget Settings")> _
    <System.ComponentModel.Description("?????")> _
    Public Property Render_inline() As String
        Get
            Return _render_inline
        End Get
        Set(ByVal value As String)
            _render_inline = value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Category("Widget Settings")> _
    <System.ComponentModel.Description("?????")> _
    Public Property Scaling() As Boolean
        Get
            Return _scaling
        End Get
        Set(ByVal value As Boolean)
            _scaling = value
            SetDirty()
        End Set
    End Property


    <System.ComponentModel.Category("Google")> _
    <System.ComponentModel.Description("Screenshot Url of the Widget")> _
    Public Property Screenshot() As String
        Get
            Return _screenshot
        End Get
        Set(ByVal value As String)
            _screenshot = value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Category("Google")> _
    <System.ComponentModel.Description("Thumbnail Url of the Widget")> _
    Public Property Thumbnail() As String
        Get
            Return _thumbnail
        End Get
        Set(ByVal value As String)
            _thumbnail = value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Category("Widget Info")> _
    <System.ComponentModel.Description("Title of the Widget")> _
    Public Property Title() As String
        Get
            Return _title
        End Get
        Set(ByVal value As String)
            _title = value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Category("Widget Settings")> _
    <System.ComponentModel.Description("Width of the Widget")> _
    Public Property Width() As String
        Get
            Return _width
        End Get
        Set(ByVal value As String)
            _width = value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ObjectName() As String Implements GoogleWidgetEditor.IObjectName.ObjectName
        Get
            ' A fixed name, whereas the other types here take their ObjectName from a field.
            Return "ModulePrefs"
        End Get
    End Property
End Class
''' <summary>
''' Holds the service settings that ModulePrefs.BuildXml writes as an oAuth block. Its setters mark
''' the Widget it was linked to by ModulePrefs.SetParent; with no link they do nothing.
''' </summary>
Public Class oAuth
    Implements GoogleWidgetEditor.IObjectName
    Private _ServiceName As String = String.Empty
    Private _Access_Url As String = String.Empty
    ''' <summary>
    ''' Both methods start as Get, which BuildXml writes as "GET".
    ''' </summary>
    Private _Access_Method As EnumMethod = EnumMethod.Get

    Private _Request_Url As String = String.Empty
    Private _Request_Method As EnumMethod = EnumMethod.Get

    Private _Authorization_Url As String = String.Empty
    Private _Authorization_callback As String = String.Empty

    ''' <summary>
    ''' Typed Widget, so SetParent must be given a Widget.
    ''' </summary>
    Private _Parent As Widget

    Protected ReadOnly Property Parent() As Object
        Get
            Return _Parent
        End Get
    End Property
    Public Sub SetParent(ByVal ParentObject As Object)
        _Parent = ParentObject
    End Sub
    <System.ComponentModel.Description("Service Name")> _
   <System.ComponentModel.Category("Misc")> _
   <System.ComponentModel.Browsable(True)> _
    Public Property ServiceName() As String
        Get
            Return _ServiceName
        End Get
        Set(ByVal value As String)
            _ServiceName = value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Category("Misc")> _
    <System.ComponentModel.Description("Access Url")> _
    Public Property Access_Url() As String
        Get
            Return _Access_Url
        End Get
        Set(ByVal value As String)
            _Access_Url = value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Description("Access Method")> _
   <System.ComponentModel.Category("Misc")> _
    Public Property Access_Method() As EnumMethod
        Get
            Return _Access_Method
        End Get
        Set(ByVal value As EnumMethod)
            _Access_Method = value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Description("Request Url")> _
  <System.ComponentModel.Category("Misc")> _
    Public Property Request_Url() As String
        Get
            Return _Request_Url
        End Get
        Set(ByVal value As String)
            _Request_Url = value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Category("Misc")> _
    <System.ComponentModel.Description("Request Method")> _
    Public Property Request_Method() As EnumMethod
        Get
            Return _Request_Method
        End Get
        Set(ByVal value As EnumMethod)
            _Request_Method = value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Category("Misc")> _
    <System.ComponentModel.Description("Authorization Callback")> _
    Public Property Authorization_callback() As String
        Get
            Return _Authorization_callback
        End Get
        Set(ByVal value As String)
            _Authorization_callback = value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Category("Misc")> _
    <System.ComponentModel.Description("Authorization Url")> _
    Public Property Authorization_Url() As String
        Get
            Return _Authorization_Url
        End Get
        Set(ByVal value As String)
            _Authorization_Url = value
            SetDirty()
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ObjectName() As String Implements GoogleWidgetEditor.IObjectName.ObjectName
        Get
            ' The service name, empty until one is set.
            Return _ServiceName
        End Get
    End Property
    Public Sub New()
        MyBase.New()

    End Sub


    Public Enum EnumMethod
        [Get] = 0
        Post = 1
    End Enum

    Public Sub SetDirty()
        If Parent Is Nothing Then Exit Sub
        ' Late-bound call to the Widget's SetDirty, since Parent is typed Object.
        Parent.SetDirty()
    End Sub
    ''' <summary>
    ''' Returns the XML as an Object holding a string, as no return type is declared. Values are
    ''' double-quoted and escaped, and method names are upper-cased, so Post becomes "POST".
    ''' </summary>
    Public Function BuildXml()
        Dim sBuilder As New System.Text.StringBuilder
        sBuilder.AppendLine("<oAuth>")
        sBuilder.AppendLine("<Service name=""" & System.Security.SecurityElement.Escape(ServiceName) & """>")
        sBuilder.AppendLine(" <Access url=""" & System.Security.SecurityElement.Escape(Access_Url) & """ method=""" & Access_Method.ToString.ToUpper & """ />")
        sBuilder.AppendLine(" <Request url=""" & System.Security.SecurityElement.Escape(Request_Url) & """ method=""" & Request_Method.ToString.ToUpper & """ />")
        ' The callback is joined with a fixed "?oauth_callback=" before escaping and is not
        ' URL-encoded: Authorization_Url "auth" with callback "a&b" gives
        ' url="auth?oauth_callback=a&amp;b", and with both empty the attribute is
        ' "?oauth_callback=".
        sBuilder.AppendLine("<Authorization url=""" & System.Security.SecurityElement.Escape(Authorization_Url & "?oauth_callback=" & Authorization_callback) & """ /> ")
        sBuilder.AppendLine("</Service>")
        sBuilder.AppendLine("</oAuth>")
        Return sBuilder.ToString
    End Function
End Class
''' <summary>
''' Describes one required feature; its setters forward SetDirty to the RequireLibs given in
''' SetParent, and BuildXml writes one Require element.
''' </summary>
Public Class Require
    Implements IObjectName

    Private _feature As String = String.Empty
    Private _Optional As Boolean = False
    ''' <summary>
    ''' Typed RequireLibs, so SetParent must be given one.
    ''' </summary>
    Private _Parent As RequireLibs = Nothing

    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Setting Feature here calls SetDirty, but no parent is linked yet, so nothing is marked.
    ''' </summary>
    Public Sub New(ByVal feature As String)
        MyBase.New()
        Me.Feature = feature
    End Sub
    Public Sub New(ByVal feature As String, ByVal [Optional] As Boolean)
        MyBase.New()
        Me.Feature = feature
        Me.Optional = [Optional]
    End Sub

    Protected ReadOnly Property Parent() As Object
        Get
            Return _Parent
        End Get
    End Property
    Public Sub SetParent(ByVal ParentObject As Object)
        _Parent = ParentObject
    End Sub


    <System.ComponentModel.Category("Misc")> _
    <System.ComponentModel.TypeConverter(GetType(RequireList))> _
      <System.ComponentModel.DefaultValue("")> _
    <System.ComponentModel.Description("Select a state from the list")> _
    Public Property Feature() As String
        Get
            Return _feature
        End Get
        Set(ByVal value As String)
            _feature = value
            SetDirty()
        End Set
    End Property
    <System.ComponentModel.Category("Misc")> _
        <System.ComponentModel.Description("Is this require lib optional")> _
    Public Property [Optional]() As Boolean
        Get
            Return _Optional
        End Get
        Set(ByVal value As Boolean)
            _Optional = value
            SetDirty()
        End Set
    End Property


    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ObjectName() As String Implements GoogleWidgetEditor.IObjectName.ObjectName
        Get
            Return _feature
        End Get
    End Property
    ''' <summary>
    ''' The feature goes in verbatim inside single quotes, so it must hold no quote or markup
    ''' characters. optional='true' is written only when Optional is True; False leaves the
    ''' attribute out, so feature x marked optional gives &lt;Require feature='x'
    ''' optional='true'/&gt;.
    ''' </summary>
    Public Function BuildXml() As String
        Dim sBuilder As New System.Text.StringBuilder
        If [Optional] Then
            sBuilder.AppendLine("<Require feature='" & _feature & "' optional='true'/>")
        Else
            sBuilder.AppendLine("<Require feature='" & _feature & "'/>")
        End If
        Return sBuilder.ToString
    End Function

    Public Sub SetDirty()
        If Parent Is Nothing Then Exit Sub
        ' Resolved at run time, since Parent is typed Object.
        Parent.SetDirty()
    End Sub


End Class
