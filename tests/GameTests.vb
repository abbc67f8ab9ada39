''' <summary>
''' The game window (frmGame) opened by GlobalInfo.Play on a library game.
''' </summary>
Public Class GameTests

    ''' <summary>
    ''' Every game test starts from a reset state with one game, Pong, whose notes are "Up, up,
    ''' down". It opens the main window and plays the first library entry, then pumps pending window
    ''' messages before any check.
    ''' </summary>
    Private Sub PlayPong()
        TestApp.Reset()
        AddGame("Pong", Notes:="Up, up, down")
        StartMain()
        GlobalInfo.Play(GlobalInfo.FlashList(0))
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Whether a window with the title is mapped on the X display, once the window manager has
    ''' had time to act.
    ''' </summary>
    Private Function OnScreen(ByVal Title As String) As Boolean
        ' Messages are pumped both before and after the wait, so show and hide requests go out and
        ' the window manager's answers are handled.
        Application.DoEvents()
        Threading.Thread.Sleep(500)
        Application.DoEvents()
        ' The title is anchored with ^ and $, so only an exact title matches: "Pong" does not
        ' match "Pong Notes".
        Dim Search As New ProcessStartInfo("xdotool", "search --onlyvisible --name ""^" & Title & "$""") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using Xdotool As Process = Process.Start(Search)
            ' xdotool prints one window id per line; empty output means no visible window has the
            ' title.
            Return Xdotool.StandardOutput.ReadToEnd().Trim() <> ""
        End Using
    End Function

    ''' <summary>
    ''' Delivers a key-down to the game window as if the key had been pressed there.
    ''' </summary>
    Private Sub Press(ByVal Key As Keys)
        Raise(Game, "OnKeyDown", New KeyEventArgs(Key))
    End Sub

    <Fact>
    Public Sub LoadStartsTimersAndClosingBringsTheLibraryBack()
        PlayPong()
        Assert.False(Main.Visible)
        Assert.True(Game.tPanic.Enabled)
        ' Kept in a local so the same timer object can still be checked after its window has
        ' closed.
        Dim Freeze As Timer = Game.tmrFreeze
        Assert.True(Freeze.Enabled)
        Game.Close()
        ' Closing the game window brings the library window back and stops the freeze timer.
        Assert.True(Main.Visible)
        Assert.False(Freeze.Enabled)
    End Sub

    <Fact>
    Public Sub ShiftPHidesAndShowsTheGame()
        PlayPong()
        ' Ticked by hand only, so that the keys are read once each time.
        Game.tPanic.Stop()
        ' Each press of Shift+P is read by a single tick while the keys are held; the first press
        ' hides the window and the second shows it.
        HoldKeys("shift+p", Sub() Tick(Game.tPanic))
        Assert.False(OnScreen("Pong"))
        HoldKeys("shift+p", Sub() Tick(Game.tPanic))
        Assert.True(OnScreen("Pong"))
        ' A tick with no keys held changes nothing, so the window stays shown.
        Tick(Game.tPanic)
        Assert.True(OnScreen("Pong"))
    End Sub

    <Fact>
    Public Sub NumPadResizesAndVolumeKeysPass()
        PlayPong()
        Dim Size As Size = Game.Size
        ' Together, NumPad6 and NumPad2 grow the window and the movie by 10 on each side, from 500
        ' by 400 to 510 by 410.
        Press(Keys.NumPad6)
        Press(Keys.NumPad2)
        Assert.Equal(New Size(Size.Width + 10, Size.Height + 10), Game.Size)
        Assert.Equal(New Size(510, 410), Game.Flash.Size)
        ' NumPad4 and NumPad8 undo that growth exactly.
        Press(Keys.NumPad4)
        Press(Keys.NumPad8)
        Assert.Equal(Size, Game.Size)
        Assert.Equal(New Size(500, 400), Game.Flash.Size)
        ' The volume keys are passed through without hiding or closing the game.
        For Each Key In {Keys.Multiply, Keys.Add, Keys.Subtract}
            Press(Key)
        Next
        Assert.True(Game.Visible)
    End Sub

    <Fact>
    Public Sub FlashMenuKeepsFrameLoopQualityAndClock()
        PlayPong()
        ' The frame starts at 0 when the movie is set, so two Nexts and one Previous leave it at
        ' 1.
        Game.NextToolStripMenuItem.PerformClick()
        Game.NextToolStripMenuItem.PerformClick()
        Game.PreviousToolStripMenuItem.PerformClick()
        Assert.Equal(1, Game.Flash.CurrentFrame)
        ' Answer is the text given to the Go To prompt. A number jumps to that frame; "twelve" is
        ' not a number and leaves the frame at 12.
        Answer = "12"
        Game.GoToToolStripMenuItem.PerformClick()
        Assert.Equal(12, Game.Flash.CurrentFrame)
        Answer = "twelve"
        Game.GoToToolStripMenuItem.PerformClick()
        Assert.Equal(12, Game.Flash.CurrentFrame)

        Game.NoToolStripMenuItem.PerformClick()
        Assert.False(Game.Flash.Loop)
        Assert.True(Game.NoToolStripMenuItem.Checked And Not Game.YesToolStripMenuItem.Checked)
        Game.LowToolStripMenuItem.PerformClick()
        Assert.Equal("Low", Game.Flash.Quality2)
        Assert.True(Game.LowToolStripMenuItem.Checked And Not Game.HighToolStripMenuItem.Checked)

        ' Each clock tick counts one second, and the clock shows minutes and seconds, so two ticks
        ' read "00:02".
        Tick(Game.tClock)
        Tick(Game.tClock)
        Assert.Equal("00:02", Game.ClockToolStripMenuItem.Text)
    End Sub

    <Fact>
    Public Sub DroppedGameIsAddedToTheLibrary()
        PlayPong()
        Game.Close()
        Dim Swf As String = Root & "/Dropped.swf"
        File.WriteAllText(Swf, "FWS-dropped")
        Dim Drop As New DataObject(DataFormats.FileDrop, New String() {Swf})
        ' A dropped .swf plays without being in the library, so the game window offers to add it.
        Raise(Main, "OnDragDrop", New DragEventArgs(Drop, 0, 0, 0, DragDropEffects.Link, DragDropEffects.Link))
        Assert.True(Game.AddToFGSToolStripMenuItem.Available)

        ' Adding copies the movie into the game's own folder, writes its .ini with a width of 500
        ' and raises the total from 1 to 2. A second click only hides the item.
        Game.AddToFGSToolStripMenuItem.PerformClick()
        Assert.Equal("FWS-dropped", File.ReadAllText(GlobalInfo.fData & "Dropped/Dropped.swf"))
        Assert.Equal("500", IniValue(GlobalInfo.fData & "Dropped/Dropped.ini", "Width"))
        Assert.Contains(Main.lvFlash.Items.Cast(Of ListViewItem), Function(i) i.Text = "Dropped")
        Assert.Equal("You have a total of 2 games installed.", Main.lbTotalGames.Text)
        Game.AddToFGSToolStripMenuItem.PerformClick()
        Assert.False(Game.AddToFGSToolStripMenuItem.Available)
    End Sub

    <Fact>
    Public Sub CtrlSSavesScreenshotsInTheChosenFormat()
        PlayPong()
        ' As under a debugger: a control touched from another thread throws.
        Control.CheckForIllegalCrossThreadCalls = True
        Dim Formats As New Dictionary(Of String, Imaging.ImageFormat) From {{"PNG", Imaging.ImageFormat.Png}, {"BMP", Imaging.ImageFormat.Bmp}, {"JPEG", Imaging.ImageFormat.Jpeg}, {"GIF", Imaging.ImageFormat.Gif}}
        Dim Folder As String = GlobalInfo.fData & "Pong/Screenshots/"
        For Each Wanted In Formats
            SettingsLib.Settings.Initialize(GlobalInfo.fSettings)
            SettingsLib.Settings.Edit("SaveFormat", Wanted.Key)
            ' The folder is emptied before each format, so Single finds just the new shot.
            If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
            ' Ctrl+S with Ctrl held starts bwScreenshot; the loop pumps messages until the worker
            ' and its completion have run.
            HoldKeys("ctrl", Sub() Raise(Game, "OnKeyDown", New KeyEventArgs(Keys.S Or Keys.Control)))
            While Game.bwScreenshot.IsBusy
                Application.DoEvents()
            End While
            Dim Shot As String = Directory.GetFiles(Folder).Single()
            ' The extension is the lowercased format name, and the file's real encoding must match
            ' that format too.
            Assert.EndsWith("." & Wanted.Key.ToLower, Shot)
            Using Img As Image = Image.FromFile(Shot)
                Assert.Equal(Wanted.Value.Guid, Img.RawFormat.Guid)
            End Using
        Next
        ' Restored so later tests run with the flag off; a missing error log shows that no
        ' screenshot attempt failed.
        Control.CheckForIllegalCrossThreadCalls = False
        Assert.False(File.Exists(ErrorLog))
    End Sub

    <Fact>
    Public Sub ScreenshotsWindowWrapsAround()
        PlayPong()
        Game.ScreenshotsToolStripMenuItem.PerformClick()
        Assert.Contains("No Screenshots|You have no screenshots for this game.", Dialogs)

        Dim Folder As String = GlobalInfo.fData & "Pong/Screenshots/"
        ' A screenshot that cannot be read leaves nothing to save, so no file is asked for.
        File.WriteAllText(Folder & "1.png", "")
        Game.ScreenshotsToolStripMenuItem.PerformClick()
        Raise(My.MyProject.Forms.frmScreenshot.pbSave, "OnClick", EventArgs.Empty)
        Raise(My.MyProject.Forms.frmScreenshot, "OnKeyDown", New KeyEventArgs(Keys.Down))
        Assert.DoesNotContain("Save Screenshot", Dialogs)
        My.MyProject.Forms.frmScreenshot.Close()

        For i = 1 To 3
            ' Shot i is 100 + 50 × i pixels wide (150, 200, 250), so an image's width shows which
            ' file is on display.
            Using Img As New Bitmap(100 + i * 50, 100)
                Img.Save(Folder & i & ".png", Imaging.ImageFormat.Png)
            End Using
        Next
        Game.ScreenshotsToolStripMenuItem.PerformClick()
        Dim Shots = My.MyProject.Forms.frmScreenshot
        Assert.Equal("Viewing Screenshot 1 of 3", Shots.lbInfo.Text)
        Dim Steps As New List(Of String)
        For Each Move As Action In {Sub() Raise(Shots.pbBack, "OnClick", EventArgs.Empty), Sub() Raise(Shots.pbForward, "OnClick", EventArgs.Empty), Sub() Raise(Shots, "OnKeyDown", New KeyEventArgs(Keys.Right)), Sub() Raise(Shots, "OnKeyDown", New KeyEventArgs(Keys.Right)), Sub() Raise(Shots, "OnKeyDown", New KeyEventArgs(Keys.Left))}
            Move()
            ' "Viewing Screenshot " is 19 characters long, so index 19 is the shown number; this
            ' only reads single-digit counts.
            Dim Shown As Integer = CInt(Shots.lbInfo.Text.Substring(19, 1))
            Assert.Equal(100 + 50 * CInt(Path.GetFileNameWithoutExtension(GlobalInfo.SSList(Shown - 1))), Shots.pbImage.Image.Width)
            Steps.Add(Shown)
        Next
        ' Starting at 1: Back wraps to 3, Forward wraps to 1, Right goes to 2 and then 3, and Left
        ' returns to 2.
        Assert.Equal({"3", "1", "2", "3", "2"}, Steps)
    End Sub

    <Fact>
    Public Sub ProToolsFullScreenLockCursorAndNotes()
        PlayPong()
        ' Enabled by hand so that these items run without whatever normally unlocks them.
        Game.FullScreenToolStripMenuItem.Enabled = True
        Game.LockCursorToolStripMenuItem.Enabled = True
        Game.ViewNotesToolStripMenuItem.Enabled = True
        Dim Size As Size = Game.Size

        ' Full screen fills the primary screen with no border; Escape restores the earlier size
        ' and the fixed border.
        Game.FullScreenToolStripMenuItem.PerformClick()
        Assert.Equal(Screen.PrimaryScreen.Bounds.Size, Game.Size)
        Assert.Equal(FormBorderStyle.None, Game.FormBorderStyle)
        Press(Keys.Escape)
        Assert.Equal(Size, Game.Size)
        Assert.Equal(FormBorderStyle.FixedSingle, Game.FormBorderStyle)

        Game.LockCursorToolStripMenuItem.PerformClick()
        Assert.True(Game.LockCursorToolStripMenuItem.Checked)
        ' The window is resized while the cursor is locked, and unlocking afterwards still clears
        ' the check.
        Game.Width += 20
        Game.LockCursorToolStripMenuItem.PerformClick()
        Assert.False(Game.LockCursorToolStripMenuItem.Checked)

        ' The notes window is titled with the game's name plus " Notes" and shows the notes saved
        ' for Pong.
        Game.ViewNotesToolStripMenuItem.PerformClick()
        Assert.Equal("Up, up, down", My.MyProject.Forms.frmNotes.TextBox1.Text)
        Assert.Equal("Pong Notes", My.MyProject.Forms.frmNotes.Text)
    End Sub

    <Fact>
    Public Sub VariableControlGetsSetsFreezesAndUnfreezes()
        PlayPong()
        Game.SetVariableToolStripMenuItem.Enabled = True
        Game.SetVariableToolStripMenuItem.PerformClick()
        Dim Vars = My.MyProject.Forms.frmVarControl
        ' Fills the variable window, chooses Set or Get, sets the freeze box and clicks the action
        ' button.
        Dim Run = Sub(Name As String, Value As String, SetIt As Boolean, Freeze As Boolean)
                      Vars.tbVariable.Text = Name
                      Vars.tbNewValue.Text = Value
                      Vars.rbSet.Checked = SetIt
                      Vars.rbGet.Checked = Not SetIt
                      Vars.cbFreeze.Checked = Freeze
                      Vars.Button1.PerformClick()
                  End Sub

        ' Reading a variable the movie does not have reports that it does not exist.
        Run("lives", "", False, False)
        Assert.Equal("lives does not exist.", Vars.lbStatus.Text)
        Run("lives", "3", True, False)
        Assert.Equal("3", Game.Flash.GetVariable("lives"))
        Run("lives", "", False, False)
        Assert.Equal("lives = 3", Vars.lbStatus.Text)

        ' Setting "True" with freeze checked is reported and held as 1, and each freeze tick
        ' writes it back over the movie's own change.
        Run("score", "True", True, True)
        Assert.Equal("score is being frozen to 1", Vars.lbStatus.Text)
        Game.Flash.SetVariable("score", "7")
        Tick(Game.tmrFreeze)
        Assert.Equal("1", Game.Flash.GetVariable("score"))

        ' Opened again, the window lists what is still frozen.
        Vars.Close()
        Game.SetVariableToolStripMenuItem.PerformClick()
        Vars = My.MyProject.Forms.frmVarControl
        Assert.Equal({"score"}, Vars.lbFrozen.Items.Cast(Of String))

        ' Setting without freeze unfreezes the variable and empties VarList, so a later tick
        ' leaves the movie's 7 in place.
        Run("score", "", True, False)
        Assert.Equal("score has been unfrozen.", Vars.lbStatus.Text)
        Assert.Empty(GlobalInfo.VarList)
        Game.Flash.SetVariable("score", "7")
        Tick(Game.tmrFreeze)
        Assert.Equal("7", Game.Flash.GetVariable("score"))
    End Sub
End Class
