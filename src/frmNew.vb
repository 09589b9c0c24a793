Public Class frmNew
    ''' <summary>
    ''' Full paths of the templates offered, in the order of the list after its first "(none)" entry.
    ''' </summary>
    Private _Templates As New List(Of String)

    Public ReadOnly Property ProjectName() As String
        Get
            Return txtProjectName.Text.Trim
        End Get
    End Property

    ''' <summary>
    ''' The chosen template's full path, or an empty string for none.
    ''' </summary>
    Public ReadOnly Property TemplateName() As String
        Get
            If cboTemplate.SelectedIndex > 0 Then Return _Templates(cboTemplate.SelectedIndex - 1)
            Return ""
        End Get
    End Property

    Private Sub frmNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboTemplate.Items.Add("(none)")
        For Each sFile As String In My.Computer.FileSystem.GetFiles(My.Application.Info.DirectoryPath & "\Data\Project Templates", FileIO.SearchOption.SearchTopLevelOnly, "*.TXml")
            _Templates.Add(sFile)
            cboTemplate.Items.Add(IO.Path.GetFileNameWithoutExtension(sFile))
        Next
        cboTemplate.SelectedIndex = 0
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
