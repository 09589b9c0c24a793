' Supplies a property grid with a drop-down of data type names read from
' Data\DataTypes\DataTypes.xml under the application folder, reloading the file each time the
' values are requested.
Imports System.ComponentModel
Imports System.Xml

Public Class DataTypes
    Inherits StringConverter
    Private _List As String

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection

        Return New TypeConverter.StandardValuesCollection(Me.GetList("DataTypes"))

    End Function
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean

        Return True

    End Function
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean

        ' Returning True makes the grid offer the names as a closed list rather than accepting
        ' free text.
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
            If strlist = "" Then
                strlist = nd.InnerText
            Else
                strlist &= "," & nd.InnerText
            End If
        Next
        ' The text of each Name element is joined with commas and then split, so "Int" and "Text"
        ' give {"Int","Text"}. A name that contains a comma becomes two entries, and a file with
        ' no Name elements yields one empty entry.
        Return strlist.Split(",")
    End Function

End Class
