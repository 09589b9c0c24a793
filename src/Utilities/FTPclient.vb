Namespace Utilities.FTP
    ''' <summary>
    ''' Sends files to one FTP server. Host is the server's address, with ":port" when it is not 21.
    ''' </summary>
    Public Class FTPclient
        Private _Host As String
        Private _UserName As String
        Private _Password As String

        Public Sub New(ByVal Host As String, ByVal UserName As String, ByVal Password As String)
            _Host = Host
            _UserName = UserName
            _Password = Password
        End Sub

        ''' <summary>
        ''' Stores LocalFile on the server as RemoteName, replacing a file of that name. Returns False
        ''' when the server refuses the login or the file.
        ''' </summary>
        Public Function Upload(ByVal LocalFile As String, ByVal RemoteName As String) As Boolean
            Dim Request As Net.FtpWebRequest = CType(Net.WebRequest.Create("ftp://" & _Host & "/" & RemoteName), Net.FtpWebRequest)
            Request.Method = Net.WebRequestMethods.Ftp.UploadFile
            Request.Credentials = New Net.NetworkCredential(_UserName, _Password)
            Dim Data As Byte() = IO.File.ReadAllBytes(LocalFile)
            Try
                Using RequestStream As IO.Stream = Request.GetRequestStream()
                    RequestStream.Write(Data, 0, Data.Length)
                End Using
                Using Response As Net.FtpWebResponse = CType(Request.GetResponse(), Net.FtpWebResponse)
                    Return Response.StatusCode = Net.FtpStatusCode.ClosingData
                End Using
            Catch ex As Net.WebException
                Return False
            End Try
        End Function
    End Class
End Namespace
