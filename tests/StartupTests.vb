''' <summary>
''' Starts the main window on freshly reset data and checks what a start produces: default settings
''' written to the ini, the splash and the advertising dialog, the news tab's announcement and
''' counters, the library list with favourites, a .swf given on the command line, and notes kept
''' across a restart. Each test in this class calls TestApp.Reset first, so it gets a new data
''' folder and no open windows, then StartMain to run Load and Shown before any assertion. Dialogs
''' are never left on screen: TestApp's timer records each one in Dialogs and closes it, which is
''' how the ad and the error messages are checked.
''' </summary>
Public Class StartupTests

    <Fact>
    Public Sub FirstStartWritesDefaultsAndShowsSplashThenAd()
        ' Reset with DisplaySplash returns before writing a previous run's settings, so no ini
        ' exists yet and StartMain has to create it, which is what makes this a first start.
        TestApp.Reset(DisplaySplash:=True)
        StartMain()

        Assert.True(Directory.Exists(GlobalInfo.fData))
        ' Each entry is key, bar and expected text; because IniValue gives Nothing for an absent
        ' key, the keys with nothing after the bar must still be written to pass.
        For Each Setting In {"DisplayTips|True", "DisplaySplash|True", "SendTray|True", "AutoMaximize|False", "UpdateCheck|False", "SaveFormat|PNG", "Title|", "WebTabText|", "WebTabURL|"}
            Assert.Equal(Setting.Split("|"c)(1), IniValue(GlobalInfo.fSettings, Setting.Split("|"c)(0)))
        Next
        ' TimesRan counts starts, so one start on fresh data leaves it at 1.
        Assert.Equal("1", IniValue(GlobalInfo.fSettings, "TimesRan"))
        Assert.Equal(" Web", Main.tpBrowser.Text)
        Assert.True(My.MyProject.Forms.frmSplash.Visible)
        ' While the splash is up, no dialog has been recorded, because the ad waits for the splash
        ' timer.
        Assert.Empty(Dialogs)

        ' Raising tmrSplashDelay's Tick by hand ends the splash; the timer stops itself, and only
        ' then is the ad shown, exactly once.
        Tick(Main.tmrSplashDelay)
        Assert.False(Main.tmrSplashDelay.Enabled)
        Assert.Equal({"Upgrade Today!"}, Dialogs)
    End Sub

    <Fact>
    Public Sub WithSplashOffTheAdOpensOnceWhenShown()
        ' The default Reset has already saved DisplaySplash as False, so the ad is expected
        ' straight after Shown and the splash timer is never left running.
        TestApp.Reset()
        StartMain()
        Assert.Equal({"Upgrade Today!"}, Dialogs)
        Assert.False(Main.tmrSplashDelay.Enabled)
    End Sub

    <Fact>
    Public Sub NewsTabShowsAnnouncementAndStats()
        TestApp.Reset()
        AddGame("Pong")
        ' New Byte(1048575) holds 1048576 zero bytes, one megabyte, so the size label is expected
        ' to say 1mb; only the start of the text is checked.
        File.WriteAllBytes(GlobalInfo.fData & "Pong/big.bin", New Byte(1048575) {})
        StartMain()

        Assert.Equal(File.ReadAllText(Repo & "/stubs/web/updates.example/script/FGSAnnouncement.txt"), Main.rtbAnnouncement.Text)
        Assert.Equal("You have a total of 1 games installed.", Main.lbTotalGames.Text)
        Assert.Equal("You have launched Flash Game Studio 1 times.", Main.lbRanFGS.Text)
        Assert.StartsWith("You have 1mb worth", Main.lbDirSize.Text)
        ' Each Tick of tmrTimeRunning adds one second whatever the real time, so two ticks give 2
        ' seconds.
        Tick(Main.tmrTimeRunning)
        Tick(Main.tmrTimeRunning)
        Assert.Equal("Flash Game Studio has been running for 2 seconds.", Main.lbTimeRunning.Text)
        ' The tabs' painting leaves the Graphics to the labels painted after them.
        For Each Tab As TabPage In {Main.tpNews, Main.tpFav}
            Using Bmp As New Bitmap(700, 550), G As Graphics = Graphics.FromImage(Bmp)
                ' OnPaint is protected, so Raise reaches it by reflection with a clip rectangle
                ' covering the whole bitmap.
                Raise(Tab, "OnPaint", New PaintEventArgs(G, New Rectangle(0, 0, 700, 550)))
                ' Had the paint handlers disposed G, this call would throw and fail the test.
                G.DrawLine(Pens.Black, 0, 0, 10, 10)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub AnnouncementThatCannotBeFetchedIsLogged()
        TestApp.Reset()
        ' Reset set the working proxy; replacing it before StartMain with a local port that
        ' requests cannot get through makes the announcement download fail.
        System.Net.WebRequest.DefaultWebProxy = New System.Net.WebProxy("http://127.0.0.1:9")
        StartMain()
        Assert.Equal("No announcement could be downloaded.", Main.rtbAnnouncement.Text)
        ' Restart deleted the log, so its first entry must be this failure, written as the
        ' method's name followed by a bar.
        Assert.StartsWith("DownloadAnnouncement | ", File.ReadAllText(ErrorLog))
    End Sub

    <Fact>
    Public Sub LibraryOnDiskIsListedWithItsFavorite()
        TestApp.Reset()
        ' FavIndex 3 writes Favorited|True and FavIndex|3 into Pong's ini, and the assertions
        ' below expect Pong in the third favourite slot.
        AddGame("Pong", FavIndex:=3)
        AddGame("Tetris")
        ' A folder without an ini must be passed over, since only Pong and Tetris are expected in
        ' the list.
        Directory.CreateDirectory(GlobalInfo.fData & "NoIni")
        StartMain()

        ' Items are read as name|second column and sorted, so the assertion does not depend on the
        ' order in which they were listed.
        Assert.Equal({"Pong|Yes", "Tetris|No"}, Main.lvFlash.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "|" & i.SubItems(1).Text).OrderBy(Function(s) s))
        For Each Item As ListViewItem In Main.lvFlash.Items
            ' Each item's ImageIndex is also its index into FlashList, keeping the thumbnail and
            ' the game record in line.
            Assert.Equal(Item.Text, GlobalInfo.FlashList(Item.ImageIndex).Name)
        Next
        Assert.Equal(2, GlobalInfo.ThumbList.Images.Count)
        Assert.Equal("Pong", Main.pbFav3.Tag)
        Assert.Equal("Pong", Main.lbFav3.Text)
        Assert.Equal("No Favorite", Main.pbFav1.Tag)
    End Sub

    <Fact>
    Public Sub SwfOnTheCommandLineIsPlayed()
        TestApp.Reset()
        Dim Swf As String = Root & "/Dropped.swf"
        File.WriteAllText(Swf, "FWS")
        ' InternalCommandLine is a non-public property of the VB application base; setting it by
        ' reflection makes the program see the .swf as its argument.
        Dim CommandLine = GetType(Microsoft.VisualBasic.ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        CommandLine.SetValue(My.MyProject.Application, New ObjectModel.ReadOnlyCollection(Of String)({Swf}))
        Try
            StartMain()
        Finally
            ' Put back to an empty collection in Finally, so later tests do not start with this
            ' file on the command line.
            CommandLine.SetValue(My.MyProject.Application, New ObjectModel.ReadOnlyCollection(Of String)({}))
        End Try

        Assert.True(Game.Visible)
        ' Given a .swf, the program is expected to play it in the game window titled with the file
        ' name without its extension and to keep the main window hidden.
        Assert.False(Main.Visible)
        Assert.Equal("Dropped", Game.Text)
        Assert.Equal(Swf, Game.Flash.Movie)
        Assert.True(Game.AddToFGSToolStripMenuItem.Available)
    End Sub

    <Fact>
    Public Sub NotesOfSeveralLinesSurviveARestart()
        TestApp.Reset()
        AddGame("Pong")
        StartMain()
        Dim Notes = My.MyProject.Forms.frmNotes
        Notes.Text = "Pong Notes"
        Notes.Show()
        ' The text holds a line break and a bar, the ini's separator, so saving and reading it
        ' back must keep both intact.
        Notes.TextBox1.Text = "Code: IDDQD" & Environment.NewLine & "Level 3 | skip"
        Notes.Close()
        Assert.Equal("Code: IDDQD" & Environment.NewLine & "Level 3 | skip", GlobalInfo.FlashList(0).Notes)

        ' Restart disposes the forms and clears FlashList, so the second check can pass only if
        ' the notes are read back from the ini on disk.
        Restart()
        StartMain()
        Assert.Equal("Code: IDDQD" & Environment.NewLine & "Level 3 | skip", GlobalInfo.FlashList(0).Notes)
    End Sub
End Class

Public Class SupportingClassTests

    <Fact>
    Public Sub DownloaderReportsProgressAndFailure()
        TestApp.Reset()
        Dim Events As New List(Of String)
        Dim WC As New WebFileDownloader
        ' Each event appends a tagged line to Events, so order and values are compared in one
        ' assertion.
        AddHandler WC.FileDownloadSizeObtained, Sub(Length) Events.Add("size " & Length)
        AddHandler WC.AmountDownloadedChanged, Sub(Amount) Events.Add("amount " & Amount)
        AddHandler WC.FileDownloadComplete, Sub() Events.Add("complete")
        AddHandler WC.FileDownloadFailed, Sub(ex) Events.Add("failed")
        Dim Source As String = Repo & "/stubs/web/updates.example/script/FGSAnnouncement.txt"
        Dim Size As Long = New FileInfo(Source).Length

        Assert.True(WC.DownloadFileWithProgress("http://updates.example/script/FGSAnnouncement.txt", Root & "/got.txt"))
        Assert.Equal(File.ReadAllText(Source), File.ReadAllText(Root & "/got.txt"))
        ' Progress may be reported any number of times; the filter drops all but the final amount,
        ' which must equal the file's length and come between size and complete.
        Assert.Equal({"size " & Size, "amount " & Size, "complete"}, Events.Where(Function(ev) Not ev.StartsWith("amount") OrElse ev = "amount " & Size))

        Events.Clear()
        ' A file the server lacks gives False and only the failed event, with no size, amount or
        ' complete before it.
        Assert.False(WC.DownloadFileWithProgress("http://updates.example/script/Missing.swf", Root & "/missing.swf"))
        Assert.Equal({"failed"}, Events)
    End Sub

    <Fact>
    Public Sub DeletingATrayShortcutDeletesItsKey()
        TestApp.Reset()
        StartMain()
        ' Two shortcut keys are appended directly, with a matching ContextCount and tray item, as
        ' if they had been added through Options.
        File.AppendAllText(GlobalInfo.fSettings, "CC1|Pong" & vbLf & "CC2|Tetris" & vbLf)
        GlobalInfo.ContextCount = 2
        Main.cmsTray.Items.Insert(0, New ToolStripMenuItem("Pong"))

        ' Only the matching key, CC1, goes; CC2 keeps its number rather than being renumbered.
        Assert.True(GlobalInfo.DeleteShortcut("Pong"))
        Assert.Null(IniValue(GlobalInfo.fSettings, "CC1"))
        Assert.Equal("Tetris", IniValue(GlobalInfo.fSettings, "CC2"))
        Assert.DoesNotContain("Pong", Main.cmsTray.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
    End Sub

    <Fact>
    Public Sub RijndaelKeepsAccentsAndRefusesAnotherKey()
        Dim Stored As String = New SettingsLib.cEncryption(Nothing, Nothing, Nothing, Nothing, "one").Encrypt("Café", SettingsLib.cEncryption.Type.Rijndael)
        Assert.Equal("Café", New SettingsLib.cEncryption(Nothing, Nothing, Nothing, Nothing, "one").Decrypt(Stored, SettingsLib.cEncryption.Type.Rijndael))
        ' Decrypting with a different password must throw rather than return some other text.
        Assert.ThrowsAny(Of Exception)(Function() New SettingsLib.cEncryption(Nothing, Nothing, Nothing, Nothing, "two").Decrypt(Stored, SettingsLib.cEncryption.Type.Rijndael))
    End Sub
End Class
