''' <summary>
''' Drives frmMain's File menu through whole project flows. It covers New with a template, Save As
''' followed by Open in a fresh form, and Save As Template feeding the New dialog's list. It also
''' covers the save prompt shown before a changed project is replaced, and a failed Open leaving the
''' project's file as it was. Dialog and message answers are lined up before the click that shows
''' them, in the order the command asks. Files written into the program's data folders are deleted
''' in Finally.
''' </summary>
Public Class ProjectTests
    ''' <summary>File > New: the name and the chosen template reach the new project in the tree.</summary>
    <Fact>
    Public Sub NewProjectFromTemplate()
        Using f As New GoogleWidgetEditor.frmMain, ui As New Ui
            f.Show()
            ui.Answer(Of GoogleWidgetEditor.frmNew)(Sub(d)
                                                        d.txtProjectName.Text = "My Gadget"
                                                        ' SelectedItem matches the list text, which is the
                                                        ' template's file name without .TXml. frmNew maps
                                                        ' that entry back to the full path.
                                                        d.cboTemplate.SelectedItem = "Basic Gadget"
                                                        d.OK_Button.PerformClick()
                                                    End Sub)
            f.NewToolStripMenuItem.PerformClick()
            Dim Project As TreeNode = f.GgeTreeView1.Nodes(0)
            Assert.Equal("My Gadget", Project.Text)
            Assert.Equal("home", Project.Nodes("Content").Nodes(0).Text)
            ' A project made from a template counts as changed until it is saved.
            Assert.True(f.Widget.IsDirty)
        End Using
    End Sub

    ''' <summary>File > Save As writes the .WXml and remembers its folder; File > Open reads it back.</summary>
    <Fact>
    Public Sub SaveAsThenOpen()
        Dim Path As String = Ui.TempFile("Saved.WXml")
        Using f As New GoogleWidgetEditor.frmMain, ui As New Ui
            f.Show()
            ui.Answer(Of GoogleWidgetEditor.frmNew)(Sub(d)
                                                        ' No template is chosen, so the "(none)" entry stays
                                                        ' selected and the project starts without one.
                                                        d.txtProjectName.Text = "Saved"
                                                        d.OK_Button.PerformClick()
                                                    End Sub)
            f.NewToolStripMenuItem.PerformClick()
            ui.AnswerFile(Path)
            f.SaveAsToolStripMenuItem.PerformClick()
            Assert.True(IO.File.Exists(Path))
            ' The file is in the encoding its XML declaration names.
            Call New Xml.XmlDocument().Load(Path)
            ' Save As stores the folder of the saved file, not the file's own path, in
            ' LAST_OPEN_PATH.
            Assert.Equal(IO.Path.GetDirectoryName(Path), Global.GoogleWidgetEditor.My.Settings.LAST_OPEN_PATH)
            Assert.False(f.Widget.IsDirty)
        End Using
        ' A second, fresh form shows that Open reads the project back from disk.
        Using f As New GoogleWidgetEditor.frmMain, ui As New Ui
            f.Show()
            ui.AnswerFile(Path)
            f.OpenToolStripMenuItem.PerformClick()
            Assert.Equal("Saved", f.GgeTreeView1.Nodes(0).Text)
        End Using
    End Sub

    ''' <summary>File > Save As Template writes Data\Project Templates\Mine.TXml, which New then offers.</summary>
    <Fact>
    Public Sub SaveAsTemplateIsOfferedByNew()
        Dim Template As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data/Project Templates/Mine.TXml")
        Try
            Using f As New GoogleWidgetEditor.frmMain, ui As New Ui
                Gadget.Open(f)
                ' The name given for the template becomes the file name Mine.TXml in the templates
                ' folder.
                ui.AnswerInput("Mine")
                f.SaveAsTemplateToolStripMenuItem.PerformClick()
                ' No declines saving the imported project before New replaces it.
                ui.AnswerMessage(DialogResult.No)
                ui.Answer(Of GoogleWidgetEditor.frmNew)(Sub(d)
                                                            d.txtProjectName.Text = "From Mine"
                                                            d.cboTemplate.SelectedItem = "Mine"
                                                            d.OK_Button.PerformClick()
                                                        End Sub)
                f.NewToolStripMenuItem.PerformClick()
                Assert.Equal("From Mine", f.GgeTreeView1.Nodes(0).Text)
                ' The template carries the imported gadget's user pref, so the new project's first
                ' pref is color.
                Assert.Equal("color", f.Widget.ModulePrefs.UserPrefs(0).Name)
            End Using
        Finally
            ' File.Delete does nothing when the file is absent, so Finally is harmless if the save
            ' never happened. When the file exists, deleting it stops later runs offering Mine.
            IO.File.Delete(Template)
        End Try
    End Sub

    ''' <summary>Cancel at the save prompt keeps the changed project; a new project needs a name.</summary>
    <Fact>
    Public Sub NewAsksToSaveAndNeedsAName()
        Using f As New GoogleWidgetEditor.frmMain, ui As New Ui
            Gadget.Open(f)
            ' Cancel at the save prompt stops New, so the tree still shows Weather.
            ui.AnswerMessage(DialogResult.Cancel)
            f.NewToolStripButton.PerformClick()
            Assert.Equal("Weather", f.GgeTreeView1.Nodes(0).Text)
            ui.AnswerMessage(DialogResult.No)
            ' Close Project is declined a save, the New dialog is accepted with an empty name, and
            ' the message that follows is answered OK. After that the project is still Weather.
            ui.Answer(Of GoogleWidgetEditor.frmNew)(Sub(d) d.OK_Button.PerformClick())
            ui.AnswerMessage(DialogResult.OK)
            f.CloseProjectToolStripMenuItem.PerformClick()
            Assert.Equal("Weather", f.Widget.ProjectName)
            ui.AnswerMessage(DialogResult.No)
            ui.Answer(Of GoogleWidgetEditor.frmNew)(Sub(d)
                                                        d.txtProjectName.Text = "Next"
                                                        d.OK_Button.PerformClick()
                                                    End Sub)
            f.NewToolStripMenuItem.PerformClick()
            Assert.Equal("Next", f.GgeTreeView1.Nodes(0).Text)
        End Using
    End Sub

    ''' <summary>A failed Open keeps the project's file; an edit after a save makes Open ask first.</summary>
    <Fact>
    Public Sub SavedProjectKeepsItsFileAndAsksAfterAnEdit()
        Dim Path As String = Ui.TempFile("Kept.WXml")
        Dim Bad As String = IO.Path.Combine(IO.Path.GetDirectoryName(Path), "Bad.WXml")
        ' Bad holds text that is not a project, so opening it fails after Save As has made Path
        ' the project's file.
        IO.File.WriteAllText(Bad, "not a project")
        Using f As New GoogleWidgetEditor.frmMain, ui As New Ui
            Gadget.Open(f)
            ui.AnswerFile(Path)
            f.SaveAsToolStripMenuItem.PerformClick()
            ui.AnswerFile(Bad)
            ui.AnswerMessage(DialogResult.OK)
            f.OpenToolStripMenuItem.PerformClick()
            Ui.ClickNode(f.GgeTreeView1, f.GgeTreeView1.Nodes(0).Nodes("Content").Nodes(0))
            f.CodeTextBox1.Text = "edited"
            Assert.True(f.Widget.IsDirty)
            ' Cancel at the prompt raised by the edit stops Open. The Save that follows therefore
            ' goes to the project's own file.
            ui.AnswerMessage(DialogResult.Cancel)
            f.OpenToolStripButton.PerformClick()
            f.SaveToolStripButton.PerformClick()
            ' Bad is untouched and Path holds the edit, so the failed Open did not switch the file
            ' that the project saves to.
            Assert.Equal("not a project", IO.File.ReadAllText(Bad))
            Assert.Contains("edited", IO.File.ReadAllText(Path))
        End Using
    End Sub
End Class
