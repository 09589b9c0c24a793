''' <summary>
''' Windows Forms WebBrowser subclass that adds no members of its own.
''' </summary>
Public Class WebBrowser
    Inherits System.Windows.Forms.WebBrowser
End Class
