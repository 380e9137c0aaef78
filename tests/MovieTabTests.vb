Imports System.Reflection
Imports AxShockwaveFlashObjects

''' <summary>
''' Each test gets a fresh form over its own temporary movies folder, which Dispose deletes.
''' </summary>
Public Class MovieTabTests
    Implements IDisposable

    Private ReadOnly root As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly form As New MainForm2

    Public Sub New()
        ' The empty folder has no player movie and should not be listed; intro holds main.swf and
        ' demo holds alive.swf, so both file names count as movies.
        IO.Directory.CreateDirectory(IO.Path.Combine(root, "empty"))
        For Each name As String In {"intro", "demo"}
            IO.Directory.CreateDirectory(IO.Path.Combine(root, name, "Player", name))
            IO.File.WriteAllBytes(IO.Path.Combine(root, name, "Player", name, If(name = "intro", "main.swf", "alive.swf")), {})
        Next
        ' The trailing backslash matches the folder's default form; OpenTabCount is shared across
        ' tests, so it is reset for every test.
        UpdateHelper.MoviesFolder = root & "\"
        UpdateHelper.OpenTabCount = 0
        ' Showing the form runs its load step, which fills FileList and PathComboBox.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        IO.Directory.Delete(root, True)
    End Sub

    Private Function OpenIntro() As AxShockwaveFlash
        form.PathComboBox.Text = "intro"
        form.OpenMenuItem.PerformClick()
        ' The movie control is expected to be the first control on the newly selected tab.
        Return CType(form.PageTabs.SelectedTab.Controls(0), AxShockwaveFlash)
    End Function

    <Fact>
    Public Sub LoadListsMovieFolders()
        Assert.True(form.IsLoaded)
        Assert.Equal({root & "\demo\Player\demo\alive.swf", root & "\intro\Player\intro\main.swf"},
                     form.FileList.Items.Cast(Of String).OrderBy(Function(path) path))
        Assert.Equal({"demo", "intro"}, form.PathComboBox.Items.Cast(Of String).OrderBy(Function(name) name))
    End Sub

    <Fact>
    Public Sub OpenAddsSelectedTabWithTheMovieAndCountsUp()
        Dim movie As AxShockwaveFlash = OpenIntro()
        Assert.Equal("intro", form.PageTabs.SelectedTab.Text)
        Assert.Equal(root & "\intro\Player\intro\main.swf", movie.Movie)
        Assert.Equal(1, UpdateHelper.OpenTabCount)
    End Sub

    <Fact>
    Public Sub RefreshReloadsIntoNewControlButNotOnDefaultTab()
        form.PathComboBox.Text = "intro"
        form.RefreshMenuItem.PerformClick()
        ' On the default tab, refresh adds no movie control, leaving its two controls.
        Assert.Equal(2, form.MainTabPage.Controls.Count)
        Dim movie As AxShockwaveFlash = OpenIntro()
        form.RefreshMenuItem.PerformClick()
        Dim reloaded = CType(form.PageTabs.SelectedTab.Controls(0), AxShockwaveFlash)
        Assert.NotSame(movie, reloaded)
        Assert.Equal(movie.Movie, reloaded.Movie)
        ' The tab's own movie is reloaded, whatever name PathComboBox holds.
        form.FileList.Items.Add(root & "\promo\Player\promo\alive.swf")
        form.PathComboBox.Text = "demo"
        form.OpenMenuItem.PerformClick()
        form.PathComboBox.Text = "promo"
        form.RefreshMenuItem.PerformClick()
        Assert.Equal(root & "\demo\Player\demo\alive.swf", CType(form.PageTabs.SelectedTab.Controls(0), AxShockwaveFlash).Movie)
    End Sub

    <Fact>
    Public Sub AlignItemSetsAlignMode()
        Dim movie As AxShockwaveFlash = OpenIntro()
        form.BottomRightMenuItem.PerformClick()
        ' Bottom right sets bits 8 and 2, and 8 + 2 = 10.
        Assert.Equal(10, movie.AlignMode)
    End Sub

    <Fact>
    Public Sub CloseRemovesTabAndCountsDownButKeepsLastTab()
        OpenIntro()
        form.CloseMenuItem.PerformClick()
        ' The second click finds only the default tab, which stays; the count returns to 0 rather
        ' than going below it.
        form.CloseMenuItem.PerformClick()
        Assert.Equal({"Domyślny"}, form.PageTabs.TabPages.Cast(Of TabPage).Select(Function(page) page.Text))
        Assert.Equal(0, UpdateHelper.OpenTabCount)
    End Sub

    <Fact>
    Public Sub FlashCallShowsTheRequest()
        Dim movie As AxShockwaveFlash = OpenIntro()
        ' An event can only be raised by its own class, so the handler is read from the private
        ' FlashCallEvent field and invoked as the movie would invoke it.
        Dim flashCall = CType(GetType(AxShockwaveFlash).GetField("FlashCallEvent", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(movie), EventHandler(Of FlashCallEventArgs))
        flashCall(movie, New FlashCallEventArgs("<invoke name=""ready""/>"))
        ' The request text is expected verbatim in the status label.
        Assert.Equal("<invoke name=""ready""/>", form.StatusLabel.Text)
    End Sub
End Class
