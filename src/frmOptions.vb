''' <summary>
''' Edits the FTP settings used to upload and preview the widget. OK saves them; Cancel leaves them
''' as they were.
''' </summary>
Public Class frmOptions

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtFtpHost.Text = My.Settings.FTP_HOST
        txtFtpUserName.Text = My.Settings.FTP_USERNAME
        txtFtpPassword.Text = My.Settings.FTP_PASSWORD
        txtFtpExternalHost.Text = My.Settings.FTP_EXTERNAL_HOST
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        My.Settings.FTP_HOST = txtFtpHost.Text
        My.Settings.FTP_USERNAME = txtFtpUserName.Text
        My.Settings.FTP_PASSWORD = txtFtpPassword.Text
        My.Settings.FTP_EXTERNAL_HOST = txtFtpExternalHost.Text
        My.Settings.Save()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
