''' <summary>
''' The library jobs of the main window, on a library of three games with Pong in favourite tile 3.
''' </summary>
Public Class LibraryTests

    ''' <summary>
    ''' Every library test starts from a reset state with three games, Pong in favourite tile 3, and
    ''' the Games tab selected.
    ''' </summary>
    Private Sub StartWithLibrary()
        TestApp.Reset()
        AddGame("Pong", FavIndex:=3)
        AddGame("Tetris")
        AddGame("Snake")
        StartMain()
        Main.TabControl1.SelectedTab = Main.tpGames
    End Sub

    Private Sub SelectGame(ByVal Name As String)
        ' Clearing first ensures that only the named game is selected; First throws if no item has
        ' that name.
        Main.lvFlash.SelectedItems.Clear()
        Main.lvFlash.Items.Cast(Of ListViewItem).First(Function(i) i.Text = Name).Selected = True
    End Sub

    Private Function Column(ByVal Name As String) As String
        ' The second column holds "Yes" or "No" for whether the game is a favourite.
        Return Main.lvFlash.Items.Cast(Of ListViewItem).First(Function(i) i.Text = Name).SubItems(1).Text
    End Function

    <Fact>
    Public Sub WithNoGameSelectedEachJobDoesNothing()
        StartWithLibrary()
        ' Enabled by hand so the notes job runs too. With nothing selected no job opens a window
        ' or changes the list, so the library stays the only open form.
        Main.ViewNotesToolStripMenuItem.Enabled = True
        For Each Item In {Main.PlayToolStripMenuItem, Main.EditToolStripMenuItem, Main.RemoveToolStripMenuItem, Main.FavoriteToolStripMenuItem, Main.ViewScreenshotsToolStripMenuItem, Main.ViewNotesToolStripMenuItem}
            Item.PerformClick()
        Next
        Assert.Equal(3, Main.lvFlash.Items.Count)
        Assert.True(Main.Visible)
        Assert.Equal(1, Application.OpenForms.Count)
    End Sub

    <Fact>
    Public Sub PlayOpensTheGameAndHidesTheLibrary()
        StartWithLibrary()
        SelectGame("Tetris")
        Main.btnPlay.PerformClick()
        Assert.True(Game.Visible)
        Assert.Equal("Tetris", Game.Text)
        ' Playing loads the game's .swf from its own folder under fData and hides the library.
        Assert.Equal(GlobalInfo.fData & "Tetris/Tetris.swf", Game.Flash.Movie)
        Assert.False(Main.Visible)
    End Sub

    <Fact>
    Public Sub EditOpensTheEditorUntilItCloses()
        StartWithLibrary()
        SelectGame("Snake")
        Main.EditToolStripMenuItem1.PerformClick()
        ' Editing records the game's name in EditFlash and keeps the library hidden until the
        ' editor closes.
        Assert.Equal("Snake", GlobalInfo.EditFlash)
        Assert.True(My.MyProject.Forms.frmEdit.Visible)
        Assert.False(Main.Visible)
        My.MyProject.Forms.frmEdit.Close()
        Assert.True(Main.Visible)
    End Sub

    <Fact>
    Public Sub RemoveDeletesTheGameAndFreesItsTile()
        StartWithLibrary()
        ' A "CC1|Pong" line (name and value joined by "|") plus a tray item makes Pong a custom
        ' tray entry, so removal must clear it as well.
        File.AppendAllText(GlobalInfo.fSettings, "CC1|Pong" & vbLf)
        GlobalInfo.ContextCount = 1
        Main.cmsTray.Items.Insert(0, New ToolStripMenuItem("Pong"))
        SelectGame("Pong")
        Main.RemoveToolStripMenuItem1.PerformClick()

        ' Removal deletes the folder, the list entry, the tile and the CC1 key, and lowers the
        ' total to 2.
        Assert.False(Directory.Exists(GlobalInfo.fData & "Pong"))
        Assert.DoesNotContain(GlobalInfo.FlashList, Function(f) f.Name = "Pong")
        Assert.Equal({"Snake", "Tetris"}, Main.lvFlash.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(n) n))
        Assert.Equal("No Favorite", Main.pbFav3.Tag)
        Assert.Equal("No Favorite", Main.lbFav3.Text)
        Assert.Null(IniValue(GlobalInfo.fSettings, "CC1"))
        Assert.Equal("You have a total of 2 games installed.", Main.lbTotalGames.Text)

        ' The freed tile is the first free one, so it goes to the next favourite.
        For i = 1 To 2
            ' Tiles 1 and 2 are marked as taken, so the freed tile 3 is the first free one.
            DirectCast(Main.tpFav.Controls("pbFav" & i), PictureBox).Tag = "Taken"
        Next
        SelectGame("Snake")
        Main.btnFavorite.PerformClick()
        Assert.Equal("Snake", Main.pbFav3.Tag)
    End Sub

    <Fact>
    Public Sub FavoriteFillsTheFirstFreeTileUpToEighteen()
        TestApp.Reset()
        ' The "00" format makes the names Game01 to Game19.
        For i = 1 To 19
            AddGame("Game" & i.ToString("00"))
        Next
        StartMain()
        Main.TabControl1.SelectedTab = Main.tpGames
        ' There are 18 tiles, so each game up to Game18 gets the tile of its own number, and
        ' Game19 is refused and stays unfavourited.
        For i = 1 To 19
            SelectGame("Game" & i.ToString("00"))
            Main.FavoriteToolStripMenuItem.PerformClick()
        Next

        Assert.Equal("Yes", Column("Game01"))
        Assert.Equal("Game01", Main.lbFav1.Text)
        Assert.Equal("Game18", Main.pbFav18.Tag)
        Assert.Equal("18", IniValue(GlobalInfo.fData & "Game18/Game18.ini", "FavIndex"))
        Assert.Equal("True", IniValue(GlobalInfo.fData & "Game18/Game18.ini", "Favorited"))
        Assert.Equal("No", Column("Game19"))
        Assert.Equal("False", IniValue(GlobalInfo.fData & "Game19/Game19.ini", "Favorited"))
    End Sub

    <Fact>
    Public Sub ClearFavoritesUnfavoritesEveryGame()
        StartWithLibrary()
        SelectGame("Tetris")
        ' Tile 1 is the first free one, so Tetris goes there while Pong keeps tile 3.
        Main.btnFavorite.PerformClick()
        Main.ClearFavoritesToolStripMenuItem.PerformClick()

        ' Clearing resets every game's column, its .ini (Favorited False, FavIndex 0), its
        ' FlashList entry and every tile.
        For Each Name In {"Pong", "Tetris"}
            Assert.Equal("No", Column(Name))
            Assert.Equal("False", IniValue(GlobalInfo.fData & Name & "/" & Name & ".ini", "Favorited"))
            Assert.Equal("0", IniValue(GlobalInfo.fData & Name & "/" & Name & ".ini", "FavIndex"))
        Next
        Assert.All(GlobalInfo.FlashList, Sub(f) Assert.False(f.Favorited))
        Assert.Equal("No Favorite", Main.pbFav3.Tag)
        Assert.Equal("No Favorite", Main.lbFav1.Text)
    End Sub

    <Fact>
    Public Sub ViewButtonsSwitchIconsAndDetails()
        StartWithLibrary()
        ' Button1 switches to large icons drawn from ThumbList; Button4 switches back to details.
        Main.Button1.PerformClick()
        Assert.Equal(View.LargeIcon, Main.lvFlash.View)
        Assert.Same(GlobalInfo.ThumbList, Main.lvFlash.LargeImageList)
        Main.Button4.PerformClick()
        Assert.Equal(View.Details, Main.lvFlash.View)
    End Sub

    <Fact>
    Public Sub ScreenshotsAndNotesOfTheSelectedGame()
        StartWithLibrary()
        SelectGame("Tetris")
        Main.ViewScreenshotsToolStripMenuItem.PerformClick()
        Application.DoEvents()
        Assert.Contains("No Screenshots|You have no screenshots for this game.", Dialogs)

        Directory.CreateDirectory(GlobalInfo.fData & "Tetris/Screenshots")
        ' Only the two .png files count as screenshots; notes.txt is skipped.
        For Each Shot In {"a.png", "b.png", "notes.txt"}
            File.Copy(GlobalInfo.fData & "Tetris/Tetris.png", GlobalInfo.fData & "Tetris/Screenshots/" & Shot)
        Next
        Main.ViewScreenshotsToolStripMenuItem.PerformClick()
        Assert.True(My.MyProject.Forms.frmScreenshot.Visible)
        Assert.Equal(2, GlobalInfo.SSList.Count)

        Main.ViewNotesToolStripMenuItem.Enabled = True
        Main.ViewNotesToolStripMenuItem.PerformClick()
        Assert.True(My.MyProject.Forms.frmNotes.Visible)
        Assert.Equal("Tetris Notes", My.MyProject.Forms.frmNotes.Text)
        ' A game with no notes opens the notes window with this prompt as its text.
        Assert.Equal("You have no notes for this game! Type some here.", My.MyProject.Forms.frmNotes.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub AddMenuOpensManualDialogAndWebTab()
        StartWithLibrary()
        Main.ManuallyToolStripMenuItem.PerformClick()
        Assert.Contains("Add Manually", Dialogs)
        Main.StreamToolStripMenuItem.PerformClick()
        Assert.Same(Main.tpBrowser, Main.TabControl1.SelectedTab)
    End Sub

    <Fact>
    Public Sub ManualAddDownloadsGamesGivenByUrl()
        StartWithLibrary()
        Dim Served As String = Repo & "/stubs/web/games.example/"
        Directory.CreateDirectory(Served)
        Try
            ' Not served yet: the add fails, says so and leaves no folder, so the name can be added.
            With My.MyProject.Forms.frmManual
                .tbName.Text = "Theta"
                .tbSWF.Text = "http://games.example/Theta.swf"
                ' The first add asks for a file that is not there yet. It must report an error and
                ' leave no folder, so the same name can be added afterwards.
                .btnAdd_Click(.btnAdd, EventArgs.Empty)
            End With
            Assert.StartsWith("Error|", Dialogs.Last)
            Assert.False(Directory.Exists(GlobalInfo.fData & "Theta"))

            For Each Name In {"Theta", "Iota"}
                ' Each movie's bytes repeat its name's length (5 for Theta, 4 for Iota), so the
                ' two downloads differ and each comparison checks the right file.
                File.WriteAllBytes(Served & Name & ".swf", Enumerable.Repeat(CByte(Name.Length), 30000).ToArray())
                File.Copy(GlobalInfo.fData & "Pong/Pong.png", Served & Name & ".png")
                Dim Manual = My.MyProject.Forms.frmManual
                Manual.tbName.Text = Name
                Manual.tbSWF.Text = "http://games.example/" & Name & ".swf"
                Manual.tbImage.Text = "http://games.example/" & Name & ".png"
                Manual.btnAdd_Click(Manual.btnAdd, EventArgs.Empty)
                Dim Folder As String = GlobalInfo.fData & Name & "/" & Name
                Assert.Equal(File.ReadAllBytes(Served & Name & ".swf"), File.ReadAllBytes(Folder & ".swf"))
                Assert.Equal(File.ReadAllBytes(Served & Name & ".png"), File.ReadAllBytes(Folder & ".png"))
                Assert.Equal(Folder & ".swf", IniValue(Folder & ".ini", "SWF"))
                Assert.Equal("No", Column(Name))
            Next
            ' Three starting games plus two downloads make 5.
            Assert.Equal("You have a total of 5 games installed.", Main.lbTotalGames.Text)
        Finally
            Directory.Delete(Served, True)
        End Try
    End Sub

    <Fact>
    Public Sub IniFilesAddEachGameNotYetInstalled()
        StartWithLibrary()
        Dim Source As String = Root & "/Source/"
        Directory.CreateDirectory(Source)
        File.WriteAllText(Source & "Asteroids.swf", "FWS-asteroids")
        File.Copy(GlobalInfo.fData & "Pong/Pong.png", Source & "Asteroids.png")
        ' A game's .ini holds one "Key|Value" per line. Breakout gives no image, and Pong is
        ' already installed.
        File.WriteAllText(Source & "Asteroids.ini", "Name|Asteroids" & vbLf & "SWF|" & Source & "Asteroids.swf" & vbLf & "Image|" & Source & "Asteroids.png" & vbLf & "Width|640" & vbLf & "Height|480" & vbLf)
        File.WriteAllText(Source & "Breakout.ini", "Name|Breakout" & vbLf & "SWF|" & Source & "Asteroids.swf" & vbLf & "Image|" & vbLf & "Width|300" & vbLf & "Height|200" & vbLf)
        File.WriteAllText(Source & "Pong.ini", "Name|Pong" & vbLf & "SWF|" & Source & "Asteroids.swf" & vbLf & "Image|" & vbLf & "Width|1" & vbLf & "Height|1" & vbLf)
        Dim PongIni As String = File.ReadAllText(GlobalInfo.fData & "Pong/Pong.ini")

        ' Setting the dialog's private file list picks the three .ini files without showing the
        ' dialog.
        GetType(FileDialog).GetField("fileNames", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Main.ofdAddIni, {Source & "Asteroids.ini", Source & "Breakout.ini", Source & "Pong.ini"})
        Main.bwAddINIs.RunWorkerAsync()
        ' Pumping messages while waiting lets the worker's completion run on this thread before
        ' the checks.
        While Main.bwAddINIs.IsBusy
            Application.DoEvents()
        End While

        Assert.Equal("FWS-asteroids", File.ReadAllText(GlobalInfo.fData & "Asteroids/Asteroids.swf"))
        ' Breakout gets a .png even though its .ini names no image.
        Assert.True(File.Exists(GlobalInfo.fData & "Breakout/Breakout.png"))
        Assert.Equal("640", IniValue(GlobalInfo.fData & "Asteroids/Asteroids.ini", "Width"))
        Assert.Equal("False", IniValue(GlobalInfo.fData & "Breakout/Breakout.ini", "Favorited"))
        ' An .ini for an installed game is skipped and leaves that game's files untouched, so the
        ' count rises only by Asteroids and Breakout, to 5 games and 5 thumbnails.
        Assert.Equal(PongIni, File.ReadAllText(GlobalInfo.fData & "Pong/Pong.ini"))
        Assert.Equal(5, GlobalInfo.FlashList.Count)
        Assert.Equal(5, GlobalInfo.ThumbList.Images.Count)
        Assert.Equal("No", Column("Breakout"))
        Assert.Equal("You have a total of 5 games installed.", Main.lbTotalGames.Text)
    End Sub
End Class
