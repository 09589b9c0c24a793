Imports GoogleWidgetEditor

Public Class OptionsTests
    ''' <summary>Tools > Options: OK saves the FTP settings, which read back after a reload.</summary>
    <Fact>
    Public Sub OptionsSavesFtpSettings()
        Using f As New frmMain, ui As New Ui
            f.Show()
            ui.Answer(Of frmOptions)(Sub(d)
                                         d.txtFtpHost.Text = "127.0.0.1:2121"
                                         d.txtFtpExternalHost.Text = "http://127.0.0.1/gadgets"
                                         d.OK_Button.PerformClick()
                                     End Sub)
            f.OptionsToolStripMenuItem.PerformClick()
            ' The second dialog types a new host and then cancels. The reload below proves that
            ' "cancelled" was never saved.
            ui.Answer(Of frmOptions)(Sub(d)
                                         d.txtFtpHost.Text = "cancelled"
                                         d.Cancel_Button.PerformClick()
                                     End Sub)
            f.OptionsToolStripMenuItem.PerformClick()
        End Using
        ' Reload drops the values held in memory and reads back the saved ones, so the assertions
        ' show that OK really stored them.
        Global.GoogleWidgetEditor.My.Settings.Reload()
        Assert.Equal("127.0.0.1:2121", Global.GoogleWidgetEditor.My.Settings.FTP_HOST)
        Assert.Equal("http://127.0.0.1/gadgets", Global.GoogleWidgetEditor.My.Settings.FTP_EXTERNAL_HOST)
    End Sub
End Class
