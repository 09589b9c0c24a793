''' <summary>
''' Freezes and releases the drawing of one window. Only one window can be locked at a time, and
''' LockWindowUpdate(0) releases it.
''' </summary>
Public Module ModWindowUpdate
    Public Declare Function LockWindowUpdate Lib "user32" (ByVal hWndLock As IntPtr) As Boolean
End Module
