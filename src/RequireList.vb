' Gives a property grid a closed drop-down of names read from Data\Require\Require.xml under the
' application folder, reloading the file on every request.
Imports System.ComponentModel
Imports System.Xml

Public Class RequireList
    Inherits StringConverter
    Private _List As String

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection

        Return New TypeConverter.StandardValuesCollection(Me.GetList("Require"))

    End Function
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean

        ' Tells the grid that a list exists; the exclusive override below then limits the value to
        ' those entries.
        Return True

    End Function
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean

        Return True

    End Function
    Private Function GetList(ByVal List As String) As String()
        Dim strlist As String
        Dim nd As XmlNode = Nothing
        Dim Xml As New XmlDocument
        Dim nds As XmlNodeList

        Xml.Load(My.Application.Info.DirectoryPath & "\Data\" & List & "\" & List & ".xml")
        nds = Xml.GetElementsByTagName("Name")
        strlist = ""
        For Each nd In nds
            ' An empty first text leaves strlist empty, so the next name starts the list with no
            ' leading comma: "" followed by "A" gives just "A".
            If strlist = "" Then
                strlist = nd.InnerText
            Else
                strlist &= "," & nd.InnerText
            End If
        Next
        Return strlist.Split(",")
    End Function

End Class
