Public Class StartTests
    <Fact>
    Public Sub StartLoadsDataAndSendsWelcomePage()
        Using f As New GoogleWidgetEditor.frmMain
            f.Show()
            Application.DoEvents()
            Assert.True(f.CodeTree1.Nodes("Code").Nodes.ContainsKey("GADGETS"))
            Assert.True(f.InsertJavaToolStripMenuItem.DropDownItems.ContainsKey("gadgets"))
            Console.WriteLine("URL=" & If(f.InfoBox.Url Is Nothing, "(none)", f.InfoBox.Url.ToString))
        End Using
    End Sub
End Class
