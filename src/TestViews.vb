''' <summary>
''' Asks which view of the widget to build or preview, from the names in Data\Views\Views.xml.
''' </summary>
Public Class TestViews

    ''' <summary>
    ''' Reads the combo box's text rather than a selected item, so callers read it after the dialog
    ''' closes.
    ''' </summary>
    Public ReadOnly Property SelectedView() As String
        Get
            Return cboViews.Text
        End Get
    End Property

    Private Sub TestViews_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each View As String In New Views().GetStandardValues(Nothing)
            cboViews.Items.Add(View)
        Next
        ' The first view is preselected, so OK without a choice still returns a name. The guard
        ' skips an empty list, where setting index 0 would throw.
        If cboViews.Items.Count > 0 Then cboViews.SelectedIndex = 0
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
