' Stand-in for the outside MPTools library (not served by any registry): only the member the
' editor calls, written from its caller in Widget.FindReplaceTags.
Namespace Strings
    Public Class TagExtractor
        ''' <summary>
        ''' Returns the names written between StartMarker and EndMarker, in the order they appear,
        ''' e.g. "a &lt;%x%&gt; b" with "&lt;%" and "%&gt;" gives {"x"}. With Distinct each name is
        ''' given once. A start marker with no end marker after it is not a tag.
        ''' </summary>
        Public Function ExtractTags(ByVal Text As String, ByVal StartMarker As String, ByVal EndMarker As String, ByVal Distinct As Boolean) As String()
            Dim Tags As New System.Collections.Generic.List(Of String)
            Dim Pos As Integer = Text.IndexOf(StartMarker, StringComparison.Ordinal)
            While Pos >= 0
                Dim NameStart As Integer = Pos + StartMarker.Length
                Dim NameEnd As Integer = Text.IndexOf(EndMarker, NameStart, StringComparison.Ordinal)
                If NameEnd < 0 Then Exit While
                Dim Name As String = Text.Substring(NameStart, NameEnd - NameStart)
                If Not (Distinct AndAlso Tags.Contains(Name)) Then Tags.Add(Name)
                Pos = Text.IndexOf(StartMarker, NameEnd + EndMarker.Length, StringComparison.Ordinal)
            End While
            Return Tags.ToArray()
        End Function
    End Class
End Namespace
