''' <summary>
''' An empty form class: it declares no fields, methods or event handlers here.
''' </summary>
Public Class frmExtractData

End Class
