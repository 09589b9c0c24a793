''' <summary>
''' Shows help topics from a list file as a tree and opens each chosen topic in its own browser tab.
''' LoadItems must run first: it fills the HelpFileCollection from the list path, keeps the base
''' folder for local pages and rebuilds the tree. Double-clicking a topic node reads the HelpList
''' stored in its Tag, opens a new tab holding a browser that fills it, and navigates either to a
''' file under the base folder or straight to the item's Url. The toolbar buttons act on the browser
''' in the selected tab, and both close commands remove and dispose that tab.
''' </summary>
Public Class HelpSystem
    ''' <summary>
    ''' Set only by LoadItems and then enumerated by LoadTree.
    ''' </summary>
    Dim o_Help As HelpFileCollection
    Dim HelpPath As String = ""
    ''' <summary>
    ''' Loads the list before storing the path and building the tree; each call replaces the
    ''' collection and clears the tree.
    ''' </summary>
    Public Sub LoadItems(ByVal HelpPath As String, ByVal HelpListPath As String)
        o_Help = New HelpFileCollection
        o_Help.LoadList(HelpListPath)
        Me.HelpPath = HelpPath

        LoadTree()
    End Sub

    ''' <summary>
    ''' Every call adds a fresh tab and selects it, so opening the same topic twice gives two tabs;
    ''' toolbar commands then reach this browser through the selection.
    ''' </summary>
    Private Function LoadHelpPage(ByVal PageName As String, ByVal Title As String) As GoogleWidgetEditor.WebBrowser
        Dim b_SBrowser As New GoogleWidgetEditor.WebBrowser
        Dim o_New As New TabPage
        o_New.Name = PageName
        o_New.Text = Title
        o_New.Font = New Font("Arial", 10, FontStyle.Regular)
        b_SBrowser.Dock = DockStyle.Fill
        b_SBrowser.ScriptErrorsSuppressed = True
        o_New.Controls.Add(b_SBrowser)
        TabControl1.TabPages.Add(o_New)
        TabControl1.SelectedTab = o_New
        Return b_SBrowser
    End Function
    Private Function GetActiveWebControl() As GoogleWidgetEditor.WebBrowser
        If TabControl1.SelectedTab IsNot Nothing Then
            ' Pages made by LoadHelpPage hold only the browser, so the first control is taken as
            ' it.
            Dim b_SBrowser As GoogleWidgetEditor.WebBrowser = TabControl1.SelectedTab.Controls(0)
            If b_SBrowser IsNot Nothing Then
                Return b_SBrowser
            End If
        End If
        Return Nothing
    End Function


    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        If TabControl1.SelectedTab IsNot Nothing Then
            Dim o_Page As TabPage = TabControl1.SelectedTab
            TabControl1.TabPages.Remove(TabControl1.SelectedTab)
            ' A removed page is not disposed by the tabs, so its browser is released here.
            o_Page.Dispose()
        End If
    End Sub

#Region " Tree Functions "
    Private Sub LoadTree()
        HelpTree.Nodes.Clear()
        Dim o_Root As TreeNode = HelpTree.Nodes.Add("Help")
        For Each o_Entry As HelpList In o_Help
            AddNode(o_Root, o_Entry)
        Next
        o_Root.ExpandAll()
    End Sub
    Private Function AddNode(ByVal o_TreeNode As TreeNode, ByVal o_HelpItem As HelpList) As TreeNode
        Dim o_Node As TreeNode = Nothing
        Dim o_Topic As TreeNode = Nothing

        ' Entries sharing a Category share one bold node, found by using the category as its key;
        ' for example, two entries with Category "Basics" give one "Basics" node with two topics
        ' under it.
        If o_TreeNode.Nodes.ContainsKey(o_HelpItem.Category) = True Then
            o_Node = o_TreeNode.Nodes.Item(o_HelpItem.Category)
        Else
            o_Node = o_TreeNode.Nodes.Add(o_HelpItem.Category, o_HelpItem.Category)
        End If
        o_Node.NodeFont = New Font("Arial", 10, FontStyle.Bold)

        ' A repeated HelpKey under one category reuses its node, and the Tag below is overwritten,
        ' so the last such entry wins.
        If o_Node.Nodes.ContainsKey(o_HelpItem.HelpKey) = True Then
            o_Topic = o_Node.Nodes(o_HelpItem.HelpKey)
        Else
            o_Topic = o_Node.Nodes.Add(o_HelpItem.HelpKey, o_HelpItem.Description)
        End If
        o_Topic.NodeFont = New Font("Arial", 10, FontStyle.Regular)
        o_Topic.Tag = o_HelpItem
        Return o_Topic
    End Function

    Private Sub HelpTree_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpTree.DoubleClick
        If HelpTree.SelectedNode IsNot Nothing AndAlso HelpTree.SelectedNode.Tag IsNot Nothing Then
            Dim o_Item As HelpList = HelpTree.SelectedNode.Tag
            If o_Item IsNot Nothing Then
                Dim b_Browser As WebBrowser = LoadHelpPage(o_Item.HelpKey, o_Item.Description)
                ' Local Urls are relative to the folder given to LoadItems: folder "help" and Url
                ' "intro.htm" give "help\intro.htm".
                If o_Item.IsLocal Then
                    b_Browser.Navigate(IO.Path.Combine(Me.HelpPath, o_Item.Url))
                Else
                    b_Browser.Navigate(o_Item.Url)
                End If
            End If
        End If
    End Sub
#End Region

#Region " Toolbar functions "
    Private Sub TSBRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBRefresh.Click
        Dim b_SBrowser As GoogleWidgetEditor.WebBrowser = GetActiveWebControl()
        If b_SBrowser IsNot Nothing Then
            b_SBrowser.Refresh()
        End If
    End Sub

    Private Sub TSBBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBBack.Click
        Dim b_SBrowser As GoogleWidgetEditor.WebBrowser = GetActiveWebControl()
        If b_SBrowser IsNot Nothing Then
            b_SBrowser.GoBack()
        End If
    End Sub

    Private Sub TSBForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBForward.Click
        Dim b_SBrowser As GoogleWidgetEditor.WebBrowser = GetActiveWebControl()
        If b_SBrowser IsNot Nothing Then
            b_SBrowser.GoForward()
        End If
    End Sub

    Private Sub TSBClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBClose.Click
        If TabControl1.SelectedTab IsNot Nothing Then
            Dim o_Page As TabPage = TabControl1.SelectedTab
            TabControl1.TabPages.Remove(TabControl1.SelectedTab)
            ' A removed page is not disposed by the tabs, so its browser is released here.
            o_Page.Dispose()
        End If
    End Sub
#End Region

    Private Sub HelpTree_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles HelpTree.AfterSelect
    End Sub
End Class
