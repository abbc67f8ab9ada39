''' <summary>
''' The tray, Options, Help and the update check of the main window.
''' </summary>
Public Class TrayTests
    ''' <summary>
    ''' The update check downloads this served file; the update test rewrites it and restores it in
    ''' Finally, so other tests see its first content.
    ''' </summary>
    Private ReadOnly VersionFile As String = Repo & "/stubs/web/updates.example/script/FGSVersion.txt"

    <Fact>
    Public Sub MinimizedWindowGoesToTrayAndOpenBringsItBack()
        TestApp.Reset()
        StartMain()
        Assert.True(Main.tmrTray.Enabled)
        ' The window manager minimizes it (the tests run under openbox).
        Main.WindowState = FormWindowState.Minimized
        ' Setting WindowState only asks the window manager, so the test waits for it to apply
        ' before the tray timer looks at the state.
        WaitForState(FormWindowState.Minimized)
        ' One Tick of tmrTray on a minimized window hides the window and shows the tray icon
        ' instead.
        Tick(Main.tmrTray)
        Assert.False(Main.Visible)
        Assert.True(Main.nIcon.Visible)
        ' Open on the tray menu reverses it: the window shows, returns to Normal and the icon
        ' hides.
        Main.OpenToolStripMenuItem.PerformClick()
        Assert.True(Main.Visible)
        WaitForState(FormWindowState.Normal)
        Assert.Equal(FormWindowState.Normal, Main.WindowState)
        Assert.False(Main.nIcon.Visible)
        Dim Closed As Boolean = False
        AddHandler Main.FormClosed, Sub() Closed = True
        Main.ExitToolStripMenuItem.PerformClick()
        Assert.True(Closed)
    End Sub

    <Fact>
    Public Sub TrayShortcutsSurviveARestartAndPlayTheirGame()
        TestApp.Reset()
        AddGame("Pong")
        AddGame("Tetris")
        AddGame("Snake")
        StartMain()
        ' Chosen twice while the window is open, Options lists each game once.
        Main.OptionsToolStripMenuItem1.PerformClick()
        Main.OptionsToolStripMenuItem1.PerformClick()
        Dim Options = My.MyProject.Forms.frmOptions
        Assert.Equal(3, Options.cmbAdd.Items.Count)
        Options.gbContext.Enabled = True
        ' With shortcut numbers never reused, the trace runs: Pong gets CC1, Tetris CC2 and is
        ' removed, Snake CC3, Tetris CC4 and is removed, which leaves only CC1 and CC3.
        For Each Name In {"Pong", "Tetris", "Snake", "Tetris"}
            Options.cmbAdd.SelectedItem = Name
            Options.btnAdd.PerformClick()
            If Name = "Tetris" Then
                Options.cmbRemove.SelectedItem = "Tetris"
                Options.btnRemove.PerformClick()
            End If
        Next
        Assert.Equal({"CC1|Pong", "CC3|Snake"}, File.ReadAllLines(GlobalInfo.fSettings).Where(Function(l) l.StartsWith("CC")))
        ' Restart deleted the log, so any error in these steps would have created it.
        Assert.False(File.Exists(ErrorLog))

        ' After a restart the keys, gaps and all, are tray items again and numbering goes on.
        Restart()
        StartMain()
        ' With keys CC1 and CC3 on disk, ContextCount comes back as 3, so the next add writes CC4
        ' rather than filling the gap at CC2.
        Assert.Equal(3, GlobalInfo.ContextCount)
        Assert.Equal({"Snake", "Pong"}, Main.cmsTray.Items.Cast(Of ToolStripItem).Take(2).Select(Function(i) i.Text))
        Main.OptionsToolStripMenuItem1.PerformClick()
        Options = My.MyProject.Forms.frmOptions
        ' Options offers to add only games without a shortcut and to remove only those with one.
        Assert.Equal({"Tetris"}, Options.cmbAdd.Items.Cast(Of String))
        Assert.Equal({"Pong", "Snake"}, Options.cmbRemove.Items.Cast(Of String).OrderBy(Function(n) n))
        Options.gbContext.Enabled = True
        Options.cmbAdd.SelectedItem = "Tetris"
        Options.btnAdd.PerformClick()
        Assert.Equal("Tetris", IniValue(GlobalInfo.fSettings, "CC4"))

        ' Clicking a tray shortcut plays its game in the game window, titled with the game's name.
        Main.cmsTray.Items.Cast(Of ToolStripItem).First(Function(i) i.Text = "Snake").PerformClick()
        Assert.True(Game.Visible)
        Assert.Equal("Snake", Game.Text)
    End Sub

    <Fact>
    Public Sub OptionsShowEachSavedChoiceWhenReopened()
        TestApp.Reset()
        AddGame("Pong")
        StartMain()
        Main.OptionsToolStripMenuItem1.PerformClick()
        Dim Options = My.MyProject.Forms.frmOptions
        Assert.False(Options.cbUpdate.Checked)
        ' One choice of each kind is changed before saving: a check turned on, a check turned off
        ' and a combo selection.
        Options.cbUpdate.Checked = True
        Options.cbDisplayTips.Checked = False
        Options.cmbFormat.SelectedItem = "GIF"
        ' Favouriting opens the game's .ini while Options is open.
        Main.TabControl1.SelectedTab = Main.tpGames
        Main.lvFlash.Items(0).Selected = True
        Main.FavoriteToolStripMenuItem.PerformClick()
        ' Saving after the favourite was written must put UpdateCheck into Settings.ini only, not
        ' into the game's ini that was opened in between.
        Options.btnSave.PerformClick()
        Assert.Equal("True", IniValue(GlobalInfo.fSettings, "UpdateCheck"))
        Assert.Null(IniValue(GlobalInfo.fData & "Pong/Pong.ini", "UpdateCheck"))

        ' Reopening gives a new Options, whose controls must be filled from the saved settings.
        Main.OptionsToolStripMenuItem1.PerformClick()
        Options = My.MyProject.Forms.frmOptions
        Assert.True(Options.cbUpdate.Checked)
        Assert.False(Options.cbDisplayTips.Checked)
        Assert.Equal("GIF", Options.cmbFormat.SelectedItem)
    End Sub

    <Fact>
    Public Sub HelpAboutAndAnEmptyErrorLog()
        TestApp.Reset()
        StartMain()
        ' About and the error log open as dialogs, recorded by TestApp as title|message and then
        ' closed.
        Main.AboutToolStripMenuItem.PerformClick()
        Assert.Contains("About|Flash Game Studio 1.0.0.0", Dialogs)
        Main.ErrorLogToolStripMenuItem.PerformClick()
        ' Restart deleted the log, so the empty-log message is expected.
        Assert.Contains("Error Log|No errors have been logged.", Dialogs)

    End Sub

    <Fact>
    Public Sub UpdateComparesTheServedVersionWithThisOne()
        TestApp.Reset()
        StartMain()
        ' The served version matches this build's, so no update is offered.
        Main.UpdateToolStripMenuItem.PerformClick()
        Assert.Contains("Update|You have the latest version of Flash Game Studio.", Dialogs)

        Dim Served As String = File.ReadAllText(VersionFile)
        Try
            File.WriteAllText(VersionFile, "1.1")
            Dialogs.Clear()
            Main.UpdateToolStripMenuItem.PerformClick()
            Assert.Equal({"Update|A new version of Flash Game Studio is available. Open the website to get it?"}, Dialogs)

            ' With UpdateCheck on, the offer comes by itself, once, a moment after the start.
            SettingsLib.Settings.Initialize(GlobalInfo.fSettings)
            SettingsLib.Settings.Edit("UpdateCheck", "True")
            Restart()
            StartMain()
            ' StartupUpdateCheck runs after the start; one Tick checks and stops the timer, so the
            ' offer comes once.
            Assert.True(Main.StartupUpdateCheck.Enabled)
            Tick(Main.StartupUpdateCheck)
            Assert.False(Main.StartupUpdateCheck.Enabled)
            Assert.Contains("Update|A new version of Flash Game Studio is available. Open the website to get it?", Dialogs)
        Finally
            File.WriteAllText(VersionFile, Served)
        End Try
    End Sub

    <Fact>
    Public Sub UpdateWithNoServerSaysLatestAndLogsTheFailure()
        TestApp.Reset()
        StartMain()
        ' The proxy is broken only after StartMain, so the start succeeds and only the menu's
        ' check fails.
        System.Net.WebRequest.DefaultWebProxy = New System.Net.WebProxy("http://127.0.0.1:9")
        Main.UpdateToolStripMenuItem.PerformClick()
        ' A failed check still reports the latest version, and the failure is logged under
        ' UpdateAvailable.
        Assert.Contains("Update|You have the latest version of Flash Game Studio.", Dialogs)
        Assert.StartsWith("UpdateAvailable | ", File.ReadAllText(ErrorLog))
    End Sub
End Class
