' Event handlers for the main window: startup, the library list and favourites grid, tray
' shortcuts, the web tab, downloads and save-game backups. Load runs a fixed sequence: privileges,
' splash, default settings, then games read from the data folder into GlobalInfo.FlashList,
' GlobalInfo.ThumbList and lvFlash, after which favourites and tray shortcuts are built from that
' list. The settings helpers (Initialize, Read, Write, Edit) act on whichever file was last passed
' to Initialize, so each method that reads or writes settings calls Initialize first. Work that
' takes time runs on BackgroundWorkers, which hand form updates back to the window's thread
' through Invoke.
Imports System.IO
Imports System.Security.AccessControl
Imports SevenZip
Imports System.Threading
Imports System.ComponentModel
Imports SettingsLib.Settings
Imports Flash_Game_Studio.Custom
Imports Microsoft.Win32
Imports System.Security.Cryptography
Namespace Flash_Game_Studio
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Paint"
    ''' <summary>
    ''' Draws fixed boxes on the news tab: three stacked rectangles across 12..682, a vertical
    ''' divider at x=320 through the upper two, and a horizontal rule at y=360 inside the lowest.
    ''' </summary>
    Private Sub tpNews_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles tpNews.Paint
        Dim g As Graphics = e.Graphics
            g.DrawRectangle(Pens.Black, New Rectangle(12, 80, 670, 45))
            g.DrawRectangle(Pens.Black, New Rectangle(12, 125, 670, 160))
            g.DrawRectangle(Pens.Black, New Rectangle(12, 285, 670, 227))
            g.DrawLine(Pens.Black, 320, 80, 320, 284)
            g.DrawLine(Pens.Black, 12, 360, 682, 360)

    End Sub

    ''' <summary>
    ''' Draws the favourites grid: a 600x400 box split into six 100-pixel columns, with row lines
    ''' around the tiles and labels placed on this tab.
    ''' </summary>
    Private Sub tpFav_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles tpFav.Paint
        Dim g As Graphics = e.Graphics
            'Big Rectangle
            g.DrawRectangle(Pens.Black, New Rectangle(43, 85, 600, 400))
            'Columns
            g.DrawLine(Pens.Black, 143, 85, 143, 484)
            g.DrawLine(Pens.Black, 243, 85, 243, 484)
            g.DrawLine(Pens.Black, 343, 85, 343, 484)
            g.DrawLine(Pens.Black, 443, 85, 443, 484)
            g.DrawLine(Pens.Black, 543, 85, 543, 484)
            g.DrawLine(Pens.Black, 643, 85, 643, 484)
            'Rows
            g.DrawLine(Pens.Black, 43, 112, 643, 112)
            g.DrawLine(Pens.Black, 43, 221, 643, 221)
            g.DrawLine(Pens.Black, 43, 357, 643, 357)
            g.DrawLine(Pens.Black, 43, 247, 643, 247)
            g.DrawLine(Pens.Black, 43, 383, 643, 383)
    End Sub
#End Region
#Region "Drag N Drop"
    ''' <summary>
    ''' Also reached through PlayAsDropped for command-line arguments and the web tab's Stream
    ''' action. Only a drop of exactly one file ending in ".swf" is played; several files, or any
    ''' other file, are ignored.
    ''' </summary>
    Private Sub frmMain_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop, TabControl1.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim DroppedFiles() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())

            If DroppedFiles.Length = 1 Then
                ' EndsWith here is case-sensitive, so a file ending in ".SWF" is not played.
                If DroppedFiles(0).EndsWith(".swf") Then
                    ' A throwaway Flash that is not added to FlashList, so the game is not
                    ' installed; it gets the same 500x400 size that bwAdd_DoWork uses for
                    ' downloads.
                    Dim droppedFlash As New Flash
                    droppedFlash.Name = Path.GetFileNameWithoutExtension(DroppedFiles(0))
                    droppedFlash.SWF = DroppedFiles(0)
                    droppedFlash.Width = 500
                    droppedFlash.Height = 400
                    GlobalInfo.Play(droppedFlash)
                    ' The game window's menu then offers adding this game to the library in place
                    ' of its View item.
                    My.Forms.frmGame.ViewToolStripMenuItem.Visible = False
                    My.Forms.frmGame.AddToFGSToolStripMenuItem.Visible = True
                    My.Forms.frmGame.AddToFgsSeperator.Visible = True
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Any file drop is accepted as a link; the .swf check is only done in frmMain_DragDrop.
    ''' </summary>
    Private Sub frmMain_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter, TabControl1.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Link
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
#End Region
#Region "Menu Click Events"
    Private Sub TechSupportToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TechSupportToolStripMenuItem1.Click
        Process.Start("http://www.vendor.example/forum/")
    End Sub

    Private Sub DorraNixToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DorraNixToolStripMenuItem.Click
        Process.Start("http://www.gamesite.example")
    End Sub
    Private Sub RenlalinSoftwareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenlalinSoftwareToolStripMenuItem.Click
        Process.Start("http://vendor.example")
    End Sub

