Imports GoogleWidgetEditor

Public Class TreeTests
    ''' <summary>
    ''' Adds each kind of item through the toolbar and context menu (the AddItem grid offering the
    ''' Views, DataTypes and Require lists from Data\), then deletes, renames and clicks nodes.
    ''' </summary>
    <Fact>
    Public Sub EditProjectTree()
        Using f As New frmMain, ui As New Ui
            f.Show()
            ' The New dialog is answered before the menu click opens it, naming the project Tree.
            ui.Answer(Of frmNew)(Sub(d)
                                     d.txtProjectName.Text = "Tree"
                                     d.OK_Button.PerformClick()
                                 End Sub)
            f.NewToolStripMenuItem.PerformClick()
            Dim Project As TreeNode = f.GgeTreeView1.Nodes(0)
            Ui.ClickNode(f.GgeTreeView1, Project)

            ' Each answer is queued just before the button that opens its AddItem dialog, and Ui
            ' runs them in that order.
            ui.Answer(Of AddItem)(Sub(d) Fill(d, "ViewType", "canvas", "Name", "main"))
            f.TSBAddContent.PerformClick()
            ui.Answer(Of AddItem)(Sub(d) Fill(d, "Datatype", "enum", "Name", "color"))
            f.tsAddUserPref.PerformClick()
            ui.Answer(Of AddItem)(Sub(d) Fill(d, "Feature", "tabs"))
            f.TSBAddRequire.PerformClick()
            ui.Answer(Of AddItem)(Sub(d) Fill(d, "Name", "hdr"))
            f.TSBAddCodeSnippet.PerformClick()

            ' The user preference appears under ModulePrefs then UserPrefs, keyed by the name
            ' color given in its grid.
            Dim Pref As TreeNode = Project.Nodes("ModulePrefs").Nodes("UserPrefs").Nodes("color")
            Ui.ClickNode(f.GgeTreeView1, Pref)
            Assert.True(f.TSBAddEnum.Enabled)
            ' The enum is keyed in the model by its Value, r, while the tree shows its
            ' Display_value, Red.
            ui.Answer(Of AddItem)(Sub(d) Fill(d, "Value", "r", "Display_value", "Red"))
            f.TSBAddEnum.PerformClick()
            Assert.Equal("Red", Pref.Nodes(0).Text)
            Assert.Equal("Red", f.Widget.ModulePrefs.UserPrefs(0).Enums("r").Display_value)
            Assert.Equal("tabs", f.Widget.RequireLibs(0).Feature)
            Assert.Equal("hdr", Project.Nodes("CodeSnippets").Nodes(0).Text)

            Dim Main As TreeNode = Project.Nodes("Content").Nodes("main")
            Ui.ClickNode(f.GgeTreeView1, Main)
            ' Same, not Equal: the grid edits the widget's own content object, so changes reach
            ' the model.
            Assert.Same(f.Widget.Content(0), f.PropertyGrid1.SelectedObject)
            Assert.True(f.CodeTextBox1.Visible)
            Ui.ClickNode(f.GgeTreeView1, Project.Nodes("RequireLibs"))
            Assert.True(f.InfoBox.Visible)

            Ui.ClickNode(f.GgeTreeView1, Project.Nodes("RequireLibs").Nodes(0))
            f.TSBDelete.PerformClick()
            Assert.Empty(f.Widget.RequireLibs)
            ' Delete removes the library from both the model and the tree.
            Assert.Equal(0, Project.Nodes("RequireLibs").Nodes.Count)

            f.GgeTreeView1.SelectedNode = Project
            ' The InputBox is modal, so its answer is queued before the rename click.
            ui.AnswerInput("Renamed")
            f.tsRename.PerformClick()
            Assert.Equal("Renamed", f.Widget.ProjectName)
            f.Widget.Content(0).Name = "body"
            f.tsRefresh.PerformClick()
            ' The name is changed in the model alone; refresh must carry it to the node text.
            Assert.Equal("body", Project.Nodes("Content").Nodes(0).Text)
        End Using
    End Sub

    ''' <summary>Each add shows a dialog of its own: under Mono a reused one's drop-down lists stay disabled.</summary>
    <Fact>
    Public Sub EachAddShowsAFreshDialog()
        Using f As New frmMain, ui As New Ui
            Gadget.Open(f)
            Ui.ClickNode(f.GgeTreeView1, f.GgeTreeView1.Nodes(0))
            Dim Shown As New List(Of AddItem)
            ' Two different add items are clicked in turn, and each dialog is cancelled after it
            ' is recorded.
            For Each Add As ToolStripItem In {f.tsAddContent, f.tsAddRequirements}
                ui.Answer(Of AddItem)(Sub(d)
                                          Shown.Add(d)
                                          d.Cancel_Button.PerformClick()
                                      End Sub)
                Add.PerformClick()
            Next
            ' NotSame proves the second click built a new dialog instead of showing the first
            ' again.
            Assert.NotSame(Shown(0), Shown(1))
        End Using
    End Sub

    ''' <summary>Sets grid properties, checking that a listed value is one the grid offers, then OK.</summary>
    Private Sub Fill(ByVal d As AddItem, ByVal ParamArray NameValues() As String)
        Dim Item As Object = d.AddPropertyGrid.SelectedObject
        ' Names and values alternate, so i steps by two: i is a name and i + 1 is its value.
        For i As Integer = 0 To NameValues.Length - 1 Step 2
            Dim p As ComponentModel.PropertyDescriptor = ComponentModel.TypeDescriptor.GetProperties(Item)(NameValues(i))
            ' A property with a drop-down list must offer the value, so canvas has to be among the
            ' Views loaded from Data.
            If p.Converter.GetStandardValuesSupported() Then Assert.Contains(NameValues(i + 1), p.Converter.GetStandardValues().Cast(Of String))
            p.SetValue(Item, NameValues(i + 1))
        Next
        ' OK closes the dialog, and the add that the toolbar click started goes on.
        d.OK_Button.PerformClick()
    End Sub
End Class
