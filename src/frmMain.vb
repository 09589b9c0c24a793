' Main editor window: it holds one widget project in o_Widget and the project's file path in
' FileName, and routes menu and toolbar clicks to methods that create, load, save, build, preview
' and upload that project. Projects and code-store libraries are read through XmlSerializer, while
' saving and output go through the widget's Save and BuildXml calls. The preview methods build a
' test URL from the generated XML. That URL points either at a configured external host, after an
' FTP upload, or at a fixed local web folder, and it is shown in the preview pane. The editor
' CodeTextBox1 receives text from clipboard commands, snippets, user-pref tags, function names and
' code-store menu entries, and the code-store entries are arranged as nested menus taken from each
' entry's dotted namespace.
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.IO
Imports System.Text
Imports GoogleWidgetEditor.Utilities
Imports GoogleWidgetEditor.Utilities.Language

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The project being edited. NewProject replaces it with a new instance, so no other code
    ''' should keep a reference to an old one.
    ''' </summary>
    Private o_Widget As New Widget
    Private o_ClassGlobal As New ClassGlobal
    ''' <summary>
    ''' Path of the current project file. An empty value means the project has no path yet, so
    ''' SaveProject shows a Save dialog instead of saving directly.
    ''' </summary>
    Private FileName As String = String.Empty
    Private o_CodeHilight As New ClassCodeColor
    ''' <summary>
    ''' Filled by LoadCodeStoreItems and read by SetupCodeMenuItem. The constructor starts it as an
    ''' empty collection, so the menu builder can run before anything is loaded.
    ''' </summary>
    Dim o_CodeStoreCollection As CodeStoreCollection

    ''' <summary>
    ''' Saves straight to FileName when a path is known, and asks for one when there is no path or
    ''' when SaveAs is requested (Save As menu). Any exception is shown in a message box rather than
    ''' passed to the caller.
    ''' </summary>
    Public Function SaveProject(Optional ByVal SaveAs As Boolean = False) As Boolean

        Dim o_SaveFileDialog As New SaveFileDialog
        Try
            With o_SaveFileDialog
                ' Uses Or, not OrElse, so both conditions are evaluated. An empty FileName forces
                ' the dialog even when SaveAs is False.
                If String.IsNullOrEmpty(FileName) Or SaveAs Then
                    .Filter = "Widget Project (*.WXml)|*.WXml"

                    If String.IsNullOrEmpty(My.Settings.LAST_OPEN_PATH) Then
                        ' With no remembered folder, the dialog opens in the Data\Examples folder
                        ' under the application directory.
                        .InitialDirectory = My.Application.Info.DirectoryPath & "\Data\Examples"
                    Else
                        .InitialDirectory = My.Settings.LAST_OPEN_PATH
                    End If
                    ' If the dialog is cancelled, FileName stays as it was and nothing is written.
                    If .ShowDialog = Windows.Forms.DialogResult.OK Then
                        FileName = .FileName
                        ' The chosen file's folder is stored and reused as the dialog's starting
                        ' folder next time.
                        My.Settings.LAST_OPEN_PATH = System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(FileName))
                        If Not String.IsNullOrEmpty(FileName) Then
                            ShowHideMenu(False, False, False, False, False)
                            ' UnDirty follows Save, so if Save throws, the catch skips it and the
                            ' project keeps its dirty state.
                            o_Widget.Save(FileName)
                            o_Widget.UnDirty()
                        End If
                    End If
                Else
                    o_Widget.Save(FileName)
                    o_Widget.UnDirty()
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Reads the whole file and deserializes it as a Widget. Because oWidget is ByRef, the new
    ''' object replaces the caller's variable, or field, directly. Malformed XML makes Deserialize
    ''' throw, and this method does not catch it.
    ''' </summary>
    Private Sub LoadItems(ByVal filename As String, ByRef oWidget As Widget)
        Dim myInput As String = My.Computer.FileSystem.ReadAllText(filename)

        Dim myXml As New XmlSerializer(GetType(Widget))
        Dim myReader As New StringReader(myInput)

        oWidget = DirectCast(myXml.Deserialize(myReader), Widget)
    End Sub

    Private Sub InsertJavaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertJavaToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Turns the selected editor text into a named code snippet. The text is edited in a property
    ''' grid, added to the project and the tree, and then replaced in the editor by a placeholder.
    ''' </summary>
    Private Sub ConvertToSnippet()
        If CodeTextBox1.SelectionLength > 0 Then
            Dim code As String = CodeTextBox1.SelectedText
            If Not String.IsNullOrEmpty(code) Then
                Dim o_CodeSnippet As New CodeSnippet
                o_CodeSnippet.Code = code
                Dim AddItem As New AddItem
                ' The grid edits o_CodeSnippet itself, so the name and code typed in the dialog
                ' are already on the object when OK is pressed.
                AddItem.AddPropertyGrid.SelectedObject = o_CodeSnippet
                If AddItem.ShowDialog() = DialogResult.OK Then
                    o_Widget.Code_Snippets.Add(o_CodeSnippet)

                    GgeTreeView1.AddNodeItem(New ClassContainer(o_CodeSnippet, ClassContainer.enumClassType.CodeSnippet, True), Nothing)
                    ' The selection becomes the snippet's placeholder. For example, a snippet
                    ' named header turns the selected code into <%header%>.
                    CodeTextBox1.SelectedText = "<%" & o_CodeSnippet.Name & "%>"
                Else
                    ' On cancel the snippet was never added anywhere, so it is simply dropped.
                    o_CodeSnippet = Nothing
                End If

                ' The tree is refreshed whether or not the dialog was accepted.
                GgeTreeView1.RefreshNodes()
            End If
        End If
    End Sub

    Public Sub BuildOutPut()
        Try
            Dim output As New Output
            ' An empty string is passed to BuildXml as the view, the same value BuildPreview uses
            ' when no view is chosen.
            output.SetOutput(o_Widget.BuildXml(""))
            output.ShowDialog()

            output = Nothing

        Catch ex As Exception
            ' Build errors are shown in a message box.
            ErrorHandler.ShowError(ex.Message)
        End Try
    End Sub

    Private Sub CloseProject()

    End Sub

    ''' <summary>
    ''' Starts a fresh project, either empty or copied from a template file, but only when
    ''' CheckISDirty returns True. An empty project name from frmNew is reported and leaves the
    ''' current project untouched.
    ''' </summary>
    Private Sub NewProject()
        If Not o_Widget Is Nothing Then
            If CheckISDirty() = True Then
                Dim frmnew As New frmNew
                If frmnew.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim projectname As String = frmnew.ProjectName
                    If Not String.IsNullOrEmpty(projectname) Then
                        ' Clearing the path makes the next plain Save ask for a location, so a
                        ' template file is never overwritten by accident.
                        FileName = ""
                        If String.IsNullOrEmpty(frmnew.TemplateName) Then
                            o_Widget = New Widget
                        Else
                            ' The new instance is replaced by LoadItems through its ByRef
                            ' parameter. This line only matters if loading leaves it in place.
                            o_Widget = New Widget
                            LoadItems(frmnew.TemplateName, o_Widget)
                        End If
                        o_Widget.ProjectName = projectname
                        ' The tree must point at the new widget before PopulateTree runs, or it
                        ' would rebuild from the old project.
                        GgeTreeView1.WidgetClass = o_Widget
                        ShowHideMenu(False, False, False, False, False)
                        GgeTreeView1.PopulateTree()

                        ' The new project counts as unsaved, so closing or replacing it goes
                        ' through the dirty check.
                        o_Widget.IsDirty = True

                        ShowPreviewScreen(Application.StartupPath & "\Data\Help\Welcome.htm", False)
                    Else
                        MsgBox("Please Enter a project Name")
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' builds the preview screen
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function BuildPreview() As Boolean
        Try
            Dim URL As String = String.Empty

            ' If the view dialog is cancelled, the view is empty rather than aborting, so a
            ' preview is still attempted.
            Dim Test As New TestViews
            Dim View As String = ""

            If Test.ShowDialog() = Windows.Forms.DialogResult.OK Then
                View = Test.SelectedView
            Else
                View = ""
            End If

            URL = BuildTestUrl(View)

            ' An empty URL means a setting was missing and has been reported.
            If URL <> "" Then ShowPreviewScreen(URL, False)

            ' Returns True even when the URL was empty and no preview was shown.
            Return True

        Catch ex As Exception
            ErrorHandler.ShowError(ex.Message)
            ' False only when building or showing the preview throws; the error is shown in a
            ' message box.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' builds url that is used by ig.sandbox.gmodules.com
    ''' </summary>
    ''' <returns>the url if ok, else an empty string</returns>
    ''' <remarks></remarks>
    Private Function BuildTestUrl(Optional ByVal View As String = "") As String
        ' Returns an empty string after showing a message when a required setting or the project
        ' name is missing. Callers test for the empty string and skip their action.
        Dim Url As String = String.Empty
        Dim Host As String

        If String.IsNullOrEmpty(My.Settings.FTP_EXTERNAL_HOST) Then
            MsgBox("Please Enter a value for FTP_EXTERNAL_HOST in settings", MsgBoxStyle.Exclamation)
            Return ""
        End If

        If String.IsNullOrEmpty(o_Widget.ProjectName) Then
            MsgBox("Please Enter a Project Name", MsgBoxStyle.Exclamation)
            Return ""
        End If

        Host = My.Settings.FTP_EXTERNAL_HOST.Replace("http://", "")

        Dim Path As String
        Path = "http://" & Host & "/" & o_Widget.GetCleanedProjectName & ".xml"

        ' The view is placed in the query as given. An empty view yields view=&nocache=1 followed
        ' by &url= and the path. The path is appended without encoding.
        Url = "http://ig.sandbox.gmodules.com/gadgets/ifr?view=" & View & "&nocache=1" & "&url=" & Path

        Return Url
    End Function

    ''' <summary>
    ''' Builds the widget XML, writes it to &lt;cleaned name&gt;.xml in the application folder and
    ''' uploads that file under the same name. It returns True only when the upload call reports
    ''' success. On an exception the error is shown, and the function ends without a Return, which
    ''' gives the default False.
    ''' </summary>
    Public Function UploadPreview() As Boolean
        Try
            ' FTP_PASSWORD is not checked, so an empty password is passed on as it is.
            If String.IsNullOrEmpty(My.Settings.FTP_HOST) Then
                MsgBox("Please Enter a value for FTP_HOST in settings", MsgBoxStyle.Exclamation)
                Return False
            End If


            If String.IsNullOrEmpty(My.Settings.FTP_USERNAME) Then
                MsgBox("Please Enter a value for FTP_USERNAME in settings", MsgBoxStyle.Exclamation)
                Return False
            End If

            If String.IsNullOrEmpty(o_Widget.ProjectName) Then
                MsgBox("Please Enter a Project Name", MsgBoxStyle.Exclamation)
                Return False
            End If

            Dim str As String = o_Widget.BuildXml("")
            ' Append is False, so any earlier copy of the file is overwritten, and the text is
            ' written as UTF-8.
            My.Computer.FileSystem.WriteAllText(My.Application.Info.DirectoryPath & "\" & o_Widget.GetCleanedProjectName & ".xml", str, False, System.Text.Encoding.UTF8)

            Dim ftpclient As New FTP.FTPclient(My.Settings.FTP_HOST, My.Settings.FTP_USERNAME, My.Settings.FTP_PASSWORD)

            ' A failed upload is reported and returns False, so the caller shows no preview.
            If Not ftpclient.Upload(My.Application.Info.DirectoryPath & "\" & o_Widget.GetCleanedProjectName & ".xml", o_Widget.GetCleanedProjectName & ".xml") Then
                ErrorHandler.ShowError("Error Uploading File")
                Return False
            End If

            Return True
        Catch ex As Exception
            ErrorHandler.ShowError(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Writes the built XML into a fixed local web folder and previews it through a URL on the
    ''' local host. Unlike BuildPreview, the chosen view goes into BuildXml and not into the URL.
    ''' </summary>
    Public Function BuildTestToFile() As Boolean
        Try
            Dim URL As String = ""
            Dim folder As String = ""
            folder = "C:\wamp\www\shindig"

            ' Any existing copy for this project is deleted before the new file is written.
            If My.Computer.FileSystem.FileExists(folder & "\" & o_Widget.GetCleanedProjectName & ".xml") Then
                My.Computer.FileSystem.DeleteFile(folder & "\" & o_Widget.GetCleanedProjectName & ".xml")
            End If

            Dim str As String

            Dim Test As New TestViews
            Dim View As String = ""

            If Test.ShowDialog() = Windows.Forms.DialogResult.OK Then
                View = Test.SelectedView
            Else
                View = ""
            End If

            str = o_Widget.BuildXml(View)

            My.Computer.FileSystem.WriteAllText(folder & "\" & o_Widget.GetCleanedProjectName & ".xml", str, False, System.Text.Encoding.UTF8)

            ' The URL uses the same cleaned project name as the file written above, so the two
            ' must stay in step.
            URL = "http://shindig/gadgets/ifr?url=http://localhost/shindig/" & o_Widget.GetCleanedProjectName & ".xml?synd=open&nocache=1"

            ShowPreviewScreen(URL, False)

            Return True

        Catch ex As Exception
            ErrorHandler.ShowError(ex.Message)

        End Try
    End Function

    Public Function BuildUploadUrl() As String
        Try
            If String.IsNullOrEmpty(My.Settings.FTP_HOST) Then
                MsgBox("Please Enter a value for FTP_HOST in settings", MsgBoxStyle.Exclamation)
                Return ""
            End If

            If String.IsNullOrEmpty(My.Settings.FTP_USERNAME) Then
                MsgBox("Please Enter a value for FTP_USERNAME in settings", MsgBoxStyle.Exclamation)
                Return ""
            End If

            If String.IsNullOrEmpty(o_Widget.ProjectName) Then
                MsgBox("Please Enter a Project Name", MsgBoxStyle.Exclamation)
                Return ""
            End If

            Return My.Settings.FTP_EXTERNAL_HOST & "/" & o_Widget.GetCleanedProjectName & ".xml"

        Catch ex As Exception
            ErrorHandler.ShowError(ex.Message)

        End Try
        ' Reached only after an exception, which has been shown to the user.
        Return ""
    End Function

    ''' <summary>
    ''' The local FileName shadows the field, so saving a template never changes the project's own
    ''' path. A cancelled InputBox returns an empty string and nothing is written.
    ''' </summary>
    Private Sub SaveAsTemplate()
        Dim FileName As String = Microsoft.VisualBasic.InputBox("Enter Project Name", "Save Template")
        If Not String.IsNullOrEmpty(FileName) Then
            ' Templates go to Data\Project Templates with the .TXml extension, not the .WXml
            ' project extension.
            Dim Path As String = My.Application.Info.DirectoryPath & "\Data\Project Templates\" & FileName & ".TXml"

            o_Widget.Save(Path)
        End If
    End Sub

    Private Sub ConvertToSnippetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertToSnippetToolStripMenuItem.Click
        ConvertToSnippet()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        CodeTextBox1.Copy()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        CodeTextBox1.Paste()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        CodeTextBox1.Cut()
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        CodeTextBox1.SelectAll()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsRefresh.Click
        GgeTreeView1.RefreshNodes()
    End Sub

    ''' <summary>
    ''' The URL is asked for only after CheckISDirty returns True. An empty or cancelled entry
    ''' imports nothing.
    ''' </summary>
    Private Sub ImportWidgetFromUrlToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportWidgetFromUrlToolStripMenuItem.Click
        If CheckISDirty() = True Then
            Dim sURL As String = InputBox("Widget Url", "Widget Url")
            If Not String.IsNullOrEmpty(sURL) Then
                ImportFromUrl(sURL)
            End If
        End If
    End Sub

    Private Sub OpenToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripButton.Click
        OpenProject()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        SaveProject()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        NewProject()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Dim frm As New frmHelp
        frm.Show()
    End Sub

    Private Sub TSBBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBBack.Click
        InfoBox.GoBack()
    End Sub

    Private Sub TSBForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBForward.Click
        InfoBox.GoForward()
    End Sub

    Private Sub TSBHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBHome.Click
        ShowInfoScreen("HOME")
    End Sub

    Private Sub CopyToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripButton.Click
        CodeTextBox1.Copy()
    End Sub

    Private Sub CutToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripButton.Click
        CodeTextBox1.Cut()
    End Sub

    Private Sub PasteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripButton.Click
        CodeTextBox1.Paste()
    End Sub

    ''' <summary>
    ''' Closing a project runs the same path as New, including the dirty check and the new-project
    ''' dialog.
    ''' </summary>
    Private Sub CloseProjectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseProjectToolStripMenuItem.Click
        NewProject()
    End Sub

    Private Sub ImportFromClipBoardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportFromClipBoardToolStripMenuItem.Click
        ImportFromClipBoard()
    End Sub

    Private Sub SaveAsTemplateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsTemplateToolStripMenuItem.Click
        SaveAsTemplate()
    End Sub

    Private Sub BuildWidgetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuildWidgetToolStripMenuItem.Click
        BuildOutPut()
    End Sub

    Private Sub BuildAndTestShindigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuildAndTestShindigToolStripMenuItem.Click
        BuildTestToFile()
    End Sub

    Private Sub TSBPreviewScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBPreviewScreen.Click
        BuildPreview()
    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        NewProject()
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        OpenProject()
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        SaveProject()
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        SaveProject(True)
    End Sub

    Private Sub CopyTestUrlToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyTestUrlToClipboardToolStripMenuItem.Click
        ' The clipboard is cleared first, so when BuildTestUrl fails the clipboard is left empty
        ' rather than holding an older URL.
        Clipboard.Clear()
        Dim Url As String = BuildTestUrl("")
        If Url <> "" Then Clipboard.SetText(Url)
    End Sub

    Private Sub CopyUrlToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyUrlToClipboardToolStripMenuItem.Click
        Clipboard.Clear()
        ' Same pattern as the test URL: the clipboard is cleared, and text is set only when a
        ' non-empty address comes back.
        Dim Url As String = BuildUploadUrl()
        If Url <> "" Then Clipboard.SetText(Url)

    End Sub

    ''' <summary>
    ''' Shows a wait page before the upload, which blocks. DoEvents lets the pane draw that page
    ''' first. After a successful upload the sandbox preview is built, and on failure the welcome
    ''' page returns.
    ''' </summary>
    Private Sub BuildAndUploadToTestSiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuildAndUploadToTestSiteToolStripMenuItem.Click
        ShowPreviewScreen(My.Application.Info.DirectoryPath & "\Data\Output\PleaseWaitScreen.htm", False)
        Application.DoEvents()
        If UploadPreview() Then
            Application.DoEvents()
            BuildPreview()
        Else
            ShowPreviewScreen(System.Windows.Forms.Application.StartupPath & "\Data\Help\Welcome.htm", False)
            Application.DoEvents()
        End If
    End Sub

    Private Sub ImportXmlWidgetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportXmlWidgetToolStripMenuItem.Click
        ImportWidgetFromFile()
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        Dim options As New frmOptions
        options.ShowDialog()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim aboutbox As New frmAboutBox
        aboutbox.ShowDialog()
    End Sub

    Private Sub CutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem1.Click
        CodeTextBox1.Cut()
    End Sub

    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        CodeTextBox1.Copy()
    End Sub

    Private Sub PasteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem1.Click
        CodeTextBox1.Paste()
    End Sub

    Private Sub SelectAllToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem1.Click
        CodeTextBox1.SelectAll()
    End Sub

    Private Sub CodeManagerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodeManagerToolStripMenuItem.Click
        Dim frm As New frmCodeManager
        frm.ShowDialog()
        ' The code tree is reloaded after the manager dialog closes, so changes made there appear
        ' without a restart.
        CodeTree1.LoadData(My.Application.Info.DirectoryPath & "\Data\Java\Java.xml")
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        DeleteItem()
    End Sub

    ''' <summary>
    ''' Rebuilds both insert submenus each time the context menu opens. Each list is cleared first,
    ''' so the entries match the current user prefs and editor text and do not pile up.
    ''' </summary>
    Private Sub cmEditor_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmEditor.Opening
        Dim o_tags As New StringReplaceTags
        For Each userpref As UserPref In o_Widget.ModulePrefs.UserPrefs
            ' Each user pref becomes a replace tag, so a pref named color gives the menu entry
            ' __UP_color__.
            o_tags.AddTag("__UP_" & userpref.Name & "__")
        Next

        InsertReplaceTagToolStripMenuItem.DropDownItems.Clear()
        For Each replaceTag As StringReplaceTag In o_tags
            Dim tmp As ToolStripItem = InsertReplaceTagToolStripMenuItem.DropDownItems.Add(replaceTag.Name)
            ' New items get a new handler. The old items were removed by Clear, so no item ends up
            ' with two handlers.
            AddHandler tmp.Click, AddressOf InsertTag_Click
        Next

        ' Function names are taken from the editor text as it is when the menu opens.
        Dim o_Functionlist As String() = BuildFunctionList(CodeTextBox1.Text)

        InsertFunctionNameToolStripMenuItem.DropDownItems.Clear()
        For Each FunctionItem As String In o_Functionlist
            Dim tmp As ToolStripItem = InsertFunctionNameToolStripMenuItem.DropDownItems.Add(FunctionItem)
            AddHandler tmp.Click, AddressOf InsertFunctionName_Click
        Next
    End Sub

    Private Sub InsertTag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' sender is late-bound; the item's caption, which is the tag itself, replaces the editor
        ' selection.
        CodeTextBox1.SelectedText = sender.text
    End Sub

    Private Sub ToolStripRefreshTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripRefreshTree.Click
        GgeTreeView1.RefreshNodes()
    End Sub

    Private Sub ToolStripRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripRefresh.Click
        InfoBox.Refresh()
    End Sub

    Private Sub TSBAddCodeSnippet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBAddCodeSnippet.Click
        AddCodeSnippet()
    End Sub

    Private Sub TSBAddContent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBAddContent.Click
        AddContent()
    End Sub

    Private Sub TSBAddEnum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBAddEnum.Click
        AddEnum()
    End Sub

    Private Sub TSBUserPref_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBUserPref.Click
        AddUserPref()
    End Sub

    Private Sub TSBAddRequire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBAddRequire.Click
        AddRequirements()
    End Sub

    Private Sub TSBDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBDelete.Click
        DeleteItem()
    End Sub

#Region "CodeStore"
    ''' <summary>
    ''' Replaces the whole code-store collection with the file's contents. SetupCodeMenuItem must
    ''' run afterwards for the menus to show the new entries. Deserialization errors are not caught
    ''' here.
    ''' </summary>
    Private Sub LoadCodeStoreItems(ByVal filename As String)
        Dim myInput As String = My.Computer.FileSystem.ReadAllText(filename)

        Dim myXml As New XmlSerializer(GetType(CodeStoreCollection))
        Dim myReader As New StringReader(myInput)

        o_CodeStoreCollection = DirectCast(myXml.Deserialize(myReader), CodeStoreCollection)
    End Sub

    ''' <summary>
    ''' Each CodeStore becomes a menu item under InsertJavaToolStripMenuItem. Intermediate menus are
    ''' created from the dot-separated parts of its Name_Space, and a menu that already exists is
    ''' reused. For example, a.b and a.c share one a menu with submenus b and c.
    ''' </summary>
    Public Sub SetupCodeMenuItem()
        Dim oMenu As ToolStripMenuItem = Nothing
        Dim oMenuItem As ToolStripMenuItem = Nothing

        For Each o_Codestore As CodeStore In o_CodeStoreCollection
            oMenu = InsertJavaToolStripMenuItem
            ' An empty Name_Space still splits into one segment, the empty string, so the entry
            ' gets one extra menu level.
            For i As Integer = 0 To o_Codestore.Name_Space.Split(".").Length - 1
                If oMenu.DropDownItems.ContainsKey(o_Codestore.Name_Space.Split(".")(i)) Then
                    oMenu = oMenu.DropDownItems(o_Codestore.Name_Space.Split(".")(i))
                Else
                    ' A new level menu keeps the description of the entry that first created it,
                    ' and later entries under the same level do not change it.
                    oMenu = oMenu.DropDownItems.Add(o_Codestore.Name_Space.Split(".")(i), Nothing)
                    oMenu.ToolTipText = o_Codestore.Description
                    oMenu.Name = o_Codestore.Name_Space.Split(".")(i)

                End If
            Next

            If Not oMenu Is Nothing Then
                ' Clicking the entry itself also inserts code. Its caption matches none of the
                ' fixed captions, so EditMenuItem_Click falls to Case Else and inserts Code.
                oMenuItem = oMenu.DropDownItems.Add(o_Codestore.Name, Nothing, AddressOf EditMenuItem_Click)
                oMenuItem.Tag = o_Codestore
                oMenuItem.ToolTipText = o_Codestore.Description

                If Not String.IsNullOrEmpty(o_Codestore.Code) Then

                    ' Sub-items are added only for the code variants that are non-empty. Each
                    ' sub-item carries the same CodeStore in Tag, and its caption selects the
                    ' variant.
                    Dim oSubMenu As ToolStripMenuItem = oMenuItem.DropDownItems.Add("Old Api Code", Nothing, AddressOf EditMenuItem_Click)
                    oSubMenu.Tag = o_Codestore
                    oSubMenu.ToolTipText = o_Codestore.Description
                End If
                If Not String.IsNullOrEmpty(o_Codestore.Code2) Then
                    Dim oSubMenu As ToolStripMenuItem = oMenuItem.DropDownItems.Add("New Api Code", Nothing, AddressOf EditMenuItem_Click)
                    oSubMenu.Tag = o_Codestore
                    oSubMenu.ToolTipText = o_Codestore.Description
                End If
                If Not String.IsNullOrEmpty(o_Codestore.Example) Then
                    Dim oSubMenu As ToolStripMenuItem = oMenuItem.DropDownItems.Add("Example Code", Nothing, AddressOf EditMenuItem_Click)
                    oSubMenu.Tag = o_Codestore
                    oSubMenu.ToolTipText = o_Codestore.Description
                End If
            End If
        Next

    End Sub


    ''' <summary>
    ''' Shared click handler for every code-store menu item. It adds the entry's required library to
    ''' the widget once, then replaces the editor selection with the variant named by the clicked
    ''' caption.
    ''' </summary>
    Private Sub EditMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim o_CodeStore As CodeStore = Nothing
        If TypeOf sender.Tag Is CodeStore Then
            o_CodeStore = CType(sender.Tag, CodeStore)

            If Not String.IsNullOrEmpty(o_CodeStore.RequireLib) Then
                ' HasReqLib is checked first, so inserting the same entry twice does not add the
                ' library twice.
                If o_Widget.RequireLibs.HasReqLib(o_CodeStore.RequireLib) = False Then
                    o_Widget.RequireLibs.Add(o_CodeStore.RequireLib)
                End If
            End If

            ' Matching is done on the caption text, so the captions used here must stay identical
            ' to those set in SetupCodeMenuItem.
            Select Case sender.text.ToString
                Case "Old Api Code"
                    CodeTextBox1.SelectedText = o_CodeStore.Code
                Case "New Api Code"
                    CodeTextBox1.SelectedText = o_CodeStore.Code2
                Case "Example Code"
                    CodeTextBox1.SelectedText = o_CodeStore.Example
                Case Else
                    CodeTextBox1.SelectedText = o_CodeStore.Code
            End Select

        End If

    End Sub
#End Region

#Region "CodeTextBox"

    Private Sub CodeTextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodeTextBox1.KeyPress
        ' A typed tab replaces the selection with a tab character. Handled is set so the control
        ' does not process the key again.
        If e.KeyChar = Chr(Keys.Tab) Then
            CodeTextBox1.SelectedText = Chr(Keys.Tab)
            e.Handled = True
        End If
    End Sub

    Private Sub UndoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem1.Click
        CodeTextBox1.Undo()
    End Sub

    Private Sub RedoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem1.Click
        CodeTextBox1.Redo()
    End Sub

    Private Sub CodeTextBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CodeTextBox1.MouseMove
        ' Shows the line of the caret (SelectionStart), not the line under the pointer, and
        ' refreshes it whenever the mouse moves over the editor.
        StripLine.Text = "Line:" & CodeTextBox1.GetLineFromCharIndex(CodeTextBox1.SelectionStart)
    End Sub
#End Region

    ''' <summary>
    ''' InitializeComponent must run first so the designer controls exist. The empty collection then
    ''' keeps the code-store loop from iterating Nothing before anything is loaded.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        o_CodeStoreCollection = New CodeStoreCollection
    End Sub

#Region "code hilight"
    Private Sub InsertFunctionNameToolStripMenuItem_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFunctionNameToolStripMenuItem.DropDownOpening
    End Sub

    Private Sub InsertFunctionName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Inserts the clicked function name at the caret or over the current selection.
        CodeTextBox1.SelectedText = sender.text
    End Sub

    Private Sub CodeTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodeTextBox1.TextChanged

    End Sub
#End Region

End Class
