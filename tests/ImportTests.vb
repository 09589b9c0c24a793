''' <summary>
''' Imports the sample gadget into frmMain from a file, from a URL served by a local HttpListener,
''' and from the clipboard, checking each result with Gadget.AssertImported. After each good import,
''' the same route is fed the plain text "just words". The test then checks that the project is
''' still named Weather, so a failed import reports an error and leaves the loaded project
''' unchanged. Dialog and message answers are lined up before the menu click that shows them, in the
''' order the command asks for them.
''' </summary>
Public Class ImportTests
    <Fact>
    Public Sub ImportFromFile()
        Dim Path As String = Ui.TempFile("weather.xml")
        IO.File.WriteAllText(Path, Gadget.Xml)
        Dim Project As String = Ui.TempFile("Earlier.WXml")
        Using f As New GoogleWidgetEditor.frmMain, ui As New Ui
            f.Show()
            ui.AnswerFile(Project)
            ' Saving as Earlier.WXml first gives the form a current file. The imported project
            ' must not take that file over, which the check on Project below proves.
            f.SaveAsToolStripMenuItem.PerformClick()
            ui.AnswerFile(Path)
            f.ImportXmlWidgetToolStripMenuItem.PerformClick()
            Gadget.AssertImported(f.GgeTreeView1)
            Assert.True(f.Widget.IsDirty)
            ' The import has no file of its own, so the first Save asks for one.
            Dim Saved As String = Ui.TempFile("Weather.WXml")
            ui.AnswerFile(Saved)
            f.SaveToolStripButton.PerformClick()
            Assert.True(IO.File.Exists(Saved))
            ' Project must not contain Weather, so the Save after the import wrote only to the
            ' newly chosen file.
            Assert.DoesNotContain("Weather", IO.File.ReadAllText(Project))
            ' A file that is not a gadget is reported and leaves the project as it was.
            IO.File.WriteAllText(Path, "just words")
            ui.AnswerFile(Path)
            ui.AnswerMessage(DialogResult.OK)
            f.ImportXmlWidgetToolStripMenuItem.PerformClick()
            Assert.Equal("Weather", f.Widget.ProjectName)
        End Using
    End Sub

    ''' <summary>The gadget is served on 127.0.0.1 and downloaded to Data\Temp\Temp.xml first.</summary>
    <Fact>
    Public Sub ImportFromUrl()
        Dim Listener As New Net.HttpListener
        ' Random.Next excludes its upper bound, so the port falls between 20000 and 29999, which
        ' makes a clash with another listener less likely.
        Dim Port As Integer = New Random().Next(20000, 30000)
        Listener.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        Listener.Start()
        ' The first request gets the gadget and the second gets the plain text, matching the two
        ' imports below in order.
        Dim Bodies As New Queue(Of String)({Gadget.Xml, "just words"})
        Dim Serve As AsyncCallback = Nothing
        ' Serve answers one request and starts listening again only while bodies remain. Serve is
        ' declared before it is assigned so the lambda can pass itself to BeginGetContext.
        Serve = Sub(r)
                    Dim Context = Listener.EndGetContext(r)
                    Dim Body As Byte() = Text.Encoding.UTF8.GetBytes(Bodies.Dequeue())
                    Context.Response.OutputStream.Write(Body, 0, Body.Length)
                    Context.Response.Close()
                    If Bodies.Count > 0 Then Listener.BeginGetContext(Serve, Nothing)
                End Sub
        Listener.BeginGetContext(Serve, Nothing)
        Try
            Using f As New GoogleWidgetEditor.frmMain, ui As New Ui
                f.Show()
                ui.AnswerInput("http://127.0.0.1:" & Port & "/weather.xml")
                f.ImportWidgetFromUrlToolStripMenuItem.PerformClick()
                Gadget.AssertImported(f.GgeTreeView1)
                Assert.Equal(Gadget.Xml, IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data/Temp/Temp.xml")))
                ' The second import needs three answers, lined up in the order it asks: No, then
                ' the URL, then OK for the error message.
                ui.AnswerMessage(DialogResult.No)
                ui.AnswerInput("http://127.0.0.1:" & Port & "/words.xml")
                ui.AnswerMessage(DialogResult.OK)
                f.ImportWidgetFromUrlToolStripMenuItem.PerformClick()
                Assert.Equal("Weather", f.Widget.ProjectName)
                Gadget.AssertImported(f.GgeTreeView1)
            End Using
        Finally
            ' Closing the listener in Finally releases the port even when an assertion fails.
            Listener.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ImportFromClipboard()
        Using f As New GoogleWidgetEditor.frmMain, ui As New Ui
            f.Show()
            Clipboard.SetText(Gadget.Xml)
            f.ImportFromClipBoardToolStripMenuItem.PerformClick()
            Gadget.AssertImported(f.GgeTreeView1)
            Clipboard.SetText("just words")
            ui.AnswerMessage(DialogResult.OK)
            f.ImportFromClipBoardToolStripMenuItem.PerformClick()
            Assert.Equal("Weather", f.Widget.ProjectName)
        End Using
    End Sub
End Class
