''' <summary>
''' Fills HelpSystem1 with help items once it raises its Load event.
''' </summary>
Public Class frmHelp

    Private Sub HelpSystem1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpSystem1.Load
        ' Both paths sit under the application's directory: the Data folder and its Help\Help.xml
        ' file.
        Me.HelpSystem1.LoadItems(My.Application.Info.DirectoryPath & "\Data\", My.Application.Info.DirectoryPath & "\Data\Help\Help.xml")
    End Sub
End Class
