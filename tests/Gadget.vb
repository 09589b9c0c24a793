''' <summary>
''' A small gadget file as a gadget's author writes it, for the import jobs.
''' </summary>
Friend Module Gadget
    Public Const Xml As String = "<Module>" &
        "<ModulePrefs title='Weather' author='Ann' width='250' description='Shows the weather'>" &
        "<Require feature='tabs'/><Require feature='dynamic-height' optional='true'/></ModulePrefs>" &
        "<UserPref name='color' display_name='Colour' datatype='enum' default_value='r'>" &
        "<EnumValue value='r' display_value='Red'/><EnumValue value='b'/></UserPref>" &
        "<Content type='html' view='home'><![CDATA[<div>home</div>]]></Content>" &
        "<Content type='html' view='canvas'><![CDATA[<div>canvas</div>]]></Content>" &
        "</Module>"

    ''' <summary>Shows the main window and imports Xml from the clipboard.</summary>
    Public Sub Open(ByVal f As GoogleWidgetEditor.frmMain)
        f.Show()
        Clipboard.SetText(Xml)
        f.ImportFromClipBoardToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>The tree shows what Xml holds.</summary>
    Public Sub AssertImported(ByVal Tree As TreeView)
        Dim Project As TreeNode = Tree.Nodes(0)
        Assert.Equal("Weather", Project.Text)
        Dim Pref As TreeNode = Project.Nodes("ModulePrefs").Nodes("UserPrefs").Nodes("color")
        Assert.Equal({"Red", "b"}, Pref.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        Assert.Equal({"tabs", "dynamic-height"}, Project.Nodes("RequireLibs").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        Assert.Equal({"home", "canvas"}, Project.Nodes("Content").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
    End Sub
End Module
