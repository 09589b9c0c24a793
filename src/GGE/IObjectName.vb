Namespace GGE
''' <summary>
''' An editor item that knows its parent, so a dirty flag can be passed up the chain.
''' </summary>
Public Interface IObjectName
    ReadOnly Property Parent() As Object
    ReadOnly Property ObjectName() As String
    Sub SetDirty()
    Sub SetParent(ByVal ParentObject As Object)
End Interface
End Namespace
