Public Class ProjectTests
    ''' <summary>File > New: the name and the chosen template reach the new project in the tree.</summary>
    <Fact>
    Public Sub NewProjectFromTemplate()
        Using f As New GoogleWidgetEditor.frmMain, ui As New Ui
            f.Show()
            ui.Answer(Of GoogleWidgetEditor.frmNew)(Sub(d)
                                                        d.txtProjectName.Text = "My Gadget"
                                                        d.cboTemplate.SelectedItem = "Basic Gadget"
                                                        d.OK_Button.PerformClick()
                                                    End Sub)
            f.NewToolStripMenuItem.PerformClick()
            Dim Project As TreeNode = f.GgeTreeView1.Nodes(0)
            Assert.Equal("My Gadget", Project.Text)
            Assert.Equal("home", Project.Nodes("Content").Nodes(0).Text)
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
                                                        d.txtProjectName.Text = "Saved"
                                                        d.OK_Button.PerformClick()
                                                    End Sub)
            f.NewToolStripMenuItem.PerformClick()
            ui.AnswerFile(Path)
            f.SaveAsToolStripMenuItem.PerformClick()
            Assert.True(IO.File.Exists(Path))
            Assert.Equal(IO.Path.GetDirectoryName(Path), Global.GoogleWidgetEditor.My.Settings.LAST_OPEN_PATH)
            Assert.False(f.Widget.IsDirty)
        End Using
        Using f As New GoogleWidgetEditor.frmMain, ui As New Ui
            f.Show()
            ui.AnswerFile(Path)
            f.OpenToolStripMenuItem.PerformClick()
            Assert.Equal("Saved", f.GgeTreeView1.Nodes(0).Text)
        End Using
    End Sub
End Class
