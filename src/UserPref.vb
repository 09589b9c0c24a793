' Describes one user preference (name, display name, data type, default value and an optional list
' of choices) and writes it as a UserPref XML element. Each property setter calls SetDirty, which
' reaches the owning UserPrefs only after SetParent has been called, so edits made before that are
' not reported. The Enums collection is told the preference name, and it is kept in step when Name
' changes.
Imports System.ComponentModel
Imports System.Text
Public Class UserPref
    Implements IObjectName
    Private _name As String = String.Empty
    Private _display_name As String = String.Empty
    Private _datatype As String = String.Empty
    Private _default_value As String = String.Empty
    Private _enums As Enums_Collection
    Private _Parent As UserPrefs = Nothing

    ''' <summary>
    ''' The shown code never uses the numeric values; only the member name reaches Datatype.
    ''' </summary>
    Public Enum EnumDataType
        list = 0
        [enum] = 1
        [string] = 2
    End Enum

    Public Sub New(ByVal Name As String, ByVal Display_name As String, ByVal Default_value As String, ByVal Datatype As EnumDataType)
        With Me
            .Name = Name
            .Display_name = Display_name
            .Default_value = Default_value
            .Datatype = Datatype.ToString
        End With
        ' Enums is created after the setters have run, so the Name setter skipped the ParentPref
        ' update, and it is done here instead.
        Enums = New Enums_Collection
        Enums.ParentPref = Me.Name
    End Sub
    Public Sub New()
        ' Enums is also created here, so BuildXml can read Enums.Count without checking for
        ' Nothing.
        Enums = New Enums_Collection
    End Sub
#Region "Parent Support"

    Protected ReadOnly Property Parent() As Object
        Get
            Return _Parent
        End Get
    End Property

    Public Sub SetParent(ByVal ParentObject As Object)
        _Parent = ParentObject
    End Sub
#End Region
#Region "Properties"

    ''' <summary>
    ''' Free text: the enum constructor fills it with a member name, but the setter accepts any
    ''' string.
    ''' </summary>
    <Description("Type of data"), Category("Misc"), TypeConverter(GetType(DataTypes))> _
    Public Property Datatype() As String
        Get
            Return _datatype
        End Get
        Set(ByVal value As String)
            _datatype = value
            SetDirty()
        End Set
    End Property

    <Description("Default Value"), Category("Misc")> _
    Public Property Default_value() As String
        Get
            Return _default_value
        End Get
        Set(ByVal value As String)
            _default_value = value
            SetDirty()
        End Set
    End Property

    <Category("Misc"), Description("The Name to display")> _
   Public Property Display_name() As String
        Get
            Return _display_name
        End Get
        Set(ByVal value As String)
            _display_name = value
            SetDirty()
        End Set
    End Property

    ''' <summary>
    ''' Hidden from property grids. Replacing the collection does not set its ParentPref, unlike the
    ''' constructors and the Name setter.
    ''' </summary>
    <Browsable(False)> _
  Public Property Enums() As Enums_Collection
        Get
            Return _enums
        End Get
        Set(ByVal value As Enums_Collection)
            _enums = value
            SetDirty()
        End Set
    End Property


    <Description("Name"), Category("Misc")> _
   Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
            SetDirty()
            ' Keeps the choices' ParentPref equal to the new name, and is skipped while Enums is
            ' Nothing.
            If Not (Enums Is Nothing) Then
                Enums.ParentPref = Name
            End If
        End Set
    End Property

#End Region

#Region "support functions"
    <Browsable(False)> _
    Public ReadOnly Property ObjectName() As String Implements IObjectName.ObjectName
        Get
            Return Name
        End Get
    End Property
    ''' <summary>
    ''' Parent is typed Object, so the SetDirty call is resolved at run time on the owning
    ''' UserPrefs.
    ''' </summary>
    Public Sub SetDirty()
        If Not (Me.Parent Is Nothing) Then
            Parent.SetDirty()
        End If
    End Sub
    Public Function BuildXml() As String
        Dim Ret As New StringBuilder
        ' With no choices the element closes itself. Otherwise it wraps one EnumValue per choice.
        ' Field values are escaped, so a quote or an ampersand in them keeps the XML well formed.
        If Enums.Count = 0 Then
            '<UserPref name="aNumber" datatype="int" display_name="Number " default_value="54"/>
            Ret.AppendLine("<UserPref name='" & System.Security.SecurityElement.Escape(Name) & "' display_name='" & System.Security.SecurityElement.Escape(Display_name) & "' datatype='" & Datatype & "' default_value='" & System.Security.SecurityElement.Escape(Default_value) & "'/>")
        Else
            '<UserPref display_name="Color selection" name="Color" datatype="enum" default_value="Blue">
            Ret.AppendLine("<UserPref name='" & System.Security.SecurityElement.Escape(Name) & "' display_name='" & System.Security.SecurityElement.Escape(Display_name) & "' datatype='" & Datatype & "' default_value='" & System.Security.SecurityElement.Escape(Default_value) & "'>")

            ' Escape also turns apostrophes into &apos;, which matters because every attribute is
            ' quoted with single quotes: "it's" is written as it&apos;s.
            For Each e As EnumValue In _enums
                Ret.AppendLine("<EnumValue display_value='" & System.Security.SecurityElement.Escape(e.Display_value) & "' value='" & System.Security.SecurityElement.Escape(e.Value) & "'/>")
            Next

            Ret.AppendLine("</UserPref>")
        End If

        Return Ret.ToString
    End Function
#End Region
End Class
