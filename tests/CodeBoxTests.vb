Imports GoogleWidgetEditor

Public Class CodeBoxTests
    <Fact>
    Public Sub ClickShowsDescriptionAndDoubleClickCopiesCode()
        Using f As New frmMain
            f.Show()
            ' Nodes are looked up by key, so the path Code, gadgets, window, adjustHeight must
            ' match the keys the tree gives the nodes it builds from the code store.
            Dim Node As TreeNode = f.CodeTree1.Nodes("Code").Nodes("gadgets").Nodes("window").Nodes("adjustHeight")
            Ui.ClickNode(f.CodeTree1, Node)
            Assert.Equal("Resizes the gadget to fit its content.", f.lblDescription.Text)
            ' The double-click acts on the node selected by the click before it. That node's code,
            ' not its description, must land on the clipboard.
            Ui.Raise(f.CodeTree1, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal("_IG_AdjustIFrameHeight();", Clipboard.GetText())
        End Using
    End Sub

    ''' <summary>
    ''' Tools > Code Manager: an entry added and edited there is saved to the store and shows in the
    ''' Code Box; what is typed for one entry stays with it when another is picked.
    ''' </summary>
    <Fact>
    Public Sub CodeManagerSavesANewEntry()
        Dim Store As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data/Java/Java.xml")
        ' The store is read before the test and written back in Finally, because the test adds an
        ' entry to the file on disk.
        Dim Original As String = IO.File.ReadAllText(Store)
        Try
            Using f As New frmMain, ui As New Ui
                f.Show()
                ui.Answer(Of frmCodeManager)(Sub(d)
                                                 Dim Prefs As TreeNode = d.CodeTree1.Nodes("Code").Nodes("gadgets").Nodes("Prefs")
                                                 ' Text typed while getString is selected must stay
                                                 ' with getString after set is picked. The later
                                                 ' RequireLib checks on both entries prove this, and
                                                 ' set must keep its own value.
                                                 Ui.ClickNode(d.CodeTree1, Prefs.Nodes("getString"))
                                                 d.txtRequireLib.Text = "minimessage"
                                                 Ui.ClickNode(d.CodeTree1, Prefs.Nodes("set"))
                                                 d.btnAdd.PerformClick()
                                                 d.txtCode.Text = "fade();"
                                                 d.txtRequireLib.Text = "flash"
                                                 d.OK_Button.PerformClick()
                                             End Sub)
                ui.Answer(Of AddItem)(Sub(d)
                                          ' The AddItem dialog edits the new CodeStore through its
                                          ' property grid. Its Name and Name_Space decide where
                                          ' the node appears in the Code Box tree.
                                          Dim Entry As CodeStore = CType(d.AddPropertyGrid.SelectedObject, CodeStore)
                                          Entry.Name = "fadeIn"
                                          Entry.Name_Space = "effects"
                                          d.OK_Button.PerformClick()
                                      End Sub)
                f.CodeManagerToolStripMenuItem.PerformClick()
                Assert.NotNull(f.CodeTree1.Nodes("Code").Nodes("effects").Nodes("fadeIn"))
            End Using
            ' Loading the saved store as XML fails the test if the save wrote malformed XML.
            Call New Xml.XmlDocument().Load(Store)
            Dim Tree As New CodeTree
            Tree.LoadData(Store)
            Dim Saved As CodeStore = Tree.CodeStoreCollection.Last()
            Assert.Equal({"fadeIn", "effects", "fade();", "flash"}, {Saved.Name, Saved.Name_Space, Saved.Code, Saved.RequireLib})
            ' A count of 7 means the store's existing entries plus exactly one added entry, with
            ' no duplicate written.
            Assert.Equal(7, Tree.CodeStoreCollection.Count)
            Dim GetString As CodeStore = Tree.CodeStoreCollection.First(Function(c) c.Name = "getString")
            Assert.Equal("minimessage", GetString.RequireLib)
            Assert.StartsWith("var prefs = new _IG_Prefs", GetString.Code)
            Assert.Equal("setprefs", Tree.CodeStoreCollection.First(Function(c) c.Name = "set").RequireLib)
        Finally
            IO.File.WriteAllText(Store, Original)
        End Try
    End Sub
End Class
