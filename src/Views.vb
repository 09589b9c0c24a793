' Supplies the fixed list of view names shown as a drop-down for Content.ViewType in the property
' grid. The names are read from an XML file on each request for standard values.
Imports System.Xml
Public Class Views
    Inherits System.ComponentModel.StringConverter
    Private _List As String

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Return New StandardValuesCollection(GetList("Views"))
    End Function

    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' True limits the grid to the listed values only.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Private Function GetList(ByVal List As String) As String()
        Dim docDetail As XmlDocument
        Dim xmlNodeElements As XmlNodeList
        Dim nodeItem As XmlNode = Nothing
        docDetail = New XmlDocument()
        docDetail.XmlResolver = Nothing
        ' The path is the application folder, then Data, then List twice, so "Views" gives
        ' Data\Views\Views.xml.
        docDetail.Load(My.Application.Info.DirectoryPath & "\Data\" & List & "\" & List & ".xml")
        ' Every Name element at any depth counts. The names are joined with commas and split
        ' again, so Home and Canvas give {"Home", "Canvas"}, and a name containing a comma becomes
        ' two entries.
        xmlNodeElements = docDetail.GetElementsByTagName("Name")
        Dim temp As String = ""
        For Each nodeItem In xmlNodeElements
            If temp = "" Then
                temp = nodeItem.InnerText
            Else
                temp = temp + "," + nodeItem.InnerText
            End If
        Next

        Return temp.Split(","c)
    End Function
End Class
