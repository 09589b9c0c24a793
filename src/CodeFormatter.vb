' Re-breaks a trimmed code string one character at a time. It adds a CRLF after closing braces,
' semicolons, '>', line feeds and the end of a block comment, and it starts each // comment on a
' new line. Text between matching quotes is copied without breaks. Two replace passes then squeeze
' runs of blank lines.
Imports System.Text

Public Class CodeFormatter
    Public Shared Function FormatCode(ByVal Code As String) As String
        Dim c As String = ""
        Dim Rest As String = Code.Trim
        Dim sb As New StringBuilder
        Dim NextLine As Boolean = False
        Dim OpenBrackets As Stack(Of String)
        Dim BreakBlock As Boolean = False
        Dim Quote As String = ""
        Dim Prev As String = ""
        OpenBrackets = New Stack(Of String)
        Dim i As Integer
        For i = 0 To Rest.Length - 1
            c = Rest.Substring(i, 1)
            ' A quote starts the unsplit run, and only the same kind of quote ends it.
            If (c = Chr(34)) Or (c = Chr(39)) Then
                If (BreakBlock = True) Then
                    If c = Quote Then BreakBlock = False
                Else
                    BreakBlock = True
                    Quote = c
                End If
            End If
            ' Inside quotes NextLine stays False, so each character is appended as it is.
            If (BreakBlock = False) Then
                Select Case c
                    Case "<", "(", "{"
                        NextLine = False
                        OpenBrackets.Push(c)
                    Case ")"
                        If OpenBrackets.Count > 0 Then OpenBrackets.Pop()
                        NextLine = False
                    Case ">", "}"
                        NextLine = True
                        If OpenBrackets.Count > 0 Then OpenBrackets.Pop()
                    Case Else
                End Select
                Select Case (Prev & c)
                    Case "/*"
                        NextLine = False
                        OpenBrackets.Push(c)
                    Case "*/"
                        NextLine = True
                        If OpenBrackets.Count > 0 Then OpenBrackets.Pop()
                    Case "//"
                        NextLine = False
                        ' Takes back the first slash, which was already appended, and adds it
                        ' again after a CRLF. For "a;//b" this gives "a;" CRLF CRLF "//b", and the
                        ' double CRLF is collapsed at the end into one.
                        sb.Remove(sb.Length - 1, 1)
                        sb.Append(vbCrLf & "/")
                    Case Else
                End Select
                Select Case c
                    Case "}", ";", vbCrLf, vbLf, vbCrLf
                        NextLine = True
                    Case Else
                End Select
            End If
            If NextLine Then
                sb.Append(c & vbCrLf)
            Else
                sb.Append(c)
            End If
            Prev = c
            ' NextLine is reset after each character, so a break never carries over to the next
            ' one.
            NextLine = False
        Next
        Dim R As String = sb.ToString
        ' Replace does not overlap its matches, so each pass halves a run: four CRLFs become two
        ' and then one, while five end as two.
        R = R.Replace(vbCrLf & vbCrLf, vbCrLf)
        R = R.Replace(vbCrLf & vbCrLf, vbCrLf)
        Return R
    End Function
End Class
