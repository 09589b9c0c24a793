<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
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
        Me.HelpSystem1 = New GoogleWidgetEditor.HelpSystem
        Me.SuspendLayout()
        '
        'HelpSystem1
        '
        Me.HelpSystem1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HelpSystem1.Location = New System.Drawing.Point(0, 0)
        Me.HelpSystem1.Name = "HelpSystem1"
        Me.HelpSystem1.Size = New System.Drawing.Size(689, 574)
        Me.HelpSystem1.TabIndex = 0
        '
        'frmHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(689, 574)
        Me.Controls.Add(Me.HelpSystem1)
        Me.Name = "frmHelp"
        Me.Text = "frmHelp"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpSystem1 As GoogleWidgetEditor.HelpSystem
End Class
