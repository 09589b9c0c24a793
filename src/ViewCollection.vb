''' <summary>
''' Collection of Content blocks, one per view, that joins their XML into one string.
''' </summary>
Public Class ViewCollection
    Inherits GGE.BaseCollection(Of Content)

    Overloads Sub Add(ByVal Title As String, ByVal Description As String, ByVal ViewType As Content.enumViewType)
        MyBase.Add(New Content(Title, Description, ViewType))
    End Sub

    ''' <summary>
    ''' The enum name becomes the ViewType, so Profile gives "Profile". Name and Description stay
    ''' empty.
    ''' </summary>
    Overloads Sub Add(ByVal ViewType As Content.enumViewType)
        MyBase.Add(New Content(ViewType.ToString()))
    End Sub
    Overloads Sub Add(ByVal oContent As Content)
        MyBase.Add(oContent)
    End Sub
    ''' <summary>
    ''' Sub Xml Build
    ''' </summary>
    ''' <returns>String Xml</returns>
    Overloads Function BuildXml(Optional ByVal BuildView As String = "") As String
        Dim temp As New Text.StringBuilder

        For Each item As Content In Me
            ' With no BuildView, the XML of each item is appended in collection order. Otherwise
            ' ViewType is compared without regard to case, and only the first match is returned.
            ' For example, "canvas" with views Home and Canvas gives just the Canvas block. If
            ' nothing matches, the result is an empty string.
            If BuildView = "" Then
                Dim tempV As String = item.BuildXml
                If Not String.IsNullOrEmpty(tempV) Then
                    temp.AppendLine(item.BuildXml)
                End If

            ElseIf BuildView.ToUpper = item.ViewType.ToUpper Then
                Dim tempV As String = item.BuildXml
                If Not String.IsNullOrEmpty(tempV) Then
                    temp.AppendLine(item.BuildXml)
                End If

                Return temp.ToString
            End If

        Next
        Return temp.ToString
    End Function

#Region "Base"


    Overrides ReadOnly Property ObjectName() As String
        Get
            Return "Content"
        End Get
    End Property
#End Region

End Class
