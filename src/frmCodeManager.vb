''' <summary>
''' Edits the code store behind the Code Box and the Insert Google Api menu. OK saves it back to its
''' file; Cancel leaves the file as it was.
''' </summary>
Public Class frmCodeManager
    Private _FileName As String = My.Application.Info.DirectoryPath & "\Data\Java\Java.xml"

    Private Sub frmCodeManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CodeTree1.LoadData(_FileName)
    End Sub

    ''' <summary>
    ''' Shows one entry in the grid and binds its Code, Code2 and RequireLib to the text boxes, so
    ''' typing edits the entry. Nothing clears the grid and the boxes.
    ''' </summary>
    Private Sub ShowEntry(ByVal Entry As CodeStore)
        PropertyGrid1.SelectedObject = Entry
        For Each Box As TextBox In New TextBox() {txtCode, txtCode2, txtRequireLib}
            ' Mono keeps a cleared binding writing to its old entry, so it is told to write no more.
            For Each OldBinding As Binding In Box.DataBindings : OldBinding.DataSourceUpdateMode = DataSourceUpdateMode.Never : Next
            Box.DataBindings.Clear()
            Box.Text = ""
            If Entry IsNot Nothing Then Box.DataBindings.Add("Text", Entry, CStr(Box.Tag), False, DataSourceUpdateMode.OnPropertyChanged)
        Next
    End Sub

    Private Sub CodeTree1_NodeSelected(ByRef Node As CodeStore) Handles CodeTree1.NodeSelected
        ShowEntry(Node)
    End Sub

    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As System.Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        ' Name and Name_Space place the entry in the tree.
        CodeTree1.RefreshData()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim oCodeStore As New CodeStore
        Dim AddItem As New AddItem
        AddItem.AddPropertyGrid.SelectedObject = oCodeStore
        If AddItem.ShowDialog() = Windows.Forms.DialogResult.OK Then
            CodeTree1.CodeStoreCollection.Add(oCodeStore)
            CodeTree1.RefreshData()
            ShowEntry(oCodeStore)
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If PropertyGrid1.SelectedObject IsNot Nothing Then
            CodeTree1.CodeStoreCollection.Remove(CType(PropertyGrid1.SelectedObject, CodeStore))
            CodeTree1.RefreshData()
            ShowEntry(Nothing)
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        CodeTree1.CodeStoreCollection.Save(_FileName)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
