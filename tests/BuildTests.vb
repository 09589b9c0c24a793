Imports GoogleWidgetEditor

Public Class BuildTests
    ''' <summary>
    ''' Opens the gadget from the clipboard under a name of its own, with the FTP settings of this
    ''' machine's test server (see .ci/run).
    ''' </summary>
    Private Function Open(ByVal f As frmMain) As String
        ' Open sets all four FTP settings again on every call, so a test that blanks or breaks one
        ' of them afterwards does not carry that value into the next test that opens the gadget.
        Global.GoogleWidgetEditor.My.Settings.FTP_HOST = "127.0.0.1:2121"
        Global.GoogleWidgetEditor.My.Settings.FTP_USERNAME = "gwe-ftp"
        Global.GoogleWidgetEditor.My.Settings.FTP_PASSWORD = "gwe-ftp"
        Global.GoogleWidgetEditor.My.Settings.FTP_EXTERNAL_HOST = "http://127.0.0.1/gadgets"
        Gadget.Open(f)
        ' A new GUID in "N" form (32 hex digits, no dashes) gives every run its own project name,
        ' so earlier uploads cannot satisfy the checks. The cleaned name is returned because that
        ' is what the tests expect in file names and URLs.
        f.Widget.ProjectName = "Test " & Guid.NewGuid().ToString("N")
        Return f.Widget.GetCleanedProjectName()
    End Function

    <Fact>
    Public Sub BuildWidgetShowsXmlWithSnippetsReplaced()
        Using f As New frmMain, ui As New Ui
            Open(f)
            ' The snippet named hdr supplies the text that the <%hdr%> tag in the home content
            ' must turn into when the widget is built.
            f.Widget.Code_Snippets.Add("hdr", "", "<h1>Hi</h1>", CodeSnippet.enumScope.Public)
            f.Widget.Content(0).Content = "<div><%hdr%></div>"
            Dim Shown As String = Nothing
            ' The lambda reads the Output dialog's text, which holds the built XML, before OK
            ' closes the dialog.
            ui.Answer(Of Output)(Sub(d)
                                     Shown = d.txtOutput.Text
                                     d.OK_Button.PerformClick()
                                 End Sub)
            f.BuildWidgetToolStripMenuItem.PerformClick()
            Dim Built As New Xml.XmlDocument
            ' LoadXml throws on text that is not well-formed, so this line already fails the test
            ' if the build shows broken XML.
            Built.LoadXml(Shown)
            ' The XPath picks the Content element whose view attribute is home. Its InnerText is
            ' the CDATA markup, expected with the tag already replaced.
            Assert.Equal("<div><h1>Hi</h1></div>", Built.SelectSingleNode("/Module/Content[@view='home']").InnerText.Trim())
        End Using
    End Sub

    ''' <summary>A tag with no snippet of its name is kept as written.</summary>
    <Fact>
    Public Sub UnknownSnippetTagStaysInTheBuild()
        Dim w As New Widget
        w.Content.Add(New Content("home") With {.Content = "<p><%nope%></p>"})
        ' The raw tag is searched for in the output, so a build that dropped the tag or replaced
        ' it with an empty string would fail here.
        Assert.Contains("<p><%nope%></p>", w.BuildXml(""))
    End Sub

    ''' <summary>What Build Widget writes, the importer reads back the same, quotes and ampersands too.</summary>
    <Fact>
    Public Sub BuiltWidgetImportsBack()
        Dim w As New Widget
        ' Apostrophes, ampersands and a query string are chosen because XML attributes must escape
        ' them, and the import has to give back the plain characters.
        w.ModulePrefs.Title = "Ann's Round"
        w.SetModPrefs(Author:="Ann & Bo", Width:="250", Description:="Shows 'it'", Screenshot:="shot.png")
        w.ModulePrefs.Author_location = "Oslo"
        w.ModulePrefs.oAuth.Access_Url = "http://auth/access?a=1&b=2"
        ' Passing True marks the first library optional. The second uses the default, which the
        ' later assertion expects to read back as False.
        w.RequireLibs.Add("tabs", True)
        w.RequireLibs.Add("setprefs")
        ' AddUserPref returns the new pref, so its Enums collection is filled in the same
        ' statement. The entry is keyed by its value "r", which is how the later lookup finds it.
        w.ModulePrefs.AddUserPref("color", "Bo's colour", "r&b", UserPref.EnumDataType.enum).Enums.Add("Red & blue", "r")
        Dim Path As String = Ui.TempFile("round.xml")
        ' The built XML is written to a file because ImportWidget is given a path.
        IO.File.WriteAllText(Path, w.BuildXml(""))

        Dim Back As New Widget
        Back.ImportWidget(Path)
        Dim m As ModulePrefs = Back.ModulePrefs
        ' The two arrays are compared element by element, so the properties must be listed in the
        ' same order on both sides.
        Assert.Equal({"Ann's Round", "Ann & Bo", "250", "Shows 'it'", "shot.png", "Oslo"}, {m.Title, m.Author, m.Width, m.Description, m.Screenshot, m.Author_location})
        Assert.Equal({True, False}, Back.RequireLibs.Select(Function(r) r.Optional))
        Assert.Equal({"Bo's colour", "r&b", "enum"}, {m.UserPrefs(0).Display_name, m.UserPrefs(0).Default_value, m.UserPrefs(0).Datatype})
        Assert.Equal("Red & blue", m.UserPrefs(0).Enums("r").Display_value)
    End Sub

    <Fact>
    Public Sub BuildAndUploadPutsTheXmlOnTheFtpServer()
        Using f As New frmMain, ui As New Ui
            ' The returned name is the file name that the upload uses on the FTP server.
            Dim Name As String = Open(f)
            ' The TestViews dialog shown by the upload command is accepted with whatever view it
            ' selects by default.
            ui.Answer(Of TestViews)(Sub(d) d.OK_Button.PerformClick())
            f.BuildAndUploadToTestSiteToolStripMenuItem.PerformClick()
            Using Client As New Net.WebClient With {.Credentials = New Net.NetworkCredential("gwe-ftp", "gwe-ftp")}
                ' The server copy must equal a fresh BuildXml of the same widget, string for
                ' string. The download logs in with the same account that Open wrote into the
                ' settings.
                Assert.Equal(f.Widget.BuildXml(""), Client.DownloadString("ftp://127.0.0.1:2121/" & Name & ".xml"))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub PreviewAsksForAView()
        Using f As New frmMain, ui As New Ui
            Open(f)
            Dim Offered As Object() = Nothing
            ui.Answer(Of TestViews)(Sub(d)
                                        Offered = d.cboViews.Items.Cast(Of Object).ToArray()
                                        d.OK_Button.PerformClick()
                                    End Sub)
            f.TSBPreviewScreen.PerformClick()
            ' Four views are offered even though the imported gadget defines only home and canvas.
            Assert.Equal(New Object() {"home", "canvas", "profile", "preview"}, Offered)
            Assert.True(f.InfoBox.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' Build Test On Shindig writes the chosen view's XML to C:\wamp\www\shindig, which under Mono
    ''' is that folder below the current one.
    ''' </summary>
    <Fact>
    Public Sub BuildTestOnShindigWritesTheChosenView()
        Dim Folder As String = IO.Path.Combine(Environment.CurrentDirectory, "C:")
        IO.Directory.CreateDirectory(IO.Path.Combine(Folder, "wamp/www/shindig"))
        Try
            Using f As New frmMain, ui As New Ui
                Dim Name As String = Open(f)
                ui.Answer(Of TestViews)(Sub(d)
                                            ' Choosing canvas must make the written file carry
                                            ' that view's content and not the home view's, which
                                            ' the Contains and DoesNotContain checks below prove.
                                            d.cboViews.SelectedItem = "canvas"
                                            d.OK_Button.PerformClick()
                                        End Sub)
                f.BuildAndTestShindigToolStripMenuItem.PerformClick()
                Dim Written As String = IO.File.ReadAllText(IO.Path.Combine(Folder, "wamp/www/shindig/" & Name & ".xml"))
                Assert.Contains("<div>canvas</div>", Written)
                Assert.DoesNotContain("<div>home</div>", Written)
            End Using
        Finally
            ' Deleting the whole folder in Finally removes it even when an assertion fails, so
            ' later runs start without it.
            IO.Directory.Delete(Folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub CopyUrlsAndReportAMissingSetting()
        Using f As New frmMain, ui As New Ui
            Dim Name As String = Open(f)
            f.CopyTestUrlToClipboardToolStripMenuItem.PerformClick()
            ' The test URL has an empty view parameter and nocache=1, then the external host
            ' setting, the cleaned name and .xml.
            Assert.Equal("http://ig.sandbox.gmodules.com/gadgets/ifr?view=&nocache=1&url=http://127.0.0.1/gadgets/" & Name & ".xml", Clipboard.GetText())
            f.CopyUrlToClipboardToolStripMenuItem.PerformClick()
            Assert.Equal("http://127.0.0.1/gadgets/" & Name & ".xml", Clipboard.GetText())
            ' With the external host blank, the copy is refused. OK is the answer to the message
            ' that reports it, and the clipboard is expected to hold no text afterwards.
            Global.GoogleWidgetEditor.My.Settings.FTP_EXTERNAL_HOST = ""
            ui.AnswerMessage(DialogResult.OK)
            f.CopyTestUrlToClipboardToolStripMenuItem.PerformClick()
            Assert.False(Clipboard.ContainsText())
        End Using
    End Sub

    ''' <summary>A refused upload is reported and gives False, so no preview follows.</summary>
    <Fact>
    Public Sub FailedUploadGivesNoPreview()
        Using f As New frmMain, ui As New Ui
            Open(f)
            ' Open has already run with the right password, so only the upload meets the wrong
            ' one. OK answers the message that reports the refusal.
            Global.GoogleWidgetEditor.My.Settings.FTP_PASSWORD = "wrong"
            ui.AnswerMessage(DialogResult.OK)
            Assert.False(f.UploadPreview())
        End Using
    End Sub
End Class
