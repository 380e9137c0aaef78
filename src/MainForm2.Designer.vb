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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PageTabs = New System.Windows.Forms.TabControl()
        Me.TabContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PathComboBox = New System.Windows.Forms.ToolStripComboBox()
        Me.MenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlignSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.AlignmentMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopLeftMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopRightMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LeftMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CenterMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RightMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BottomLeftMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BottomMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BottomRightMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainTabPage = New System.Windows.Forms.TabPage()
        Me.FileGroup = New System.Windows.Forms.GroupBox()
        Me.FileList = New System.Windows.Forms.ListBox()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.TertiaryTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PageTabs.SuspendLayout()
        Me.TabContextMenu.SuspendLayout()
        Me.MainTabPage.SuspendLayout()
        Me.FileGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'PageTabs
        '
        Me.PageTabs.ContextMenuStrip = Me.TabContextMenu
        Me.PageTabs.Controls.Add(Me.MainTabPage)
        Me.PageTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageTabs.Location = New System.Drawing.Point(0, 0)
        Me.PageTabs.Name = "PageTabs"
        Me.PageTabs.SelectedIndex = 0
        Me.PageTabs.Size = New System.Drawing.Size(640, 400)
        Me.PageTabs.TabIndex = 0
        '
        'TabContextMenu
        '
        Me.TabContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PathComboBox, Me.MenuSeparator, Me.OpenMenuItem, Me.RefreshMenuItem, Me.CloseMenuItem, Me.AlignSeparator, Me.AlignmentMenuItem})
        Me.TabContextMenu.Name = "TabContextMenu"
        '
        'PathComboBox
        '
        Me.PathComboBox.Name = "PathComboBox"
        Me.PathComboBox.Size = New System.Drawing.Size(160, 23)
        '
        'MenuSeparator
        '
        Me.MenuSeparator.Name = "MenuSeparator"
        '
        'OpenMenuItem
        '
        Me.OpenMenuItem.Name = "OpenMenuItem"
        Me.OpenMenuItem.Text = "Otwórz"
        '
        'RefreshMenuItem
        '
        Me.RefreshMenuItem.Name = "RefreshMenuItem"
        Me.RefreshMenuItem.Text = "Odśwież"
        '
        'CloseMenuItem
        '
        Me.CloseMenuItem.Name = "CloseMenuItem"
        Me.CloseMenuItem.Text = "Zamknij"
        '
        'AlignSeparator
        '
        Me.AlignSeparator.Name = "AlignSeparator"
        '
        'AlignmentMenuItem
        '
        Me.AlignmentMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TopLeftMenuItem, Me.TopMenuItem, Me.TopRightMenuItem, Me.LeftMenuItem, Me.CenterMenuItem, Me.RightMenuItem, Me.BottomLeftMenuItem, Me.BottomMenuItem, Me.BottomRightMenuItem})
        Me.AlignmentMenuItem.Name = "AlignmentMenuItem"
        Me.AlignmentMenuItem.Text = "Wyrównanie"
        '
        'TopLeftMenuItem
        '
        Me.TopLeftMenuItem.Name = "TopLeftMenuItem"
        Me.TopLeftMenuItem.Text = "Lewy górny"
        '
        'TopMenuItem
        '
        Me.TopMenuItem.Name = "TopMenuItem"
        Me.TopMenuItem.Text = "Górny"
        '
        'TopRightMenuItem
        '
        Me.TopRightMenuItem.Name = "TopRightMenuItem"
        Me.TopRightMenuItem.Text = "Prawy górny"
        '
        'LeftMenuItem
        '
        Me.LeftMenuItem.Name = "LeftMenuItem"
        Me.LeftMenuItem.Text = "Lewy"
        '
        'CenterMenuItem
        '
        Me.CenterMenuItem.Name = "CenterMenuItem"
        Me.CenterMenuItem.Text = "Środek"
        '
        'RightMenuItem
        '
        Me.RightMenuItem.Name = "RightMenuItem"
        Me.RightMenuItem.Text = "Prawy"
        '
        'BottomLeftMenuItem
        '
        Me.BottomLeftMenuItem.Name = "BottomLeftMenuItem"
        Me.BottomLeftMenuItem.Text = "Lewy dolny"
        '
        'BottomMenuItem
        '
        Me.BottomMenuItem.Name = "BottomMenuItem"
        Me.BottomMenuItem.Text = "Dolny"
        '
        'BottomRightMenuItem
        '
        Me.BottomRightMenuItem.Name = "BottomRightMenuItem"
        Me.BottomRightMenuItem.Text = "Prawy dolny"
        '
        'MainTabPage
        '
        Me.MainTabPage.Controls.Add(Me.FileGroup)
        Me.MainTabPage.Controls.Add(Me.StatusLabel)
        Me.MainTabPage.Name = "MainTabPage"
        Me.MainTabPage.Text = "Domyślny"
        Me.MainTabPage.UseVisualStyleBackColor = True
        '
        'FileGroup
        '
        Me.FileGroup.Controls.Add(Me.FileList)
        Me.FileGroup.Location = New System.Drawing.Point(8, 8)
        Me.FileGroup.Name = "FileGroup"
        Me.FileGroup.Size = New System.Drawing.Size(600, 320)
        Me.FileGroup.Text = "Pliki"
        '
        'FileList
        '
        Me.FileList.Location = New System.Drawing.Point(8, 20)
        Me.FileList.Name = "FileList"
        Me.FileList.Size = New System.Drawing.Size(584, 290)
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Location = New System.Drawing.Point(8, 336)
        Me.StatusLabel.Name = "StatusLabel"
        '
        'TertiaryTimer
        '
        Me.TertiaryTimer.Enabled = True
        '
        'MainForm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 400)
        Me.Controls.Add(Me.PageTabs)
        Me.Name = "MainForm2"
        Me.Text = "Odtwarzacz"
        Me.PageTabs.ResumeLayout(False)
        Me.TabContextMenu.ResumeLayout(False)
        Me.MainTabPage.ResumeLayout(False)
        Me.MainTabPage.PerformLayout()
        Me.FileGroup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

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
