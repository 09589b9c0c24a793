''' <summary>
''' Loads an XML file and keeps its root element as the current node. GetCurrentLevel returns the
''' Name attribute of each child of that node, in document order, or an empty array when there are
''' none. Load must be called first.
''' </summary>
Public Class ClassJavaList
    Private m_xmld As Xml.XmlDocument
    Private m_nodelist As Xml.XmlNodeList
    Private CurrNode As Xml.XmlNode = Nothing

    Public Sub New()

    End Sub
    Public Sub Load(ByVal FileName As String)
        m_xmld = New Xml.XmlDocument()
        m_xmld.Load(FileName)
        CurrNode = m_xmld.DocumentElement

    End Sub

    Public Function GetCurrentLevel() As String()
        Dim list As ArrayList = New ArrayList
        Dim res() As String
        Dim nd As Xml.XmlNode
        For Each nd In CurrNode.ChildNodes
            list.Add(nd.Attributes("Name").Value)
        Next
        ReDim res(list.Count - 1)
        For i As Integer = 0 To list.Count - 1
            res(i) = CStr(list(i))
        Next
        Return res
    End Function
End Class
