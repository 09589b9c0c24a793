Imports GoogleWidgetEditor

Public Class StartTests
    ''' <summary>The help list, Code Box tree and Insert Google Api menu load from Data\ at start.</summary>
    <Fact>
    Public Sub StartLoadsData()
        Using f As New frmMain
            f.Show()
            ' The Code Box tree is reached by node keys (Code, gadgets, window, adjustHeight), and
            ' the leaf's Tag must hold a CodeStore, or the cast throws.
            Assert.Equal("Resizes the gadget to fit its content.", CType(f.CodeTree1.Nodes("Code").Nodes("gadgets").Nodes("window").Nodes("adjustHeight").Tag, CodeStore).Description)
            Assert.True(f.InsertJavaToolStripMenuItem.DropDownItems.ContainsKey("gadgets"))
            ' At start the info browser is shown rather than the editor.
            Assert.True(f.InfoBox.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub HelpWindowOpensAndClosesTopics()
        Using f As New frmMain
            f.Show()
            f.HelpToolStripButton.PerformClick()
            ' Single fails unless the help button opened exactly one help window.
            Using h As frmHelp = Application.OpenForms.OfType(Of frmHelp).Single()
                Dim Tree As TreeView = h.HelpSystem1.HelpTree
                Dim Home As TreeNode = Tree.Nodes(0).Nodes("Editor").Nodes("HOME")
                Assert.Equal("Welcome", Home.Text)
                Tree.SelectedNode = Home
                ' No public call double-clicks a node, so the protected handler is raised by
                ' reflection; the topic opens in a tab named by the node's key.
                Ui.Raise(Tree, "OnDoubleClick", EventArgs.Empty)
                Assert.Equal("HOME", h.HelpSystem1.TabControl1.SelectedTab.Name)
                h.HelpSystem1.TSBBack.PerformClick()
                h.HelpSystem1.TSBForward.PerformClick()
                h.HelpSystem1.TSBRefresh.PerformClick()
                ' Back, forward and refresh are checked only for not throwing; closing the one
                ' open tab leaves none.
                h.HelpSystem1.TSBClose.PerformClick()
                Assert.Equal(0, h.HelpSystem1.TabControl1.TabCount)
            End Using
        End Using
    End Sub

    ''' <summary>Home turns the editor back into the info browser.</summary>
    <Fact>
    Public Sub InfoBrowserButtonsGoHome()
        Using f As New frmMain
            Gadget.Open(f)
            ' Clicking a Content node hides the info browser.
            Ui.ClickNode(f.GgeTreeView1, f.GgeTreeView1.Nodes(0).Nodes("Content").Nodes(0))
            Assert.False(f.InfoBox.Visible)
            f.TSBBack.PerformClick()
            f.TSBForward.PerformClick()
            f.ToolStripRefresh.PerformClick()
            f.TSBHome.PerformClick()
            Assert.True(f.InfoBox.Visible)
            Assert.False(f.TableInput.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AboutBoxShowsTheProgram()
        Using f As New frmMain, ui As New Ui
            f.Show()
            Dim Version As String = Nothing
            Dim Closers As IButtonControl() = Nothing
            ' The answer is queued before the click, as the About box is modal; its values are
            ' copied out before OK closes it.
            ui.Answer(Of frmAboutBox)(Sub(d)
                                          Version = d.LabelVersion.Text
                                          Closers = {d.OKButton, d.AcceptButton, d.CancelButton}
                                          d.OKButton.PerformClick()
                                      End Sub)
            f.AboutToolStripMenuItem.PerformClick()
            Assert.Equal("Version " & GetType(frmMain).Assembly.GetName().Version.ToString(), Version)
            ' OK, accept and cancel must all be the same button.
            Assert.All(Closers, Sub(b) Assert.Same(Closers(0), b))
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        ' No Using here: Exit must close the shown form, and closing a non-modal form disposes it.
        Dim f As New frmMain
        f.Show()
        f.ExitToolStripMenuItem.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub
End Class
