''' <summary>
''' Shows the given message to the user in a modal message box.
''' </summary>
Public Class ErrorHandler

    Public Shared Sub ShowError(ByVal msg As String)
        MsgBox(msg)
    End Sub
End Class
