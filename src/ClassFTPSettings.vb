' Holds named FTP connection profiles and writes them out as XML. ClassFTPSetting is a plain
' property bag whose Category and Description attributes group and label each field in a property
' grid. ClassFTPSettings keeps the profiles in a collection keyed by profile Name, so each name
' may appear only once and lookups by name go through the key. Save hands the whole collection to
' XmlSerializer, which reads the public properties of every profile.
Imports System.Xml.Serialization

Public Class ClassFTPSetting
    Private _host As String
    Private _name As String
    Private _userName As String
    Private _password As String
    Private _port As Integer
    Private _remotePath As String
    Private _passive As Boolean
    Private _externalHost As String

    <System.ComponentModel.Description("Host Address for FTP server"), System.ComponentModel.Category("FTP")> _
    Public Property Host() As String
        Get
            Return _host
        End Get
        Set(ByVal value As String)
            _host = value
        End Set
    End Property
    <System.ComponentModel.Category("FTP"), System.ComponentModel.Description("External Address To Access The File")> _
     Public Property ExternalHost() As String
        Get
            Return _externalHost
        End Get
        Set(ByVal value As String)
            _externalHost = value
        End Set
    End Property
    <System.ComponentModel.Description("Name for these settings"), System.ComponentModel.Category("FTP")> _
    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
        End Set
    End Property
    <System.ComponentModel.Category("FTP"), System.ComponentModel.Description("Use Passive Mode")> _
    Public Property Passive() As Boolean
        Get
            Return _passive
        End Get
        Set(ByVal value As Boolean)
            _passive = value
        End Set
    End Property
    <System.ComponentModel.Description("Password For FTP Account"), System.ComponentModel.Category("FTP")> _
    Public Property Password() As String
        Get
            Return _password
        End Get
        Set(ByVal value As String)
            _password = value
        End Set
    End Property
    <System.ComponentModel.Description("Port For FTP Account"), System.ComponentModel.Category("FTP")> _
    Public Property Port() As Integer
        Get
            Return _port
        End Get
        Set(ByVal value As Integer)
            _port = value
        End Set
    End Property
    <System.ComponentModel.Category("FTP"), System.ComponentModel.Description("Remote Path For FTP Account")> _
    Public Property RemotePath() As String
        Get
            Return _remotePath
        End Get
        Set(ByVal value As String)
            _remotePath = value
        End Set
    End Property
    <System.ComponentModel.Description("Username For FTP Account"), System.ComponentModel.Category("FTP")> _
    Public Property UserName() As String
        Get
            Return _userName
        End Get
        Set(ByVal value As String)
            _userName = value
        End Set
    End Property
    ''' <summary>
    ''' XmlSerializer needs a public parameterless constructor to rebuild profiles when reading XML,
    ''' so this one is kept even though it sets nothing; the fields then start as Nothing, 0 and
    ''' False.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Omitted arguments fall back to the defaults, so New("Main", "host", "user") gives Port 21,
    ''' Passive False and empty Password, RemotePath and ExternalHost.
    ''' </summary>
    Public Sub New(ByVal Name As String, ByVal Host As String, ByVal UserName As String, Optional ByVal Password As String = "", Optional ByVal Port As Integer = 21, Optional ByVal RemotePath As String = "", Optional ByVal Passive As Boolean = False, Optional ByVal ExternalHost As String = "")
        Me.Name = Name
        Me.Host = Host
        Me.UserName = UserName
        Me.Password = Password
        Me.Passive = Passive
        Me.Port = Port
        Me.RemotePath = RemotePath
        Me.ExternalHost = ExternalHost
    End Sub


End Class
Public Class ClassFTPSettings
    Inherits System.Collections.ObjectModel.KeyedCollection(Of String, ClassFTPSetting)

    ''' <summary>
    ''' The profile is filled in before it is added because the collection reads the key from Name
    ''' at insertion; adding a second profile with a Name that is already present throws
    ''' ArgumentException and leaves the collection unchanged.
    ''' </summary>
    Public Overloads Sub Add(ByVal Name As String, ByVal Host As String, ByVal UserName As String, Optional ByVal Password As String = "", Optional ByVal Port As Integer = 21, Optional ByVal RemotePath As String = "", Optional ByVal Passive As Boolean = False, Optional ByVal ExternalHost As String = "")
        Dim p As New ClassFTPSetting
        p.Name = Name
        p.Host = Host
        p.UserName = UserName
        p.Password = Password
        p.Passive = Passive
        p.Port = Port
        p.RemotePath = RemotePath
        p.ExternalHost = ExternalHost
        MyBase.Add(p)
    End Sub

    ''' <summary>
    ''' Writes every profile as XML, in UTF-16 as its declaration says. An existing file is
    ''' overwritten, not appended to.
    ''' </summary>
    Public Sub Save(ByVal filename As String)
        ' The serializer is built for the collection type, so it writes each contained profile as
        ' a child element, in list order.
        Dim s As New XmlSerializer(GetType(ClassFTPSettings))
        Dim sw As New System.IO.StringWriter()
        s.Serialize(sw, Me)
        My.Computer.FileSystem.WriteAllText(filename, sw.ToString(), False, System.Text.Encoding.Unicode)

    End Sub

    ''' <summary>
    ''' The key is taken once, when an item is inserted; changing a profile's Name afterwards leaves
    ''' it filed under its old key, so a lookup by the new name fails.
    ''' </summary>
    Protected Overrides Function GetKeyForItem(ByVal item As ClassFTPSetting) As String
        Return item.Name
    End Function
End Class
