Imports GoogleWidgetEditor

Public Class PublicCallTests
    <Fact>
    Public Sub FormatCodeBreaksLines()
        ' A semicolon ends a line: "a;b" becomes "a;", a line break and "b".
        Assert.Equal("a;" & vbCrLf & "b", CodeFormatter.FormatCode("a;b"))
        ' No break follows the opening brace, and the semicolon inside single quotes stays put, so
        ' 'a;b' is kept whole.
        Assert.Equal("if(x){" & "y;" & vbCrLf & "}" & vbCrLf & "'a;b'", CodeFormatter.FormatCode("if(x){y;}'a;b'"))
        Assert.Equal("x" & vbCrLf & "// c", CodeFormatter.FormatCode("x// c"))
        ' The apostrophe inside double quotes opens no quoted part, so later semicolons still
        ' break, down to a trailing one.
        Assert.Equal("msg=""it's"";" & vbCrLf & "a=1;" & vbCrLf & "b=2;" & vbCrLf, CodeFormatter.FormatCode("msg=""it's"";a=1;b=2;"))
    End Sub

    <Fact>
    Public Sub JavaListGivesTheNamesOfTheRootsChildren()
        Dim Path As String = Ui.TempFile("list.xml")
        ' Only the root's direct children are named; the declaration, the comment and the nested
        ' Method are skipped.
        IO.File.WriteAllText(Path, "<?xml version='1.0'?><!-- names --><Api><Class Name='Prefs'><Method Name='getString'/></Class><Class Name='Tabs'/></Api>")
        Dim List As New ClassJavaList
        List.Load(Path)
        Assert.Equal({"Prefs", "Tabs"}, List.GetCurrentLevel())
        IO.File.WriteAllText(Path, "<Api><Class Name='Tabs'/></Api>")
        List.Load(Path)
        Assert.Equal({"Tabs"}, List.GetCurrentLevel())
    End Sub

    <Fact>
    Public Sub FtpProfilesAreWrittenAndReadBack()
        Dim Path As String = Ui.TempFile("FTP.xml")
        Dim Profiles As New ClassFTPSettings
        Profiles.Add("Test", "127.0.0.1", "me", "sécret", 2121)
        Profiles.Save(Path)
        ' Loading the saved file into an XmlDocument fails unless it is well-formed XML.
        Call New Xml.XmlDocument().Load(Path)
        Assert.Throws(Of ArgumentException)(Sub() Profiles.Add("Test", "other", "me"))

        Dim Global1 As New ClassGlobal
        Global1.loadFTPSettings(Path)
        Dim Read As ClassFTPSetting = Global1.FTPSettings("Test")
        Assert.Equal({"127.0.0.1", "me", "sécret"}, {Read.Host, Read.UserName, Read.Password})
        Assert.Equal(2121, Read.Port)
        ' A missing file throws nothing and leaves no profiles, clearing those loaded before.
        Global1.loadFTPSettings(Path & ".missing")
        Assert.Empty(Global1.FTPSettings)
    End Sub
End Class
