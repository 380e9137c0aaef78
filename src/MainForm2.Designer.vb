<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm2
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

    Friend WithEvents PageTabs As System.Windows.Forms.TabControl
    Friend WithEvents TabContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PathComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents MenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainTabPage As System.Windows.Forms.TabPage
    Friend WithEvents ErrorState As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents PrimaryTimer As System.Windows.Forms.Timer
    Friend WithEvents FileList As System.Windows.Forms.ListBox
    Friend WithEvents AppState As System.Windows.Forms.Timer
    Friend WithEvents ArchiveList As System.Windows.Forms.ListBox
    Friend WithEvents FileGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ArchiveGroup As System.Windows.Forms.GroupBox
    Friend WithEvents FlashList As System.Windows.Forms.ListBox
    Friend WithEvents FlashGroup As System.Windows.Forms.GroupBox
    Friend WithEvents TertiaryTimer As System.Windows.Forms.Timer
    Friend WithEvents QuaternaryTimer As System.Windows.Forms.Timer
    Friend WithEvents PreviewPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents AlignSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AlignmentMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopLeftMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopRightMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LeftMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CenterMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RightMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BottomLeftMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BottomMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BottomRightMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
