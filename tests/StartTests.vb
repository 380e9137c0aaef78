''' <summary>
''' Builds a MainForm2 without showing it and checks its starting layout: the default tab is
''' selected, the tab strip uses TabContextMenu, and the menu and alignment submenu hold their items
''' in the exact order listed. Renaming or reordering any item fails the test.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainFormHasDefaultTabAndContextMenu()
        Using form As New MainForm2
            Assert.Equal("Domyślny", form.PageTabs.SelectedTab.Text)
            Assert.Same(form.TabContextMenu, form.PageTabs.ContextMenuStrip)
            Assert.Equal({"PathComboBox", "MenuSeparator", "OpenMenuItem", "RefreshMenuItem", "CloseMenuItem", "AlignSeparator", "AlignmentMenuItem"},
                         form.TabContextMenu.Items.Cast(Of ToolStripItem).Select(Function(item) item.Name))
            Assert.Equal({"TopLeftMenuItem", "TopMenuItem", "TopRightMenuItem", "LeftMenuItem", "CenterMenuItem", "RightMenuItem", "BottomLeftMenuItem", "BottomMenuItem", "BottomRightMenuItem"},
                         form.AlignmentMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(item) item.Name))
        End Using
    End Sub
End Class
