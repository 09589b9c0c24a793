''' <summary>
''' Shows the built gadget XML read-only, so it can be selected and copied.
''' </summary>
Public Class Output

    Public Sub SetOutput(ByVal Text As String)
        txtOutput.Text = Text
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
