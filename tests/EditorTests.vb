Imports GoogleWidgetEditor

Public Class EditorTests
    ''' <summary>Opens a project from the clipboard and shows its home content in the code box.</summary>
    Private Function OpenHome(ByVal f As frmMain) As Content
        Gadget.Open(f)
        ' Clicking the first Content node loads the home view into CodeTextBox1. Later edits in
        ' the box are checked against the Content object returned here.
        Ui.ClickNode(f.GgeTreeView1, f.GgeTreeView1.Nodes(0).Nodes("Content").Nodes(0))
        Return f.Widget.Content(0)
    End Function

    <Fact>
    Public Sub CodeBoxEditsBoundContent()
        Using f As New frmMain
            Dim Home As Content = OpenHome(f)
            Assert.Equal("<div>home</div>", f.CodeTextBox1.Text.TrimEnd())
            Dim Code As String = "<script>" & vbLf & "function go() {" & vbLf & "// note" & vbLf & "</script>"
            f.CodeTextBox1.Text = Code
            ' ValidateChildren commits the text box value through its binding, which is what puts
            ' the typed code into Home.Content.
            f.ValidateChildren()
            Assert.Equal(Code, Home.Content)

            f.CodeTextBox1.SelectionStart = Code.IndexOf("// note")
            ' Enter with the caret on the comment line triggers recolouring. The checks that
            ' follow expect blue for the keyword function and green for the // comment.
            Ui.Raise(f.CodeTextBox1, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            f.CodeTextBox1.Select(Code.IndexOf("function"), 8)
            Assert.Equal(Color.FromArgb(0, 0, 255).ToArgb, f.CodeTextBox1.SelectionColor.ToArgb)
            f.CodeTextBox1.Select(Code.IndexOf("// note"), 7)
            Assert.Equal(Color.FromArgb(0, 128, 0).ToArgb, f.CodeTextBox1.SelectionColor.ToArgb)
            Ui.Raise(f.CodeTextBox1, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0))
            Assert.Equal("Line:2", f.StripLine.Text)

            f.SelectAllToolStripMenuItem1.PerformClick()
            f.CutToolStripMenuItem1.PerformClick()
            Assert.Equal("", f.CodeTextBox1.Text)
            ' The clipboard copy can carry carriage returns from the text box, so they are removed
            ' and trailing whitespace is trimmed before comparing with the vbLf-joined code.
            Assert.Equal(Code, Clipboard.GetText().Replace(vbCr, "").TrimEnd())
            f.PasteToolStripMenuItem.PerformClick()
            Assert.Equal(Code, f.CodeTextBox1.Text.TrimEnd())
        End Using
    End Sub

    ''' <summary>Enter recolours without changing the text.</summary>
    <Fact>
    Public Sub EnterKeepsTheText()
        Using f As New frmMain
            Dim Home As Content = OpenHome(f)
            ' The sample mixes an escaped tab inside quotes, an else after a brace, a gadget API
            ' call and keywords inside a string. Recolouring has to pass over all of these without
            ' changing a character.
            Dim Code As String = "<script>" & vbLf & "var s = ""a\tb"";" & vbLf & "} else" & vbLf & "_IG_registerOnLoadHandler(init);" & vbLf &
                "s = ""Say For me""; for (i in a) go();" & vbLf & "</script>"
            f.CodeTextBox1.Text = Code
            Ui.Raise(f.CodeTextBox1, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.Equal(Code, f.CodeTextBox1.Text.TrimEnd())
            ' The bound content is checked as well, so recolouring must not push altered text into
            ' the Content.
            Assert.Equal(Code, Home.Content.TrimEnd())
        End Using
    End Sub

    ''' <summary>Typed code reaches its own view at once, and the view left keeps its code.</summary>
    <Fact>
    Public Sub TypedCodeStaysWithItsView()
        Using f As New frmMain
            OpenHome(f)
            Dim Views As TreeNode = f.GgeTreeView1.Nodes(0).Nodes("Content")
            ' The text is set but not validated before the next node is clicked, so switching
            ' views must commit it to the home Content by itself.
            f.CodeTextBox1.Text = "var a = 1;"
            Ui.ClickNode(f.GgeTreeView1, Views.Nodes(1))
            Assert.Equal("<div>canvas</div>", f.CodeTextBox1.Text.TrimEnd())
            f.CodeTextBox1.Text = "var b = 2;"
            Ui.ClickNode(f.GgeTreeView1, Views.Nodes(0))
            Assert.Equal("var a = 1;", f.CodeTextBox1.Text.TrimEnd())
            ' The order follows Widget.Content, home then canvas, and each view keeps only its own
            ' typed code.
            Assert.Equal({"var a = 1;", "var b = 2;"}, f.Widget.Content.Select(Function(c) c.Content.TrimEnd()))
        End Using
    End Sub

    <Fact>
    Public Sub ConvertSelectionToSnippet()
        Using f As New frmMain, ui As New Ui
            Dim Home As Content = OpenHome(f)
            ' In "<div>home</div>", indexes 0 to 4 are "<div>", so a selection starting at 5 with
            ' length 4 covers "home".
            f.CodeTextBox1.Select(5, 4)
            ui.Answer(Of AddItem)(Sub(d)
                                      CType(d.AddPropertyGrid.SelectedObject, CodeSnippet).Name = "word"
                                      d.OK_Button.PerformClick()
                                  End Sub)
            f.ConvertToSnippetToolStripMenuItem.PerformClick()
            ' The selection is replaced by the tag <%word%>. The snippet keeps the selected text
            ' as its code and appears under the CodeSnippets node.
            Assert.Equal("<div><%word%></div>", f.CodeTextBox1.Text.TrimEnd())
            Assert.Equal("home", f.Widget.Code_Snippets("word").Code)
            Assert.Equal("word", f.GgeTreeView1.Nodes(0).Nodes("CodeSnippets").Nodes(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub ContextMenuOffersReplaceTagsAndFunctionNames()
        Using f As New frmMain
            OpenHome(f)
            f.CodeTextBox1.Text = "function init() {}" & vbLf & "function draw(a) {}" & vbLf
            ' Showing the context menu fills its drop-downs from the imported user prefs and from
            ' the function declarations in the current text.
            f.cmEditor.Show(f.CodeTextBox1, Point.Empty)
            Dim Tags = f.InsertReplaceTagToolStripMenuItem.DropDownItems
            Assert.Equal({"__UP_color__"}, Tags.Cast(Of ToolStripItem).Select(Function(i) i.Text))
            ' Function names are taken in the order they are declared, whether or not they have
            ' parameters.
            Assert.Equal({"init", "draw"}, f.InsertFunctionNameToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
            f.cmEditor.Close()
            f.CodeTextBox1.Select(0, 0)
            ' With an empty selection at 0, the clicked tag is inserted before the existing text.
            Tags(0).PerformClick()
            Assert.StartsWith("__UP_color__function init", f.CodeTextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub InsertGoogleApiAddsCodeAndItsLibraryOnce()
        Using f As New frmMain
            OpenHome(f)
            Dim Item As ToolStripMenuItem = CType(CType(f.InsertJavaToolStripMenuItem.DropDownItems("gadgets"), ToolStripMenuItem).DropDownItems("window"), ToolStripMenuItem).DropDownItems.Cast(Of ToolStripMenuItem).First(Function(i) i.Text = "adjustHeight")
            f.CodeTextBox1.Select(0, 0)
            ' After the first insert the caret sits just after it. The item's own click then
            ' inserts the older call between the new call and the home markup.
            Item.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "New Api Code").PerformClick()
            Item.PerformClick()
            Assert.Equal("gadgets.window.adjustHeight();_IG_AdjustIFrameHeight();<div>home</div>", f.CodeTextBox1.Text.TrimEnd())
            ' The imported gadget already requires dynamic-height, so neither insert may add a
            ' second RequireLib for it.
            Assert.Equal(1, f.Widget.RequireLibs.Where(Function(r) r.Feature = "dynamic-height").Count)
            Dim Util As ToolStripMenuItem = CType(CType(f.InsertJavaToolStripMenuItem.DropDownItems("gadgets"), ToolStripMenuItem).DropDownItems("util"), ToolStripMenuItem)
            f.CodeTextBox1.Select(0, 0)
            ' Example Code, under util's first entry, puts a block starting with function init()
            ' at the caret.
            CType(Util.DropDownItems(0), ToolStripMenuItem).DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "Example Code").PerformClick()
            Assert.StartsWith("function init() {", f.CodeTextBox1.Text)
        End Using
    End Sub
End Class
