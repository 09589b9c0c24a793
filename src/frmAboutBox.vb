Partial Public NotInheritable Class frmAboutBox

    ''' <summary>
    ''' Fills the window caption and labels from the assembly's informational attributes each time
    ''' the form loads, so the box needs no hard-coded text.
    ''' </summary>
    Private Sub frmAboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An empty Title falls back to the assembly name without its extension.
        Dim AppName As String = If(My.Application.Info.Title <> "", My.Application.Info.Title, System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName))
        Me.Text = String.Format("About {0}", AppName)
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Application.Info.Description

    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' Closing the form is the only action the OK button takes.
        Me.Close()
    End Sub

End Class
