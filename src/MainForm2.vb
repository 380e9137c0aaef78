' Plays Flash movies in tabs. On load, the form scans the movies folder, lists in FileList the
' main.swf and alive.swf paths that exist, and lists in PathComboBox the folders that have one.
' The Open, Refresh and Close menu items then create, rebuild or tear down a Flash control on a
' tab page, and keep the shared UpdateHelper.OpenTabCount in step. Messages that a movie sends
' through FlashCall go to StatusLabel, and the alignment items change the control on the selected
' tab. The form also has helpers that read hardware identifiers through WMI, hash strings to hex
' MD5, and build random numbers and letter strings.
Imports System.Text.RegularExpressions
Imports System.Management
Imports System.Security.Cryptography
Imports System.Text
Partial Public Class MainForm2
    ''' <summary>
    ''' Set to True only at the end of Load, after FileList and PathComboBox are filled.
    ''' </summary>
    Public IsLoaded As Boolean = False
    Function ReadBiosSerial() As String
        Dim serial As String = String.Empty
        Dim mc As New ManagementClass("")
        Dim moc As ManagementObjectCollection = mc.GetInstances()

        ' Only the first instance's value is kept, because later instances are skipped once serial
        ' is non-empty. An empty collection returns String.Empty.
        For Each mo As ManagementObject In moc
            If serial = String.Empty Then
                serial = mo.Properties("").Value.ToString()
            End If
        Next

        Return serial
    End Function
    Friend Function GetWmiObjectValue(Optional ByVal drive As String = "C:") As String
        ' The drive goes into the WMI path as a DeviceID, so it must be in the "X:" form that the
        ' default "C:" shows. Get() loads the properties before the indexer reads
        ' VolumeSerialNumber.
        Dim mo As New ManagementObject(String.Format("Win32_LogicalDisk.DeviceID=""{0}""", drive))

        mo.Get()

        Return mo("VolumeSerialNumber").ToString
    End Function
    Friend Function GetWmiValue() As String
        Dim search As New SelectQuery("Select * from Win32_BaseBoard")
        Dim info As New ManagementObjectSearcher(search)

        Dim mn As ManagementObject
        Dim serial As String = String.Empty

        ' Each board overwrites serial, so with several boards the last one's serial is returned,
        ' and with none the result is empty.
        For Each mn In info.Get
            serial = mn.Item("SerialNumber").ToString
        Next

        Return serial

    End Function
    Friend Function GetMacAddress() As String
        Dim mc As New ManagementClass("Win32_NetworkAdapterConfiguration")
        Dim moc As ManagementObjectCollection = mc.GetInstances()
        Dim MACAddress As String = String.Empty

        For Each mo As ManagementObject In moc

            ' Only the first adapter with IPEnabled set supplies the address. Adapters checked
            ' before it are disposed, and later ones are not read. The colons are then stripped,
            ' so "00:1A:2B:3C:4D:5E" becomes "001A2B3C4D5E".
            If MACAddress.Equals(String.Empty) Then
                If CBool(mo("IPEnabled")) Then MACAddress = mo("MacAddress").ToString()
                mo.Dispose()
            End If

            MACAddress = MACAddress.Replace(":", String.Empty)

        Next

        Return MACAddress

    End Function

    Public Function ComputeMd5Hash(ByVal string1 As String) As String
        Try
            Dim B As New MD5CryptoServiceProvider
            ' ASCII encoding turns any non-ASCII character into "?" before hashing. A Nothing
            ' input throws here, and the handler below turns that into "".
            Dim byteSource() As Byte = Encoding.ASCII.GetBytes(string1)
            Dim byteHash() As Byte = B.ComputeHash(byteSource)
            ' This is only a capacity hint: for a 16-byte MD5 it gives 16*2 + 16/8 = 34.
            Dim SizeOf As Integer = CInt(byteHash.Length * 2 + (byteHash.Length / 8))
            Dim md5String As String
            Dim sb As New StringBuilder(SizeOf)
            Dim i As Integer
            For i = 0 To byteHash.Length - 1
                ' Passing one byte at a time gives two uppercase hex digits with no dashes, so the
                ' result is 32 hex characters.
                sb.Append(BitConverter.ToString(byteHash, i, 1))
            Next
            md5String = sb.ToString()
            Return md5String.TrimEnd({" "c})
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Private Sub MainForm2_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing this form ends the whole application, including other open forms. A closing
        ' that Application.Exit itself raises does not call it again.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()

    End Sub
    Function NextEvenRandom() As Integer
        Randomize()
        ' Rnd() is in [0, 1), so x runs from 1 to 6 and the result is one of 2, 4, … 12. For
        ' example, Rnd = 0.5 gives Int(4) = 4, which returns 8.
        Dim x As Integer = CInt(Int((6 * Rnd()) + 1))
        Return x * 2
    End Function
    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles TertiaryTimer.Tick
        ' The tick stops the timer at once, so each start produces a single tick.
        TertiaryTimer.Stop()
    End Sub
    Private Sub MainForm2_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Each folder under MoviesFolder is listed by those of its movie paths that exist.
        For Each folder As String In IO.Directory.GetDirectories(UpdateHelper.MoviesFolder.TrimEnd("\"c))
            ' The folder's last segment is its name. The same name is passed to MoviePaths, and
            ' Open later uses it as the tab title.
            Dim name As String = IO.Path.GetFileName(folder)
            Dim found() As String = Array.FindAll(MoviePaths(name), AddressOf IO.File.Exists)
            FileList.Items.AddRange(found)
            ' Only folders with at least one existing movie can be picked in the combo box.
            If found.Length > 0 Then PathComboBox.Items.Add(name)
        Next
        IsLoaded = True
    End Sub
    ' The main.swf and alive.swf paths of a movie. For alive.swf, each "word:" run is replaced with
    ' "alive ", so a value like "C:\x\" becomes "alive \x\".
    Function MoviePaths(ByVal name As String) As String()
        ' Index 0 is main.swf and index 1 is alive.swf; Open and Refresh rely on this order. Plain
        ' concatenation needs MoviesFolder to end in "\". For example, "D:\M\" and "A" give
        ' "D:\M\A\Player\A\main.swf".
        Return {UpdateHelper.MoviesFolder & name & "\Player\" & name & "\main.swf",
                Regex.Replace(UpdateHelper.MoviesFolder, "\w+:", "alive ") & name & "\Player\" & name & "\alive.swf"}
    End Function
    Private Sub OpenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OpenMenuItem.Click
        Try
            FileList.SelectedIndex = -1
            ' main.swf is taken first, as in Refresh.
            Dim moviePath As String = Array.Find(MoviePaths(PathComboBox.Text), Function(path) FileList.Items.Contains(path))
            ' In Visual Basic an empty Text compares equal to Nothing, so a blank combo box shows
            ' the first message.
            If PathComboBox.Text = Nothing Then
                MsgBox("Wpisz adres URL multimedium!")
            ElseIf moviePath IsNot Nothing Then
                FileList.SelectedItem = moviePath
                Dim Movie As New AxShockwaveFlashObjects.AxShockwaveFlash
                ' The handler is attached before the movie loads, so its first calls already reach
                ' StatusLabel.
                AddHandler Movie.FlashCall, AddressOf ShockwaveFlash1_FlashCall
                Movie.Dock = DockStyle.Fill
                ' The tab title is the folder name. Refresh passes it back to MoviePaths to find
                ' the files again.
                Dim Page As New TabPage(PathComboBox.Text)
                Page.Controls.Add(Movie)
                PageTabs.TabPages.Add(Page)
                PageTabs.SelectedTab = Page
                Movie.LoadMovie(0, moviePath)
                ' The counter goes up once for every tab opened.
                UpdateHelper.OpenTabCount = UpdateHelper.OpenTabCount + 1
            Else
                MsgBox("Podaj poprawny plik multimedialny!")
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub RefreshToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RefreshMenuItem.Click
        Try
            ' The "Domyślny" tab is never rebuilt.
            If PageTabs.SelectedTab.Text = "Domyślny" Then ' Sprawdzanie karta

                Exit Sub
            End If
            FileList.SelectedIndex = -1
            ' The paths come from the tab title, not the combo box, but a blank combo box still
            ' stops the refresh below.
            Dim Paths() As String = MoviePaths(PageTabs.SelectedTab.Text)
            Dim mainPath As String = Paths(0)
            Dim alivePath As String = Paths(1)
            If PathComboBox.Text = Nothing Then
                MsgBox("Wpisz adres URL multimedium!")
            Else
                ' main.swf is preferred, and alive.swf is used only when main.swf was not listed
                ' at load.
                If (FileList.Items.Contains(mainPath)) Then
                    FileList.SelectedItem = mainPath
                    Try
                        ' The old control is expected to be the page's first child. It is disposed
                        ' and the page cleared, so after the Add, Controls(0) is the new control.
                        CType(PageTabs.SelectedTab.Controls(0), AxShockwaveFlashObjects.AxShockwaveFlash).Dispose()
                        PageTabs.SelectedTab.Controls.Clear()
                        Dim Movie As New AxShockwaveFlashObjects.AxShockwaveFlash
                        AddHandler Movie.FlashCall, AddressOf ShockwaveFlash1_FlashCall ' zdarzenie odbieranie info flashowe
                        Movie.Dock = DockStyle.Fill
                        PageTabs.SelectedTab.Controls.Add(Movie)
                        Movie.LoadMovie(0, mainPath)
                        CType(PageTabs.SelectedTab.Controls(0), AxShockwaveFlashObjects.AxShockwaveFlash).LoadMovie(0, mainPath)

                    Catch ex As Exception
                        ' Errors while rebuilding are shown to the user, while errors elsewhere in
                        ' this handler are dropped by the outer Catch.
                        MsgBox(ex.Message)
                    End Try
                ElseIf (FileList.Items.Contains(alivePath)) Then

                    FileList.SelectedItem = alivePath
                    Try
                        CType(PageTabs.SelectedTab.Controls(0), AxShockwaveFlashObjects.AxShockwaveFlash).Dispose()
                        PageTabs.SelectedTab.Controls.Clear()

                        Dim Movie As New AxShockwaveFlashObjects.AxShockwaveFlash
                        AddHandler Movie.FlashCall, AddressOf ShockwaveFlash1_FlashCall
                        Movie.Dock = DockStyle.Fill
                        PageTabs.SelectedTab.Controls.Add(Movie)
                        Movie.LoadMovie(0, alivePath)
                        CType(PageTabs.SelectedTab.Controls(0), AxShockwaveFlashObjects.AxShockwaveFlash).LoadMovie(0, alivePath)

                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                Else
                    FileList.SelectedIndex = -1
                    MsgBox("Podaj poprawny plik multimedialny!")
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ShockwaveFlash1_FlashCall(sender As Object, e As AxShockwaveFlashObjects.FlashCallEventArgs)
        ' What the movie sends out is shown in the status label.
        StatusLabel.Text = e.request
    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CloseMenuItem.Click
        ' With a single tab left, Close does nothing.
        If PageTabs.TabPages.Count <> 1 Then
            Try
                If PageTabs.SelectedTab.Text = "Domyślny" Then
                    ' The "Domyślny" tab is removed without touching any Flash control, and the
                    ' counter is still lowered.
                    PageTabs.TabPages.RemoveAt(PageTabs.SelectedIndex)
                    PageTabs.SelectTab(PageTabs.TabPages.Count - 1)
                    UpdateHelper.OpenTabCount = UpdateHelper.OpenTabCount - 1
                Else
                    Try
                        Dim Movie As AxShockwaveFlashObjects.AxShockwaveFlash = CType(PageTabs.SelectedTab.Controls(0), AxShockwaveFlashObjects.AxShockwaveFlash)
                        ' The movie is switched to Blank.swf before it is disposed. That path is
                        ' built from the current directory, so it depends on the working folder at
                        ' the time.
                        Movie.Movie = "Player\Blank.swf"
                        Movie.LoadMovie(0, "")
                        Movie.LoadMovie(0, CurDir() + "\Player\Blank.swf")
                        Movie.Dispose()
                        PageTabs.SelectedTab.Controls.Clear()
                        PageTabs.TabPages.RemoveAt(PageTabs.SelectedIndex)
                        ' After removal the last remaining tab becomes selected, whichever tab was
                        ' closed.
                        PageTabs.SelectTab(PageTabs.TabPages.Count - 1)
                        UpdateHelper.OpenTabCount = UpdateHelper.OpenTabCount - 1
                    Catch ex As Exception

                    End Try
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub
    Function RandomUpperLetters() As String
        Dim rng As New Random()
        Dim result As New System.Text.StringBuilder
        ' Next(1, 4) returns 1..3 and the loop starts at 0, so it yields 2 to 4 letters. Next(65,
        ' 91) excludes 91, so the letters run from "A" to "Z".
        For i As Integer = 0 To rng.Next(1, 4)
            result.Append(Chr(rng.Next(65, 91)))
        Next
        Return result.ToString
    End Function
    Function RandomUpperLettersOfLength(ByVal length As Integer) As String
        Dim rng As New Random()
        Dim result As New System.Text.StringBuilder
        ' The loop runs length times, so length = 5 yields 5 letters from "A" to "Z", and zero or a
        ' negative value yields an empty string.
        For i As Integer = 0 To length - 1
            result.Append(Chr(rng.Next(65, 91)))
        Next
        Return result.ToString
    End Function
    Private Sub TabPage1_Click(sender As System.Object, e As System.EventArgs) Handles MainTabPage.Click

    End Sub

    Private Sub PictureBox10_Click(sender As System.Object, e As System.EventArgs) Handles PreviewPictureBox.Click

    End Sub
    ''' <summary>
    ''' The value is only read. It is applied to the first control on the selected tab, and if that
    ''' control is not a Flash control the cast fails and nothing changes.
    ''' </summary>
    Sub SetAlignMode(ByRef mode As Integer)
        Try
            CType(PageTabs.SelectedTab.Controls(0), AxShockwaveFlashObjects.AxShockwaveFlash).AlignMode = mode

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each of the nine alignment items forwards a fixed number to SetAlignMode for the selected
    ''' tab.
    ''' </summary>
    Private Sub TopLeftToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TopLeftMenuItem.Click
        SetAlignMode(5)
    End Sub

    Private Sub TopToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TopMenuItem.Click
        SetAlignMode(4)
    End Sub

    Private Sub TopRightToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TopRightMenuItem.Click
        SetAlignMode(6)
    End Sub

    Private Sub LeftToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LeftMenuItem.Click
        SetAlignMode(1)
    End Sub

    Private Sub CenterToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CenterMenuItem.Click
        SetAlignMode(0)
    End Sub

    Private Sub RightToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RightMenuItem.Click
        SetAlignMode(2)
    End Sub

    Private Sub BottomLeftToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BottomLeftMenuItem.Click
        SetAlignMode(9)
    End Sub

    Private Sub BottomToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BottomMenuItem.Click
        SetAlignMode(8)
    End Sub

    ''' <summary>
    ''' Like the other alignment items, this one has no effect on a tab without a Flash control,
    ''' such as "Domyślny".
    ''' </summary>
    Private Sub BottomRightToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BottomRightMenuItem.Click
        SetAlignMode(10)
    End Sub
End Class
