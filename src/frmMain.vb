<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CloseProjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CodeManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RedoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents StripLine As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BuildAndTestShindigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertFunctionNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Dim o_CodeStoreCollection As CodeStoreCollection

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure MyBase.Dispose still runs if disposing the container throws.
        ' Without it, the form's window handle and child controls would be left undisposed.
        Try
            ' disposing is False when this is called from the finalizer, where other managed
            ' objects may already be finalized. For that reason the container is only disposed on
            ' an explicit Dispose. components stays Nothing if the designer added no component
            ' that needs it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call disposes the controls in the Controls collection, which components
            ' does not hold. It must run last and for both values of disposing.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
