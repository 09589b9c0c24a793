<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GGETreeView
    Inherits System.Windows.Forms.TreeView

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows.Forms Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows.Forms Form Designer
    'It can be modified using the Windows.Forms Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GGETreeView))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImageList1.Images.SetKeyName(0, "USER")
        Me.ImageList1.Images.SetKeyName(1, "ac0037-16.ico")
        Me.ImageList1.Images.SetKeyName(2, "ac0049-16.ico")
        Me.ImageList1.Images.SetKeyName(3, "APP")
        Me.ImageList1.Images.SetKeyName(4, "MODULE")
        Me.ImageList1.Images.SetKeyName(5, "OPEN_FOLDER")
        '
        'GGETreeView
        '
        Me.LineColor = System.Drawing.Color.Black
        Me.Size = New System.Drawing.Size(291, 310)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
