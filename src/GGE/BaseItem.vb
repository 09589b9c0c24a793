' Base for single GGE objects, mirroring BaseCollection. A parent set through SetParent receives
' each SetDirty call, Save serializes the object to a file, and ObjectName and BuildXml stay empty
' until a derived class overrides them.
Imports System.Xml.Serialization
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Namespace GGE
Public Class BaseItem
    Implements IObjectName


    Private _Parent As Object = Nothing
    Private _IsDirty As Boolean = False




    <System.ComponentModel.Description("Is this item or its childern dirty"), System.ComponentModel.Category("Misc"), System.ComponentModel.Browsable(False)> _
    Public Property IsDirty() As Boolean
        Get
            Return _IsDirty
        End Get
        Set(ByVal value As Boolean)
            _IsDirty = value
        End Set
    End Property
    ''' <summary>
    ''' This member is Protected, so code outside the class hierarchy reaches it only through the
    ''' IObjectName interface.
    ''' </summary>
    Protected ReadOnly Property Parent() As Object Implements IObjectName.Parent
        Get
            Return _Parent
        End Get
    End Property
    <System.ComponentModel.Browsable(False)> _
   Public Overridable ReadOnly Property ObjectName() As String Implements IObjectName.ObjectName
        Get
            Return ""
        End Get

    End Property
    Public Sub SetDirty() Implements IObjectName.SetDirty
        ' The call is forwarded to the parent by late binding, so any parent must expose a
        ' SetDirty method. An item with no parent does nothing, and IsDirty is not set here.
        If Me.Parent IsNot Nothing Then
            Me.Parent.SetDirty()
        End If
    End Sub
    Public Overridable Sub SetParent(ByVal ParentObject As Object) Implements IObjectName.SetParent
        _Parent = ParentObject

    End Sub
    Public Sub Save(ByVal filename As String)
        ' The serializer is built for the runtime type of the instance, so derived items are written.
        Dim s As New XmlSerializer(Me.GetType())
        Dim sw As New StringWriter()
        s.Serialize(sw, Me)
        ' Passing False for append overwrites any existing file.
        My.Computer.FileSystem.WriteAllText(filename, sw.ToString, False, System.Text.Encoding.Unicode)

    End Sub

    Public Overridable Function BuildXml() As String
        Return ""
    End Function

End Class
End Namespace
