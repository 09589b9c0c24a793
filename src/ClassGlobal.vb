' Holds the application-wide settings objects and loads the FTP settings from an XML file through
' XmlSerializer.
Imports System.IO
Imports System.Xml.Serialization
Public Class ClassGlobal
    ''' <summary>
    ''' Each field starts with a fresh instance, so the getters return an object, not Nothing, until
    ''' a setter replaces it.
    ''' </summary>
    Private _FTPSettings As New ClassFTPSettings
    Private _Help As New HelpFileCollection
    Private _Java As New ClassJavaList

    ''' <summary>
    ''' If no file exists at the path, the settings reset to a new default instance. A file that
    ''' does not deserialize as ClassFTPSettings makes Deserialize throw instead.
    ''' </summary>
    Public Sub loadFTPSettings(ByVal filename As String)
        If My.Computer.FileSystem.FileExists(filename) Then
            Dim xml As String = My.Computer.FileSystem.ReadAllText(filename)
            Dim xSerializer As New XmlSerializer(GetType(ClassFTPSettings))
            Dim xStringReader As New StringReader(xml)
            Me.FTPSettings = CType(xSerializer.Deserialize(xStringReader), ClassFTPSettings)
        Else
            Me.FTPSettings = New ClassFTPSettings
        End If
    End Sub

    Public Property FTPSettings() As ClassFTPSettings
        Get
            Return _FTPSettings
        End Get
        Set(ByVal value As ClassFTPSettings)
            _FTPSettings = value
        End Set
    End Property

    Public Property JavaList() As ClassJavaList
        Get
            Return _Java
        End Get
        Set(ByVal value As ClassJavaList)
            _Java = value
        End Set
    End Property

    Public Property Help() As HelpFileCollection
        Get
            Return _Help
        End Get
        Set(ByVal value As HelpFileCollection)
            _Help = value
        End Set
    End Property
End Class
