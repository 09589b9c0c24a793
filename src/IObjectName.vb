''' <summary>
''' Gives a model object the name the project tree shows for it.
''' </summary>
Public Interface IObjectName
    ReadOnly Property ObjectName() As String
End Interface
