''' <summary>
''' Lets the user browse a tree of code snippets and insert one into the main form's editor.
''' Selecting a node shows its description, while double-clicking it puts the node's code in place
''' of the editor's current selection and closes the dialog.
''' </summary>
Public Class CodeTreeDialog

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub CodeTreeDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The snippet file is read from a Data folder under the application's directory, and only
        ' when the tree is still empty, so an already filled tree is not loaded twice.
        If CodeTree1.Nodes.Count = 0 Then CodeTree1.LoadData(My.Application.Info.DirectoryPath & "\Data\Java\Java.xml")
    End Sub

    Private Sub CodeTree1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodeTree1.DoubleClick

    End Sub

    Private Sub CodeTree1_NodeSelected(ByRef Node As GoogleWidgetEditor.CodeStore) Handles CodeTree1.NodeSelected
        lblDescription.Text = Node.Description
    End Sub

    Private Sub CodeTree1_NodeDoubleClicked(ByRef Node As GoogleWidgetEditor.CodeStore) Handles CodeTree1.NodeDoubleClicked
        frmMain.CodeTextBox1.SelectedText = Node.Code
        Me.Close()
    End Sub

    Private Sub CodeTree1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles CodeTree1.AfterSelect

    End Sub
End Class
