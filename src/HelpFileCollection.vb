' Loads help entries from an XML file into a collection keyed by the upper-cased HelpKey, so that
' GetUrl can look up an entry's Url.
Imports System.Xml

Public Class HelpFileCollection
    Inherits System.Collections.ObjectModel.KeyedCollection(Of String, HelpList)
    Protected Overrides Function GetKeyForItem(ByVal item As HelpList) As String
        Return item.HelpKey.ToUpper

    End Function
    Public Function GetUrl(ByVal Key As String) As String
        ' Keys are stored upper-cased and compared case-sensitively, so the caller must pass upper
        ' case. An entry "Intro" is found by "INTRO", but "Intro" throws KeyNotFoundException.
        Return Me(Key).Url
    End Function
    Public Sub LoadList(Optional ByVal Path As String = "")
        Dim xmlNodes As XmlNodeList
        Dim nd As XmlNode = Nothing
        Dim xmlDoc As XmlDocument
        Dim h As HelpList
        xmlDoc = New XmlDocument

        If Path = "" Then
            xmlDoc.Load(My.Application.Info.DirectoryPath & "\Data\Help\Help.xml")
        Else
            xmlDoc.Load(Path)
        End If


        xmlNodes = xmlDoc.GetElementsByTagName("Help")

        ' The list is cleared only after the file has loaded, so a failed load keeps the old
        ' entries. Each Help element must contain HelpKey, IsLocal, Description and Url; Cat is
        ' optional.
        Me.ClearItems()
        '//define the help file
        For Each nd In xmlNodes
            h = New HelpList
            h.HelpKey = nd.Item("HelpKey").InnerText
            If nd.Item("IsLocal").InnerText.ToUpper = "TRUE" Then h.IsLocal = True
            If nd.Item("Cat") IsNot Nothing Then h.Category = nd.Item("Cat").InnerText

            h.Description = nd.Item("Description").InnerText
            h.Url = nd.Item("Url").InnerText
            Me.Add(h)
        Next
    End Sub
End Class