#End Region
#Region "Load"
    ''' <summary>
    ''' The order matters: LoadFavorites and LoadShortcuts need FlashList and the settings file, and
    ''' SetMiscSettings counts the items that LoadGameList put into lvFlash.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VerifyPrivileges()
        SetupSplash()
        VerifyFiles()
        LoadGameList()
        LoadFavorites()
        LoadShortcuts()

        'Here all we do is download the announcement.
        DownloadAnnouncement()

        SetMiscSettings()
        SetupStore()
        DisplayTip()
        ' Set last, so that frmMain_Shown opens the ad only once all of Load has run.
        loadAd = True
    End Sub

    Private Sub DisplayTip()
        If Read("DisplayTips") <> "True" Then Exit Sub
        Dim num As New Random
        ' Next(1, 8) returns 1 to 7, so 7 falls to Case Else; each of the seven tips has the same
        ' chance.
        Dim tip As Integer = num.Next(1, 8)
        Select Case tip
            Case 1
                nIcon.BalloonTipText = "You can turn these tips off in the options menu."
            Case 2
                nIcon.BalloonTipText = "While playing a game, you can quickly hide Flash Game Studio by pressing Shift+P."
            Case 3
                nIcon.BalloonTipText = "Pressing Ctrl+S while playing a game will take a screenshot."
            Case 4
                nIcon.BalloonTipText = "You can use the notes window to save information about the game you are playing, such as cheat codes."
            Case 5
                nIcon.BalloonTipText = "The Add and Subtract keys can be used to adjust your volume while playing a game. You can also mute or unmute your system using the Multiply key."
            Case 6
                nIcon.BalloonTipText = "Pressing the Numpad arrow keys while playing a game will resize the window."
            Case Else
                nIcon.BalloonTipText = "You can unlock disabled features by purchasing Flash Game Studio PRO."
        End Select
        ' The balloon is requested for 8000 ms; the tray icon's Visible state is not changed here.
        nIcon.ShowBalloonTip(8000)
    End Sub

    ''' <summary>
    ''' Adds a Store tab holding a browser when StoreURL is set to something other than an empty
    ''' string.
    ''' </summary>
    Private Sub SetupStore()
        ' This reads Settings.ini under GlobalInfo.fStartup, which is a separate path from the
        ' GlobalInfo.fSettings that the other methods use.
        Initialize(GlobalInfo.fStartup & "/Settings.ini")
        If Exists("StoreURL", SettingsLib.cEncryption.Type.None) = True Then
            If Read("StoreURL") <> "" Then
                ' The new page is appended, so it sits at Count - 1, which is where the browser is
                ' added below.
                TabControl1.TabPages.Add("Store")
                Dim wb As New WebBrowser

                wb.ScriptErrorsSuppressed = True
                wb.Dock = DockStyle.Fill
                wb.Navigate(Read("StoreURL"))

                TabControl1.TabPages(TabControl1.TabPages.Count - 1).Controls.Add(wb)
            End If
        Else
            ' Creates the key empty, so the next start finds it and shows no Store tab until a URL
            ' is entered.
            Write("StoreURL", "")
        End If
    End Sub

    Private Sub SetMiscSettings()
        CheckForIllegalCrossThreadCalls = False
        '//Display the Total game amount
        lbTotalGames.Text = "You have a total of " & lvFlash.Items.Count & " games installed."

        '//Check if "Update On Startup" is enabled in settings
        Initialize(GlobalInfo.fSettings)
        ' The check runs from the StartupUpdateCheck timer, not inline, so it comes after Load has
        ' finished.
        If Read("UpdateCheck") = "True" Then
            StartupUpdateCheck.Start()
        End If

        '//Hide Tray Icon if Send To Tray in Settings is Disabled
        If Read("SendTray") = "True" Then
            ' tmrTray polls the window state; stopping it keeps a minimized window on the taskbar.
            tmrTray.Start()
        Else
            tmrTray.Stop()
        End If

        '//Set Browser Title
        Dim wbTitle As String = CStr(Read("WebTabText"))
        Dim wbHomepage As String = CStr(Read("WebTabURL"))
        Dim sTit As String = CStr(Read("Title"))

        If sTit <> "" Then Text = sTit.Trim & " - Powered by Flash Game Studio" Else Text = "Flash Game Studio"
        If wbTitle <> "" Then tpBrowser.Text = wbTitle
        If wbHomepage <> "" Then
            ' A homepage containing this domain is not opened, and the window keeps the plain
            ' title even when a custom Title is set.
            If wbHomepage.Contains("www.gamesite.example") = False Then
                Browser.Navigate(wbHomepage)
            Else
                Text = "Flash Game Studio"
            End If
        End If

        '//Set times ran
        Dim timesRan As Integer = Convert.ToInt32(Read("TimesRan"))
        ' Edit changes an existing key; VerifyFiles writes TimesRan as "0", so the first start
        ' reads 0, stores "1" and shows 1.
        Edit("TimesRan", CType(timesRan + 1, String))
        lbRanFGS.Text = "You have launched Flash Game Studio " & timesRan + 1 & " times."
        ' GetFolderSize counts subfolders too, so every game's files add to the total.
        lbDirSize.Text = "You have " & GetFolderSize(GlobalInfo.fData, True) & "mb worth of items in your flash library."
    End Sub

    Private Sub SetupSplash()
        ' Runs before VerifyFiles: with no Settings.ini yet, the default holds and the splash shows.
        If File.Exists(GlobalInfo.fSettings) Then
            Initialize(GlobalInfo.fSettings)
            If Read("DisplaySplash") <> "True" Then
                ' With the splash turned off, the ad is marked to open in frmMain_Shown instead.
                showAd = True
                Exit Sub
            End If
        End If
        frmSplash.Show()
        ' tmrSplashDelay closes the splash when it ticks.
        tmrSplashDelay.Start()
    End Sub

    Private Sub VerifyFiles()
        ' Created before the existence check, so LoadGameList always has a folder to list.
        If Not Directory.Exists(GlobalInfo.fData) Then Directory.CreateDirectory(GlobalInfo.fData)
        ' An existing settings file is left alone, so missing keys are not added back.
        If File.Exists(GlobalInfo.fSettings) Then Exit Sub
        ' Every key the program reads, at the Options window's defaults, so that Edit finds them.
        Initialize(GlobalInfo.fSettings)
        For Each Setting As String In {"DisplayTips|True", "DisplaySplash|True", "SendTray|True", "AutoMaximize|False", "UpdateCheck|False", "SaveFormat|PNG", "TimesRan|0", "Title|", "WebTabText|", "WebTabURL|"}
            ' Each entry is split at '|' into key and value; for "Title|" the value is the part
            ' after the bar.
            Write(Setting.Split("|"c)(0), Setting.Split("|"c)(1))
        Next
    End Sub

    ''' <summary>
    ''' Each Data/name/name.ini becomes a Flash in FlashList, a thumbnail in ThumbList and an item in
    ''' lvFlash; a folder without its .ini is skipped.
    ''' </summary>
    Private Sub LoadGameList()
        ' Only folders are scanned; loose files in the data folder are ignored.
        For Each Folder As String In Directory.GetDirectories(GlobalInfo.fData)
            ' fData is joined directly to the folder name, so it must end with a path separator;
            ' for folder "Pong" the file is fData & "Pong/Pong.ini".
            Dim iniFile As String = GlobalInfo.fData & Path.GetFileName(Folder) & "/" & Path.GetFileName(Folder) & ".ini"
            If Not File.Exists(iniFile) Then Continue For
            ' Points the settings helpers at this game's file, so every Read below comes from it.
            Initialize(iniFile)
            Dim FlashInfo As New Flash
            FlashInfo.Name = Read("Name")
            FlashInfo.SWF = Read("SWF")
            FlashInfo.Image = Read("Image")
            ' Width, Height and FavIndex are strings turned into the Flash's types by implicit
            ' conversion.
            FlashInfo.Width = Read("Width")
            FlashInfo.Height = Read("Height")
            FlashInfo.Favorited = Read("Favorited") = "True"
            FlashInfo.FavoriteIndex = Read("FavIndex")
            ' frmNotes stores the lines of the notes joined by tabs.
            FlashInfo.Notes = CStr(Read("Notes")).Replace(vbTab, Environment.NewLine)

            ' The thumbnail is loaded from a stream that is closed afterwards, so the image file
            ' is not kept open.
            Using fsOriginal As New FileStream(FlashInfo.Image, FileMode.Open, FileAccess.Read)
                GlobalInfo.ThumbList.Images.Add(Image.FromStream(fsOriginal))
            End Using
            ' The image was just appended, so Count - 1 is its index; example: with three
            ' thumbnails already loaded, this game gets 3.
            FlashInfo.ImageIndex = GlobalInfo.ThumbList.Images.Count - 1
            GlobalInfo.FlashList.Add(FlashInfo)

            Dim thumbItem As New ListViewItem(FlashInfo.Name)
            ' The second column shows whether the game is a favourite; btnFavorite and
            ' ClearFavorites change this sub-item.
            thumbItem.SubItems.Add(If(FlashInfo.Favorited, "Yes", "No"))
            thumbItem.ImageIndex = FlashInfo.ImageIndex
            lvFlash.Items.Add(thumbItem)
        Next
    End Sub

    ''' <summary>
    ''' Fills the favourites grid from FlashList, so it needs LoadGameList to have run first.
    ''' </summary>
    Private Sub LoadFavorites()
        For Each FlashInfo As Flash In GlobalInfo.FlashList
            If FlashInfo.Favorited Then
                ' FavoriteIndex selects the tile by control name; index 2 uses pbFav2 and lbFav2.
                ' There is no check that such a control exists.
                Dim fav As PictureBox = DirectCast(tpFav.Controls("pbFav" & FlashInfo.FavoriteIndex), PictureBox)
                Using iImage As New FileStream(FlashInfo.Image, FileMode.Open, FileAccess.Read)
                    ' Copying into a new Bitmap lets the stream close; GDI+ needs the stream of an
                    ' Image.FromStream image to stay open for as long as that image is used.
                    fav.Image = New Bitmap(Image.FromStream(iImage))
                End Using
                ' The tile's Tag holds the game's name; ClearFavoriteTile sets it back to "No
                ' Favorite".
                fav.Tag = FlashInfo.Name
                tpFav.Controls("lbFav" & FlashInfo.FavoriteIndex).Text = FlashInfo.Name
            End If
        Next
    End Sub

    ''' <summary>
    ''' The announcement lies beside the version file that GlobalInfo.UpdateAvailable reads.
    ''' </summary>
    Private Sub DownloadAnnouncement()
        Try
            ' The download is synchronous, so Load waits for it to succeed or fail.
            rtbAnnouncement.Text = New System.Net.WebClient().DownloadString("http://updates.example/script/FGSAnnouncement.txt")
        Catch ex As Exception
            ' Any failure, whether network or server, is logged and replaced by the fallback text,
            ' so startup continues.
            Write_Error("DownloadAnnouncement", ex.Message, My.Computer.Clock.LocalTime.ToString)
            rtbAnnouncement.Text = "No announcement could be downloaded."
        End Try
    End Sub

    ''' <summary>
    ''' A .swf given as the argument is played as a dropped file is.
    ''' </summary>
    Private Sub CheckCommandLine()
        ' All arguments are passed on, but frmMain_DragDrop plays only when there is exactly one
        ' and it is a .swf.
        If My.Application.CommandLineArgs.Count > 0 Then PlayAsDropped(My.Application.CommandLineArgs.ToArray)
    End Sub

    ''' <summary>
    ''' The size of the folder's files in megabytes.
    ''' </summary>
    Private Function GetFolderSize(ByVal Folder As String, ByVal IncludeSubfolders As Boolean) As Double
        Dim Bytes As Long = 0
        ' IncludeSubfolders picks between a recursive listing and the top folder alone.
        For Each FilePath As String In Directory.GetFiles(Folder, "*", If(IncludeSubfolders, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly))
            Bytes += New FileInfo(FilePath).Length
        Next
        ' 1048576 bytes make one megabyte; example: 3,670,016 bytes gives 3.5.
        Return Math.Round(Bytes / 1048576, 2)
    End Function

    Private Sub tmrSplashDelay_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrSplashDelay.Tick
        ' Stopped first: hiding the splash opens the ad as a dialog, whose loop keeps timers running.
        tmrSplashDelay.Stop()
        frmSplash.Hide()
        ' Close follows Hide so the splash form is disposed and does not just stay hidden.
        frmSplash.Close()
    End Sub

    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Here, not in Load: the form's showing after Load undoes the Hide of a played game.
        CheckCommandLine()
        ' With the splash off, the ad opens here, once, instead of after the splash.
        If loadAd AndAlso showAd Then
            ' Cleared before the dialog opens, so the ad cannot open a second time.
            showAd = False
            frmAd.ShowDialog()
        End If
    End Sub

    Private Sub tmrTimeRunning_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrTimeRunning.Tick
        ' Adds one per tick; the label calls the count seconds.
        TimeRunning += 1
        lbTimeRunning.Text = "Flash Game Studio has been running for " & TimeRunning & " seconds."
    End Sub
#End Region
#Region "Library"
    ''' <summary>
    ''' The Flash in FlashList named by lvFlash's selected item, or Nothing when none is selected.
    ''' </summary>
    Private Function SelectedFlash() As Flash
        If lvFlash.SelectedItems.Count = 0 Then Return Nothing
        ' Matches on the item text, which LoadGameList set to the game's name. Names are unique
        ' because each game has its own folder, so the first match is the only one.
        Return GlobalInfo.FlashList.Find(Function(f) f.Name = lvFlash.SelectedItems(0).Text)
    End Function

    Private Sub btnPlay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlay.Click, PlayToolStripMenuItem.Click
        Dim FlashInfo As Flash = SelectedFlash()
        ' With nothing selected, the button and the menu item do nothing.
        If FlashInfo IsNot Nothing Then GlobalInfo.Play(FlashInfo)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click, EditToolStripMenuItem.Click, EditToolStripMenuItem1.Click
        Dim FlashInfo As Flash = SelectedFlash()
        If FlashInfo Is Nothing Then Exit Sub
        ' frmEdit identifies the game by name through GlobalInfo.EditFlash, and the main window
        ' stays hidden while it is open.
        GlobalInfo.EditFlash = FlashInfo.Name
        frmEdit.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Removes the selected game for good: its folder, entry, item, favourite tile and tray shortcut.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemove.Click, RemoveToolStripMenuItem.Click, RemoveToolStripMenuItem1.Click
        Dim FlashInfo As Flash = SelectedFlash()
        If FlashInfo Is Nothing Then Exit Sub
        ' The tile is cleared while FavoriteIndex is still on hand.
        If FlashInfo.Favorited Then ClearFavoriteTile(FlashInfo.FavoriteIndex)
        GlobalInfo.DeleteShortcut(FlashInfo.Name)
        ' Deletes the game's whole folder, its .ini and image included.
        Directory.Delete(GlobalInfo.fData & FlashInfo.Name, True)
        ' ThumbList is left untouched, so the ImageIndex of every other item still points at its
        ' own thumbnail.
        GlobalInfo.FlashList.Remove(FlashInfo)
        ' Removes the same item that SelectedFlash used, because the selection has not changed in
        ' between.
        lvFlash.SelectedItems(0).Remove()
        lbTotalGames.Text = "You have a total of " & lvFlash.Items.Count & " games installed."
    End Sub

    Private Sub ClearFavoriteTile(ByVal FavIndex As Integer)
        ' Puts the tile at this index back to its empty look, with a placeholder image and "No
        ' Favorite" on both Tag and label.
        Dim fav As PictureBox = DirectCast(tpFav.Controls("pbFav" & FavIndex), PictureBox)
        fav.Image = My.Resources.NoFlash
        fav.Tag = "No Favorite"
        tpFav.Controls("lbFav" & FavIndex).Text = "No Favorite"
    End Sub

    Private Sub btnFavorite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFavorite.Click, FavoriteToolStripMenuItem.Click
        Dim FlashInfo As Flash = SelectedFlash()
        If FlashInfo Is Nothing Then Exit Sub
        ' GlobalInfo.Favorite decides whether the game becomes a favourite. The column is set to
        ' "Yes" only when Favorited is True afterwards, and it is never set back here.
        GlobalInfo.Favorite(FlashInfo)
        If FlashInfo.Favorited Then lvFlash.SelectedItems(0).SubItems(1).Text = "Yes"
    End Sub

    ''' <summary>
    ''' Clears every favourite in three places, all of which must agree: the tiles, the Flash
    ''' objects in memory, and each game's .ini.
    ''' </summary>
    Private Sub ClearFavoritesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearFavoritesToolStripMenuItem.Click
        For Each FlashInfo As Flash In GlobalInfo.FlashList
            If FlashInfo.Favorited Then
                ClearFavoriteTile(FlashInfo.FavoriteIndex)
                FlashInfo.Favorited = False
                FlashInfo.FavoriteIndex = 0
                ' Each game's own .ini is opened so Edit can change its existing Favorited and
                ' FavIndex keys.
                Initialize(GlobalInfo.fData & FlashInfo.Name & "/" & FlashInfo.Name & ".ini")
                Edit("Favorited", "False")
                Edit("FavIndex", "0")
            End If
        Next
        ' All items are reset, not only the ones that were favourites, which gives the same
        ' result.
        For Each Item As ListViewItem In lvFlash.Items
            Item.SubItems(1).Text = "No"
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The image list is attached when the view is switched, so the thumbnails indexed by
        ' ImageIndex show in large-icon view.
        lvFlash.LargeImageList = GlobalInfo.ThumbList
        lvFlash.View = View.LargeIcon
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        lvFlash.View = View.Details
    End Sub

    Private Sub ViewScreenshotsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewScreenshotsToolStripMenuItem.Click
        Dim FlashInfo As Flash = SelectedFlash()
        If FlashInfo IsNot Nothing Then GlobalInfo.ViewScreenshots(FlashInfo.Name)
    End Sub

    Private Sub ViewNotesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewNotesToolStripMenuItem.Click
        Dim FlashInfo As Flash = SelectedFlash()
        If FlashInfo IsNot Nothing Then GlobalInfo.ViewNotes(FlashInfo)
    End Sub

    Private Sub ManuallyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ManuallyToolStripMenuItem.Click
        frmManual.ShowDialog()
    End Sub

    Private Sub UsingINIFilesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UsingINIFilesToolStripMenuItem.Click
        ' Only runs after the dialog is confirmed; bwAddINIs then reads the chosen names from
        ' ofdAddIni.FileNames.
        If ofdAddIni.ShowDialog = DialogResult.OK Then bwAddINIs.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Each chosen .ini (Name, SWF, Image, Width, Height) is installed as frmManual installs a game;
    ''' a name already installed is skipped.
    ''' </summary>
    Private Sub bwAddINIs_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bwAddINIs.DoWork
        For Each iniFile As String In ofdAddIni.FileNames
            ' Each file is read on the worker thread, and all five values are taken before the
            ' Invoke below, so settings calls made during the install do not affect them.
            Initialize(iniFile)
            Dim Game() As String = {Read("Name"), Read("SWF"), Read("Image"), Read("Width"), Read("Height")}
            ' A name that already has a folder under fData is treated as installed.
            If Directory.Exists(GlobalInfo.fData & Game(0)) Then Continue For
            ' The default forms belong to the window's thread, so frmManual does its work there.
            Invoke(New Action(Of String())(AddressOf AddManually), New Object() {Game})
        Next
    End Sub

    ''' <summary>
    ''' Installs a game through frmManual: Name, SWF, Image (empty for a generated one), Width, Height.
    ''' </summary>
    Private Sub AddManually(ByVal Game() As String)
        frmManual.tbName.Text = Game(0)
        frmManual.tbSWF.Text = Game(1)
        frmManual.tbImage.Text = Game(2)
        ' The strings are converted to Decimal; text that is not a number, or a value outside the
        ' control's Minimum..Maximum, throws.
        frmManual.nudWidth.Value = Game(3)
        frmManual.nudHeight.Value = Game(4)
        ' Calls frmManual's Add handler directly, so the install follows the same path as the
        ' manual Add form.
        frmManual.btnAdd_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub StreamToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StreamToolStripMenuItem.Click
        TabControl1.SelectedTab = tpBrowser
    End Sub
#End Region
#Region "Tray, Options and Help"
    ''' <summary>
    ''' Runs while SendTray is on: a minimized window goes to the tray.
    ''' </summary>
    Private Sub tmrTray_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrTray.Tick
        ' A timer is used because the window is polled for a minimized state, not notified of it.
        If WindowState = FormWindowState.Minimized Then
            ' The window is hidden and the tray icon shown; OpenToolStripMenuItem_Click undoes
            ' both.
            Hide()
            nIcon.Visible = True
        End If
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Show()
        WindowState = FormWindowState.Normal
        nIcon.Visible = False
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    ''' <summary>
    ''' Each tray shortcut that frmOptions saved as CC1, CC2, ... becomes its tray item again.
    ''' </summary>
    Private Sub LoadShortcuts()
        Initialize(GlobalInfo.fSettings)
        ' Reads every entry of the main settings file, not only the shortcut keys.
        For Each Setting As SettingsLib.SettingObject In ReadAll()
            ' Only names made of "CC" followed by a number count; a key such as "CCx" is skipped.
            If Setting.Name.StartsWith("CC") AndAlso IsNumeric(Setting.Name.Substring(2)) Then
                Dim Shortcut As New ToolStripMenuItem(Setting.Value)
                AddHandler Shortcut.Click, AddressOf GlobalInfo.cmsTray_Click
                ' Each shortcut goes in at the top, so they end up above the menu's fixed items in
                ' the reverse of the order ReadAll returns them.
                cmsTray.Items.Insert(0, Shortcut)
                ' ContextCount becomes the highest number found; example: CC1 and CC4 give 4.
                GlobalInfo.ContextCount = Math.Max(GlobalInfo.ContextCount, CInt(Setting.Name.Substring(2)))
            End If
        Next
    End Sub

    Private Sub OptionsToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem1.Click
        frmOptions.Show()
        ' Load, which clears both lists, runs only when the window is first shown.
        frmOptions.cmbAdd.Items.Clear()
        frmOptions.cmbRemove.Items.Clear()
        For Each FlashInfo As Flash In GlobalInfo.FlashList
            ' A game that already has a tray item with its name can only be removed; any other
            ' game can only be added.
            If cmsTray.Items.Cast(Of ToolStripItem).Any(Function(Item) Item.Text = FlashInfo.Name) Then
                frmOptions.cmbRemove.Items.Add(FlashInfo.Name)
            Else
                frmOptions.cmbAdd.Items.Add(FlashInfo.Name)
            End If
        Next
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MessageBox.Show(My.Application.Info.Title & " " & My.Application.Info.Version.ToString, "About", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ErrorLogToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ErrorLogToolStripMenuItem.Click
        If File.Exists(Application.StartupPath & "/Error_Log.txt") Then
            Process.Start(Application.StartupPath & "/Error_Log.txt")
        Else
            MessageBox.Show("No errors have been logged.", "Error Log", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub ManualToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ManualToolStripMenuItem.Click
        Process.Start("http://vendor.example/manual/")
    End Sub

    Private Sub UpdateToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpdateToolStripMenuItem.Click
        ' A message is shown only when no update exists; when one does, OfferUpdate has already
        ' asked.
        If Not OfferUpdate() Then MessageBox.Show("You have the latest version of Flash Game Studio.", "Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Started at load when UpdateCheck is on: checks once and speaks only of an update.
    ''' </summary>
    Private Sub StartupUpdateCheck_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartupUpdateCheck.Tick
        ' Stopped before checking, so the check runs once and the timer does not tick again while
        ' the question is open.
        StartupUpdateCheck.Stop()
        OfferUpdate()
    End Sub

    ''' <summary>
    ''' When an update is there, says so and offers to open the vendor's site; False when there is none.
    ''' </summary>
    Private Function OfferUpdate() As Boolean
        ' Returns False with no message, so the startup check stays silent when there is no
        ' update.
        If Not GlobalInfo.UpdateAvailable() Then Return False
        If MessageBox.Show("A new version of Flash Game Studio is available. Open the website to get it?", "Update", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then Process.Start("http://vendor.example")
        ' True means an update exists, whether or not the user chose to open the website.
        Return True
    End Function
#End Region
#Region "Web Tab and Saves"
    Private Sub BackToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackToolStripMenuItem.Click
        Browser.GoBack()
    End Sub

    Private Sub ForwardToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ForwardToolStripMenuItem.Click
        Browser.GoForward()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        Browser.Refresh()
    End Sub

    Private Sub MaximizeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaximizeToolStripMenuItem.Click
        ' Toggles between maximized and normal; a minimized window is maximized.
        WindowState = If(WindowState = FormWindowState.Maximized, FormWindowState.Normal, FormWindowState.Maximized)
    End Sub

    ''' <summary>
    ''' With AutoMaximize on, the Web tab has the window maximized, the other tabs at its normal size.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The setting is read again on each tab change, so a change in Options applies without a
        ' restart.
        Initialize(GlobalInfo.fSettings)
        If Read("AutoMaximize") <> "True" Then Exit Sub
        WindowState = If(TabControl1.SelectedTab Is tpBrowser, FormWindowState.Maximized, FormWindowState.Normal)
    End Sub

    ''' <summary>
    ''' The SWF a page shows: its address when that is a .swf, else the first .swf the page embeds
    ''' (resolved against the address); "" when there is none.
    ''' </summary>
    Friend Function FindSwf(ByVal Address As String, ByVal Page As String) As String
        ' With no address there is nothing to resolve against, so even a page that embeds a SWF
        ' gives "".
        If Address Is Nothing Then Return ""
        ' This check is case-sensitive and needs ".swf" at the very end; an address with a query
        ' string after it falls through to the page search.
        If Address.EndsWith(".swf") Then Return Address
        ' Takes the first run of characters, with no quotes, whitespace or '=', that ends in .swf
        ' in any case; inside src="play/g.swf" that run is play/g.swf.
        Dim Embedded As Match = Regex.Match(If(Page, ""), "[^""'\s=]+\.swf", RegexOptions.IgnoreCase)
        If Not Embedded.Success Then Return ""
        Return New Uri(New Uri(Address), Embedded.Value).ToString
    End Function

    Private Function BrowserSwf() As String
        ' With nothing loaded yet, FindSwf gets Nothing as the address and returns "".
        Return FindSwf(If(Browser.Url Is Nothing, Nothing, Browser.Url.ToString), If(Browser.Document Is Nothing, "", Browser.DocumentText))
    End Function

    Private Sub AddToFGS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddToFGS.Click
        Dim Swf As String = BrowserSwf()
        ' Only one download at a time: a second click while bwAdd is busy is ignored.
        If Swf = "" OrElse bwAdd.IsBusy Then Exit Sub
        ' The progress window is open before the worker starts, so the WC events below have a form
        ' to update.
        frmDownload.Show()
        bwAdd.RunWorkerAsync(Swf)
    End Sub

    ''' <summary>
    ''' Downloads the SWF given as the argument with WC, then installs it as frmManual installs a game,
    ''' named after its file; an installed name is not downloaded again.
    ''' </summary>
    Private Sub bwAdd_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bwAdd.DoWork
        ' The game is named after the last path segment without its extension; example:
        ' /games/play/g.swf gives "g".
        Dim Name As String = Path.GetFileNameWithoutExtension(New Uri(CStr(e.Argument)).LocalPath)
        If Directory.Exists(GlobalInfo.fData & Name) Then
            ' The progress window shown by AddToFGS_Click is closed even when nothing is
            ' downloaded.
            Invoke(New MethodInvoker(Sub() frmDownload.Close()))
            Exit Sub
        End If
        ' GetTempFileName creates an empty file with a unique name for the download to go into.
        Dim Download As String = Path.GetTempFileName()
        If WC.DownloadFileWithProgress(e.Argument, Download) Then
            ' The Invoke waits until AddManually has installed the game from the temp file, and
            ' only then is the file deleted below. The 500x400 size is the same one used for
            ' dropped files.
            Invoke(New Action(Of String())(AddressOf AddManually), New Object() {New String() {Name, Download, "", "500", "400"}})
        End If
        ' Runs whether the download succeeded or not, so no temp file is left behind.
        File.Delete(Download)
    End Sub

    ' WC raises its events on bwAdd's thread; frmDownload lives on the window's.
    Private Sub WC_FileDownloadSizeObtained(ByVal iFileSize As Long) Handles WC.FileDownloadSizeObtained
        ' A size of zero or less becomes 1, so the bar always has a positive Maximum.
        Invoke(New MethodInvoker(Sub() frmDownload.pbProgress.Maximum = CInt(Math.Max(iFileSize, 1))))
    End Sub

    Private Sub WC_AmountDownloadedChanged(ByVal iNewProgress As Long) Handles WC.AmountDownloadedChanged
        Invoke(New MethodInvoker(Sub()
                                     ' Clamped because a ProgressBar throws when Value goes over
                                     ' Maximum, which can happen when the reported size is smaller
                                     ' than the data received.
                                     frmDownload.pbProgress.Value = CInt(Math.Min(iNewProgress, frmDownload.pbProgress.Maximum))
                                     frmDownload.lbProgress.Text = iNewProgress & " of " & frmDownload.pbProgress.Maximum & " bytes"
                                 End Sub))
    End Sub

    Private Sub WC_FileDownloadComplete() Handles WC.FileDownloadComplete
        Invoke(New MethodInvoker(Sub() frmDownload.Close()))
    End Sub

    Private Sub WC_FileDownloadFailed(ByVal ex As Exception) Handles WC.FileDownloadFailed
        ' Logged under bwAdd_DoWork, the method the download runs from.
        Write_Error("bwAdd_DoWork", ex.Message, My.Computer.Clock.LocalTime.ToString)
        Invoke(New MethodInvoker(Sub() frmDownload.Close()))
    End Sub

    Private Sub StreamToFGS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StreamToFGS.Click
        Dim Swf As String = BrowserSwf()
        ' Plays the SWF without installing it, through the same single-.swf path as a drop.
        If Swf <> "" Then PlayAsDropped({Swf})
    End Sub

    ''' <summary>
    ''' Plays the files as frmMain_DragDrop plays files dropped on the window.
    ''' </summary>
    Private Sub PlayAsDropped(ByVal Files() As String)
        ' The files are wrapped as a FileDrop DataObject, so frmMain_DragDrop applies its checks
        ' for one file with a .swf ending.
        frmMain_DragDrop(Me, New DragEventArgs(New DataObject(DataFormats.FileDrop, Files), 0, 0, 0, DragDropEffects.Link, DragDropEffects.Link))
    End Sub

    ''' <summary>
    ''' The Flash Player's saved games, and their archive in the program's folder.
    ''' </summary>
    Private ReadOnly SavesFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "/Macromedia/Flash Player/#SharedObjects"
    ''' <summary>
    ''' Error_Log.txt is also read from the startup folder.
    ''' </summary>
    Private ReadOnly SavesArchive As String = Application.StartupPath & "/Saves.7z"

    Private Sub BackupSavesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackupSavesToolStripMenuItem.Click
        ' A click while a backup is running is ignored.
        If Not bwBackupSaves.IsBusy Then bwBackupSaves.RunWorkerAsync()
    End Sub

    Private Sub bwBackupSaves_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bwBackupSaves.DoWork
        ' Any exception thrown here reaches RunWorkerCompleted as e.Error instead of crashing the
        ' worker.
        Call New SevenZipCompressor().CompressDirectory(SavesFolder, SavesArchive)
    End Sub

    Private Sub bwBackupSaves_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles bwBackupSaves.RunWorkerCompleted
        ' Reports success only when CompressDirectory raised no exception.
        If e.Error Is Nothing Then
            MessageBox.Show("Your saved games have been backed up.", "Backup Saves", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("The backup failed: " & e.Error.Message, "Backup Saves", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub RestoreSavesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RestoreSavesToolStripMenuItem.Click
        ' A click while a restore is running is ignored.
        If Not bwRestoreSaves.IsBusy Then bwRestoreSaves.RunWorkerAsync()
    End Sub

    Private Sub bwRestoreSaves_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bwRestoreSaves.DoWork
        ' Result holds whether an archive existed, so RunWorkerCompleted can tell "nothing to
        ' restore" apart from success.
        e.Result = File.Exists(SavesArchive)
        If e.Result Then Call New SevenZipExtractor(SavesArchive).ExtractArchive(SavesFolder)
    End Sub

    Private Sub bwRestoreSaves_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles bwRestoreSaves.RunWorkerCompleted
        ' An error is checked first, so a failed extraction is reported even though Result is
        ' True.
        If e.Error IsNot Nothing Then
            MessageBox.Show("The restore failed: " & e.Error.Message, "Restore Saves", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf e.Result Then
            MessageBox.Show("Your saved games have been restored.", "Restore Saves", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("There is no backup of your saved games to restore.", "Restore Saves", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region
#Region "Request Privileges"
    Private Sub VerifyPrivileges()
        ' The check is by substring, so any install path containing "Program Files" leads to the
        ' elevation check.
        If Application.StartupPath.Contains("Program Files") = True Then
            If UAC.IsVistaOrHigher Then
                If Not UAC.IsAdmin Then
                    ' Only when the platform has UAC and the process is not already elevated; this
                    ' runs first in Load, before any file is written.
                    UAC.RestartAsAdmin()
                End If
            End If
        End If
    End Sub
#End Region
End Class
End Namespace
