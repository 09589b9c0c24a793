''' <summary>
''' Rebuilds the RTF of an attached RichTextBox so that script sections of HTML-like text are
''' colored: comment lines get color-table entry 1 (green), and keywords and one listed function
''' name get entry 2 (blue). Assigning CodeEdit wires the control's KeyDown event, and each Enter
''' press calls ColorCode. ColorCode walks the lines with two flags (inside a script, inside a block
''' comment), escapes and colors each line, joins them into one RTF document and writes it back. The
''' selection and scroll position are saved before the rewrite and restored after it, which works
''' because only color control words are added and the visible text stays the same.
''' </summary>
Public Class ClassCodeColor

    ''' <summary>
    ''' Typed Object but stored in a WithEvents RichTextBox field, so a value of any other type
    ''' fails the conversion. Assigning a control also attaches the KeyDown handler below, and
    ''' ColorCode needs this to be set first.
    ''' </summary>
    Public Property CodeEdit() As Object
        Get
            Return _CodeEdit
        End Get
        Set(ByVal value As Object)
            _CodeEdit = value
        End Set
    End Property

    Private WithEvents _CodeEdit As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' Color table entry 1 is RGB 0,128,0 and entry 2 is 0,0,255, picked below by \cf1 and \cf2,
    ''' while \cf0 returns to the default color. The body starts in Courier New at 10 points,
    ''' because \fs20 counts half-points.
    ''' </summary>
    Private Function GetRTFHeader()
        Return "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{" & _
                    "\fonttbl{\f0\fmodern\fprq1\fcharset0 Courier New;}" & _
                    "{\f1\fswiss\fcharset0 Arial;}}" & _
                    "{\colortbl ;\red0\green128\blue0;\red0\green0\blue255;\red50\green0\blue255;}" & _
                    "{\*\generator Msftedit 5.41.21.2500;}\viewkind4\uc1\pard\f0\fs20 "
    End Function
    ''' <summary>
    ''' Closes the one group that the header opens.
    ''' </summary>
    Private Function GetRTFFooter()
        Return "}"
    End Function
    Public Sub ColorCode()
        ModWindowUpdate.LockWindowUpdate(_CodeEdit.Handle)
        Dim ColoredCode As String
        Dim CodeStart As Integer = _CodeEdit.SelectionStart
        Dim CodeLength As Integer = _CodeEdit.SelectionLength
        Dim InScript As Boolean = False
        Dim InBlockComment As Boolean = False

        ' Holds one RTF fragment per line, indexed like Lines. With empty text the array is empty,
        ' the loop is skipped, and the box gets only the header and footer.
        Dim ContentArray(_CodeEdit.Lines.Length - 1) As String
        ColoredCode = ""


        Dim ScrollPosition As New ScrollBarRestore
        ScrollPosition.GetScroll(_CodeEdit.Handle)

        ' The flags carry over from line to line, so coloring starts only on the line after an
        ' opening marker. A line that both opens and closes a script tag leaves InScript off.
        For i As Integer = 0 To _CodeEdit.Lines.Length - 1
            If InScript = True Then
                If _CodeEdit.Lines(i).ToString.Trim.StartsWith("//") Or _CodeEdit.Lines(i).ToString.Trim.StartsWith("<!--") Or InBlockComment = True Then
                    If _CodeEdit.Lines(i).ToString.Trim.EndsWith("*/") And InBlockComment = True Or _CodeEdit.Lines(i).ToString.Trim.StartsWith("*/") And InBlockComment = True Then
                        ContentArray(i) = "\cf1 " & EscapeChars(_CodeEdit.Lines(i)) & "\cf0\par"
                        InBlockComment = False
                    Else
                        ContentArray(i) = "\cf1 " & EscapeChars(_CodeEdit.Lines(i)) & "\cf0\par"
                    End If
                ElseIf _CodeEdit.Lines(i).ToString.Trim.StartsWith("/*") And _CodeEdit.Lines(i).ToString.Trim.Contains("*/") = False Then
                    ContentArray(i) = "\cf1 " & EscapeChars(_CodeEdit.Lines(i)) & "\cf0\par"
                    InBlockComment = True
                ElseIf _CodeEdit.Lines(i).ToString.Trim.StartsWith("/*") And _CodeEdit.Lines(i).ToString.Trim.Contains("*/") = True Then
                    ContentArray(i) = "\cf1 " & EscapeChars(_CodeEdit.Lines(i)) & "\cf0\par"
                    InBlockComment = False
                ElseIf _CodeEdit.Lines(i).ToString.Trim.Contains("</script") Then
                    InScript = False
                    ContentArray(i) = EscapeChars(_CodeEdit.Lines(i)) & "\par"
                Else
                    ' Keywords are matched on the escaped text before \par is added, so a tab
                    ' after a keyword shows up as a backslash next character (from \tab). The
                    ' function name is colored after \par is appended.
                    ContentArray(i) = KeyWordsColor(EscapeChars(_CodeEdit.Lines(i))) & "\par"
                    ContentArray(i) = FunctionColor(ContentArray(i))
                End If
            Else
                If _CodeEdit.Lines(i).ToString.Trim.Contains("<script") And _CodeEdit.Lines(i).ToString.Trim.Contains("</script") = False Then
                    InScript = True
                    ContentArray(i) = EscapeChars(_CodeEdit.Lines(i)) & "\par"
                Else
                    ContentArray(i) = EscapeChars(_CodeEdit.Lines(i)) & "\par"
                End If
            End If
        Next
        ' RTF readers ignore raw CR and LF, so vbCrLf only separates the source lines, and the
        ' visible breaks come from \par.
        For Each Line As String In ContentArray
            ColoredCode = ColoredCode & Line & vbCrLf
        Next
        _CodeEdit.Rtf = ""
        _CodeEdit.Rtf = GetRTFHeader() & ColoredCode & GetRTFFooter()
        ' The saved offsets still point at the same characters, because escaping and color words
        ' change only the RTF and not the plain text.
        _CodeEdit.SelectionStart = CodeStart
        _CodeEdit.SelectionLength = CodeLength
        _CodeEdit.AutoScrollOffset = New Point(100, 100)
        ScrollPosition.SetScroll(_CodeEdit.Handle)
        ScrollPosition = Nothing

        ModWindowUpdate.LockWindowUpdate(0)
    End Sub

  
    ''' <summary>
    ''' Backslashes start RTF control words, braces delimit RTF groups and tabs need the \tab control
    ''' word. For example, "{ x }" becomes "\{ x \}" and "a\n" becomes "a\\n".
    ''' </summary>
    Private Function EscapeChars(ByVal Data As String) As String
        Dim Line As String = Data
        Line = Line.Replace("\", "\\")
        Line = Line.Replace("{", "\{")
        Line = Line.Replace("}", "\}")
        Line = Line.Replace(vbTab, "\tab ")
        Return Line
    End Function
    Private Function GetScrollPos()
        Return New Point(0, 0)
    End Function
    ''' <summary>
    ''' Case-insensitive, and a keyword keeps the case it was typed in. A control word swallows the
    ''' single space after it, so "\cf2  " has two spaces to keep the visible one before the keyword.
    ''' </summary>
    Private Function KeyWordsColor(ByVal Code As String) As String
        Dim KeyWords() As Object = {"abstract", "boolean", "break", "byte", "case", "catch", "char", "class", "const", _
                                    "continue", "debugger", "default", "delete", "do", "double", "else", "enum", "export", _
                                    "extends", "false", "final", "finally", "float", "for", "function", "goto", "if", _
                                    "implements", "import", "in", "instanceof", "int", "interface", "long", "native", "new", _
                                    "null", "package", "private", "protected", "public", "return", "short", "static", "super", _
                                    "switch", "synchronized", "this", "throw", "throws", "transient", "true", "try", "typeof", _
                                    "var", "void", "volatile", "while", "with"}

        Dim CodeLine As String = Code
        Dim Key As String
        For Each Key In KeyWords
            ' Pos points at the keyword's first letter, and since the match was " key ", the next
            ' character is the trailing space. The regex then wraps every such occurrence: " new "
            ' becomes "\cf2  new \cf0 ", where each control word swallows one space, so the
            ' visible text is unchanged.
            If CodeLine.ToLower.Contains(" " & Key.ToLower & " ") Then
                Dim Pos As Integer = CodeLine.ToLower.IndexOf(" " & Key.ToLower & " ") + 1
                Dim NextChar As String = CodeLine.ToLower.Substring(Pos + Key.Length, 1)
                Select Case NextChar
                    Case "(", Chr(92)
                        CodeLine = System.Text.RegularExpressions.Regex.Replace(CodeLine, " " & Key & " ", "\cf2 $0\cf0 ", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    Case " "
                        CodeLine = System.Text.RegularExpressions.Regex.Replace(CodeLine, " " & Key & " ", "\cf2 $0\cf0 ", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                End Select
            ElseIf CodeLine.ToLower.StartsWith(Key.ToLower) Then
                Dim NextChar As String = If(CodeLine.Length > Key.Length, CodeLine.ToLower.Substring(Key.Length, 1), "")
                Select Case NextChar
                    Case "(", Chr(92)
                        CodeLine = Replace(CodeLine, Key, "\cf2" & CodeLine.Substring(0, Key.Length) & "\cf0", 1, 1, CompareMethod.Text)
                    Case " "
                        CodeLine = Replace(CodeLine, Key, "\cf2" & CodeLine.Substring(0, Key.Length) & "\cf0 ", 1, 1, CompareMethod.Text)
                End Select
            ElseIf CodeLine.ToLower.StartsWith(Key.ToLower & " ") Then
                CodeLine = Replace(CodeLine, Key, "\cf2" & Key & "\cf0  ", 1, -1, CompareMethod.Text)
            ElseIf CodeLine.ToLower.EndsWith(" " & Key.ToLower) Then
                CodeLine = CodeLine.Substring(0, CodeLine.Length - Key.Length) & "\cf2 " & CodeLine.Substring(CodeLine.Length - Key.Length) & "\cf0"
            End If
        Next
        Return CodeLine
    End Function
    Private Function FunctionColor(ByVal Code As String) As String

        ' The name is matched anywhere in the line, ignoring case, and is used as a regex pattern
        ' exactly as written.
        Dim Functions() As Object = {"_IG_registerOnLoadHandler"}
        Dim CodeLine As String = Code
        Dim FunctionName As String
        For Each FunctionName In Functions
            If CodeLine.ToLower.Contains(FunctionName.ToLower) Then
                CodeLine = System.Text.RegularExpressions.Regex.Replace(CodeLine, FunctionName, "\cf2 $0\cf0 ", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            End If
        Next
        Return CodeLine
    End Function
    ''' <summary>
    ''' KeyDown fires before the control inserts the line break, so the break lands at the caret
    ''' that ColorCode restores.
    ''' </summary>
    Private Sub _CodeEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _CodeEdit.KeyDown
        If e.KeyCode = Keys.Enter Then
            ColorCode()
        End If
    End Sub
End Class
