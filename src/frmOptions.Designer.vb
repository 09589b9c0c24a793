<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblFtpHost = New System.Windows.Forms.Label
        Me.txtFtpHost = New System.Windows.Forms.TextBox
        Me.lblFtpUserName = New System.Windows.Forms.Label
        Me.txtFtpUserName = New System.Windows.Forms.TextBox
        Me.lblFtpPassword = New System.Windows.Forms.Label
        Me.txtFtpPassword = New System.Windows.Forms.TextBox
        Me.lblFtpExternalHost = New System.Windows.Forms.Label
        Me.txtFtpExternalHost = New System.Windows.Forms.TextBox
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblFtpHost
        '
        Me.lblFtpHost.AutoSize = True
        Me.lblFtpHost.Location = New System.Drawing.Point(12, 15)
        Me.lblFtpHost.Name = "lblFtpHost"
        Me.lblFtpHost.Text = "FTP Host"
        '
        'txtFtpHost
        '
        Me.txtFtpHost.Location = New System.Drawing.Point(100, 12)
        Me.txtFtpHost.Name = "txtFtpHost"
        Me.txtFtpHost.Size = New System.Drawing.Size(240, 20)
        Me.txtFtpHost.TabIndex = 0
        '
        'lblFtpUserName
        '
        Me.lblFtpUserName.AutoSize = True
        Me.lblFtpUserName.Location = New System.Drawing.Point(12, 45)
        Me.lblFtpUserName.Name = "lblFtpUserName"
        Me.lblFtpUserName.Text = "User Name"
        '
        'txtFtpUserName
        '
        Me.txtFtpUserName.Location = New System.Drawing.Point(100, 42)
        Me.txtFtpUserName.Name = "txtFtpUserName"
        Me.txtFtpUserName.Size = New System.Drawing.Size(240, 20)
        Me.txtFtpUserName.TabIndex = 1
        '
        'lblFtpPassword
        '
        Me.lblFtpPassword.AutoSize = True
        Me.lblFtpPassword.Location = New System.Drawing.Point(12, 75)
        Me.lblFtpPassword.Name = "lblFtpPassword"
        Me.lblFtpPassword.Text = "Password"
        '
        'txtFtpPassword
        '
        Me.txtFtpPassword.Location = New System.Drawing.Point(100, 72)
        Me.txtFtpPassword.Name = "txtFtpPassword"
        Me.txtFtpPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtFtpPassword.Size = New System.Drawing.Size(240, 20)
        Me.txtFtpPassword.TabIndex = 2
        '
        'lblFtpExternalHost
        '
        Me.lblFtpExternalHost.AutoSize = True
        Me.lblFtpExternalHost.Location = New System.Drawing.Point(12, 105)
        Me.lblFtpExternalHost.Name = "lblFtpExternalHost"
        Me.lblFtpExternalHost.Text = "External Host"
        '
        'txtFtpExternalHost
        '
        Me.txtFtpExternalHost.Location = New System.Drawing.Point(100, 102)
        Me.txtFtpExternalHost.Name = "txtFtpExternalHost"
        Me.txtFtpExternalHost.Size = New System.Drawing.Size(240, 20)
        Me.txtFtpExternalHost.TabIndex = 3
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(192, 135)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 4
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(273, 135)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 5
        Me.Cancel_Button.Text = "Cancel"
        '
        'frmOptions
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(352, 170)
        Me.Controls.Add(Me.lblFtpHost)
        Me.Controls.Add(Me.txtFtpHost)
        Me.Controls.Add(Me.lblFtpUserName)
        Me.Controls.Add(Me.txtFtpUserName)
        Me.Controls.Add(Me.lblFtpPassword)
        Me.Controls.Add(Me.txtFtpPassword)
        Me.Controls.Add(Me.lblFtpExternalHost)
        Me.Controls.Add(Me.txtFtpExternalHost)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFtpHost As System.Windows.Forms.Label
    Friend WithEvents txtFtpHost As System.Windows.Forms.TextBox
    Friend WithEvents lblFtpUserName As System.Windows.Forms.Label
    Friend WithEvents txtFtpUserName As System.Windows.Forms.TextBox
    Friend WithEvents lblFtpPassword As System.Windows.Forms.Label
    Friend WithEvents txtFtpPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblFtpExternalHost As System.Windows.Forms.Label
    Friend WithEvents txtFtpExternalHost As System.Windows.Forms.TextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
