''' <summary>
''' The Web tab's jobs (driven through what runs here: the browser has no engine under Mono) and
''' the save backups.
''' </summary>
Public Class WebTests

    ''' <summary>
    ''' Pumps messages until the worker is done, then once more, so that work the worker queued back
    ''' to the UI thread has run before the test checks results.
    ''' </summary>
    Private Sub WaitFor(ByVal Worker As ComponentModel.BackgroundWorker)
        Do
            Application.DoEvents()
        Loop While Worker.IsBusy
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub SwfIsFoundAtTheAddressOrInThePage()
        TestApp.Reset()
        ' An address that is already the .swf is returned as it is, without reading the page.
        Assert.Equal("http://games.example/a/pong.swf", Main.FindSwf("http://games.example/a/pong.swf", Nothing))
        ' Otherwise the first embed's src is resolved against the page's folder: files/snake.swf
        ' from /a/play.html becomes /a/files/snake.swf, and the second embed is ignored.
        Assert.Equal("http://games.example/a/files/snake.swf", Main.FindSwf("http://games.example/a/play.html", "<embed src=""files/snake.swf""><embed src=""other.swf"">"))
        ' A page with no game, or no address at all, gives an empty string rather than Nothing.
        Assert.Equal("", Main.FindSwf("http://games.example/a/play.html", "<p>No game</p>"))
        Assert.Equal("", Main.FindSwf(Nothing, ""))
    End Sub

    ''' <summary>
    ''' The state the form is given, read before it is shown: under Mono a shown window's state is
    ''' the window manager's, and Mono 6.8 on 64-bit systems never reads it as maximized.
    ''' </summary>
    <Fact>
    Public Sub MaximizeTogglesAndAutoMaximizeFollowsTheWebTab()
        TestApp.Reset()
        ' The menu item toggles: the first click maximizes, the second restores Normal.
        Main.MaximizeToolStripMenuItem.PerformClick()
        Assert.Equal(FormWindowState.Maximized, Main.WindowState)
        Main.MaximizeToolStripMenuItem.PerformClick()
        Assert.Equal(FormWindowState.Normal, Main.WindowState)

        ' The tabs raise SelectedIndexChanged once their window is made.
        Dim Tabs As IntPtr = Main.TabControl1.Handle
        Main.TabControl1.SelectedTab = Main.tpBrowser
        ' With AutoMaximize off, selecting the Web tab leaves the window as it is.
        Assert.Equal(FormWindowState.Normal, Main.WindowState)
        Main.TabControl1.SelectedTab = Main.tpGames
        ' It is turned on while the Games tab is selected, so the switch to Web that follows is
        ' what maximizes.
        SettingsLib.Settings.Edit("AutoMaximize", "True")
        Main.TabControl1.SelectedTab = Main.tpBrowser
        Assert.Equal(FormWindowState.Maximized, Main.WindowState)
        ' Leaving the Web tab with AutoMaximize on restores Normal.
        Main.TabControl1.SelectedTab = Main.tpNews
        Assert.Equal(FormWindowState.Normal, Main.WindowState)
    End Sub

    <Fact>
    Public Sub DownloadedGameIsInstalledOnceAndFailureIsReported()
        TestApp.Reset()
        StartMain()
        ' The game is put in the folder the server serves games.example from, and that folder is
        ' deleted in Finally so no other test finds it.
        Dim Served As String = Repo & "/stubs/web/games.example/"
        Directory.CreateDirectory(Served)
        ' With 20000 bytes, the progress bar's Maximum and Value and the installed file can all be
        ' checked against the exact length.
        File.WriteAllBytes(Served & "Rocket.swf", Enumerable.Repeat(CByte(7), 20000).ToArray())
        Try
            Dim Progress = My.MyProject.Forms.frmDownload
            Progress.Show()
            ' bwAdd takes the .swf address as its argument; the download window is opened first
            ' and is expected to close itself when the job ends.
            Main.bwAdd.RunWorkerAsync("http://games.example/Rocket.swf")
            WaitFor(Main.bwAdd)
            Assert.Empty(Application.OpenForms.OfType(Of frmDownload))
            Assert.Equal(20000, Progress.pbProgress.Maximum)
            Assert.Equal(20000, Progress.pbProgress.Value)
            Assert.Equal(20000, New FileInfo(GlobalInfo.fData & "Rocket/Rocket.swf").Length)
            Assert.True(File.Exists(GlobalInfo.fData & "Rocket/Rocket.png"))
            Assert.Contains(Main.lvFlash.Items.Cast(Of ListViewItem), Function(i) i.Text = "Rocket")
            Assert.Equal("You have a total of 1 games installed.", Main.lbTotalGames.Text)

            ' An installed name is not fetched again, even when the server's file changed.
            File.WriteAllText(Served & "Rocket.swf", "changed")
            ' Same name, so nothing is fetched: the file stays at 20000 bytes although the server
            ' now holds 7.
            My.MyProject.Forms.frmDownload.Show()
            Main.bwAdd.RunWorkerAsync("http://games.example/Rocket.swf")
            WaitFor(Main.bwAdd)
            Assert.Empty(Application.OpenForms.OfType(Of frmDownload))
            Assert.Equal(20000, New FileInfo(GlobalInfo.fData & "Rocket/Rocket.swf").Length)

            My.MyProject.Forms.frmDownload.Show()
            ' A missing file leaves no game folder, still closes the window and is logged under
            ' bwAdd_DoWork.
            Main.bwAdd.RunWorkerAsync("http://games.example/Missing.swf")
            WaitFor(Main.bwAdd)
            Assert.Empty(Application.OpenForms.OfType(Of frmDownload))
            Assert.False(Directory.Exists(GlobalInfo.fData & "Missing"))
            Assert.StartsWith("bwAdd_DoWork | ", File.ReadAllText(ErrorLog))
        Finally
            Directory.Delete(Served, True)
        End Try
    End Sub

    <Fact>
    Public Sub BackupThenRestoreBringsSavesBack()
        ' Saves are looked for under XDG_CONFIG_HOME, pointed here at a new folder of its own.
        Dim Config As String = Path.GetTempPath() & "fgs-config-" & Guid.NewGuid.ToString("N")
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Config)
        TestApp.Reset()
        ' The archive lies next to the program, outside the test's folder, so it is deleted first
        ' to make the first restore find none.
        Dim Archive As String = Application.StartupPath & "/Saves.7z"
        File.Delete(Archive)
        StartMain()
        Main.RestoreSavesToolStripMenuItem.Enabled = True
        Main.BackupSavesToolStripMenuItem.Enabled = True
        Main.RestoreSavesToolStripMenuItem.PerformClick()
        WaitFor(Main.bwRestoreSaves)
        Assert.Contains("Restore Saves|There is no backup of your saved games to restore.", Dialogs)

        Dim Saves As String = Config & "/Macromedia/Flash Player/#SharedObjects/X1/games.example/"
        Directory.CreateDirectory(Saves)
        File.WriteAllText(Saves & "pong.sol", "level 9")
        Main.BackupSavesToolStripMenuItem.PerformClick()
        WaitFor(Main.bwBackupSaves)
        Assert.Contains("Backup Saves|Your saved games have been backed up.", Dialogs)

        ' Deleting the saves tree before restoring shows that the file read back came from the
        ' archive.
        Directory.Delete(Config & "/Macromedia", True)
        Main.RestoreSavesToolStripMenuItem.PerformClick()
        WaitFor(Main.bwRestoreSaves)
        Assert.Contains("Restore Saves|Your saved games have been restored.", Dialogs)
        Assert.Equal("level 9", File.ReadAllText(Saves & "pong.sol"))
        ' Reset's folder does not hold the archive, so the test removes it itself.
        File.Delete(Archive)
    End Sub
End Class
