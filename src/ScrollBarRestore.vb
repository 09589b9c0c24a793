''' <summary>
''' Keeps a rich edit box's scroll position by its window handle, so it can be put back after the
''' box's text is replaced.
''' </summary>
Public Class ScrollBarRestore
    Private Const EM_GETSCROLLPOS As Integer = &H400 + 221
    Private Const EM_SETSCROLLPOS As Integer = &H400 + 222
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Point) As Integer
    Private _Position As Point

    Public Sub GetScroll(ByVal hWnd As IntPtr)
        SendMessage(hWnd, EM_GETSCROLLPOS, 0, _Position)
    End Sub

    Public Sub SetScroll(ByVal hWnd As IntPtr)
        SendMessage(hWnd, EM_SETSCROLLPOS, 0, _Position)
    End Sub
End Class
