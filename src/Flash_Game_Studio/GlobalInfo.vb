' Keeps the program-wide state and the helpers the forms call to play a game, show its screenshots
' or notes, mark it a favorite, log errors, check for updates and remove tray shortcuts. Paths
' under the startup folder, the game list FlashList and the screenshot list SSList are module
' fields shared by every caller. Settings acts on the file named by its last Initialize call, so
' each routine here initializes it before reading or editing. Favorites fill eighteen picture and
' label slots on the tpFav tab, found by control name, and a free slot is marked by the tag No
' Favorite.
Imports System.IO
Imports Custom
Imports SettingsLib

Namespace Flash_Game_Studio
Module GlobalInfo
    Friend fStartup As String = Application.StartupPath
    ''' <summary>
    ''' Data holds one folder per game, named after the game, and Settings.ini holds program-wide
    ''' keys such as the CC entries that DeleteShortcut removes.
    ''' </summary>
    Friend fData As String = Application.StartupPath + "/Data/"
    Friend fSettings As String = Application.StartupPath + "/Settings.ini"
    Friend EditFlash As String
    Friend bInternet As Boolean = False
    ''' <summary>
    ''' Upper bound for the CC1, CC2 and later keys that DeleteShortcut scans in Settings.ini.
    ''' </summary>
    Friend ContextCount As Integer = 0
    Friend FlashList As New List(Of Flash)
    Friend VarList As New List(Of FlashVar)
    Friend SSList As New List(Of String)
    Friend ThumbList As New ImageList

#Region "Public Subs/Functions"

    ''' <summary>
    ''' Sizes the game form around the movie, which sits 23 pixels down, adding 6 to the width and
    ''' 55 to the height, then centers it on the primary screen; an 800 by 600 movie on a 1920 by
    ''' 1080 screen gives an 806 by 655 form at 557, 212, since CInt rounds 212.5 to the even 212.
    ''' </summary>
    Public Sub Play(ByVal Flash As Flash)
        Settings.Initialize(fSettings)
        frmGame.Text = Flash.Name
        frmGame.Flash.Location = New Point(0, 23)
        frmGame.Flash.Movie = Flash.SWF
        frmGame.Flash.Width = Flash.Width
        frmGame.Flash.Height = Flash.Height
        frmGame.Width = Flash.Width + 6
        frmGame.Height = Flash.Height + 55
        frmGame.lbTaken.Visible = True
        frmGame.lbTaken.Visible = False
        frmGame.Flash.Play()
        frmGame.ViewToolStripMenuItem.Visible = True
        frmGame.AddToFgsSeperator.Visible = False
        frmGame.AddToFGSToolStripMenuItem.Visible = False
        frmGame.Location = New Point(CInt(Screen.PrimaryScreen.Bounds.Width / 2 - (frmGame.Width / 2)), CInt(Screen.PrimaryScreen.Bounds.Height / 2 - (frmGame.Height / 2)))
        frmGame.BringToFront()
        frmGame.Flash.Focus()
        frmGame.Show()
        ' The main form is hidden rather than closed, and cmsTray_Click shows it again before
        ' playing.
        frmMain.Hide()
    End Sub

    ''' <summary>
    ''' Shows the game's screenshots in frmScreenshot, or says it has none.
    ''' </summary>
    Public Sub ViewScreenshots(ByVal Name As String)
        If frmScreenshot.Visible Then
            frmScreenshot.BringToFront()
            Exit Sub
        End If

        SSList.Clear()
        ' Creating the folder first means GetFiles returns an empty array for a game that has no
        ' screenshot folder yet, instead of throwing.
        If Not IO.Directory.Exists(fData & Name & "/Screenshots/") Then IO.Directory.CreateDirectory(fData & Name & "/Screenshots/")
        Dim Files() As String = IO.Directory.GetFiles(fData & Name & "/Screenshots/")
        For Each SS In Files
            ' EndsWith is case-sensitive here, so a file ending in .JPG is not listed.
            If SS.EndsWith(".jpg") Or SS.EndsWith(".jpeg") Or SS.EndsWith(".png") Or SS.EndsWith(".bmp") Or SS.EndsWith(".gif") Or SS.EndsWith(".tiff") Then
                SSList.Add(SS)
            End If
        Next
        If SSList.Count = 0 Then
            MessageBox.Show("You have no screenshots for this game.", "No Screenshots", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            frmScreenshot.Show()
        End If
    End Sub

    ''' <summary>
    ''' Shows the game's notes in frmNotes.
    ''' </summary>
    Public Sub ViewNotes(ByVal FlashItem As Flash)
        If frmNotes.Visible Then
            frmNotes.BringToFront()
            Exit Sub
        End If
        If FlashItem.Notes = "" Then
            frmNotes.TextBox1.Text = "You have no notes for this game! Type some here."
        Else
            frmNotes.TextBox1.Text = FlashItem.Notes
        End If
        frmNotes.Text = FlashItem.Name & " Notes"
        frmNotes.Show()
    End Sub

    Public Sub Favorite(ByVal Flash As Flash)
        Try
            ' Eighteen matches the slots pbFav1 to pbFav18 that FirstAvailableIndex scans.
            If Flash.Favorited Then Exit Sub
            Dim favs As Integer = 0
            For Each f As Flash In FlashList
                If f.Favorited Then
                    favs = favs + 1
                End If
            Next
            If favs = 18 Then Exit Sub
            Flash.Favorited = True
            Flash.FavoriteIndex = FirstAvailableIndex()
            ' Stores the flag and slot number in the game's own file, Data/Name/Name.ini.
            Settings.Initialize(GlobalInfo.fData & Flash.Name & "/" & Flash.Name & ".ini")
            Settings.Edit("Favorited", Flash.Favorited.ToString)
            Settings.Edit("FavIndex", Flash.FavoriteIndex)
            Using iImage As New FileStream(Flash.Image, FileMode.Open)
                Dim fav As PictureBox
                fav = DirectCast(frmMain.TabControl1.TabPages("tpFav").Controls("pbFav" & Flash.FavoriteIndex), PictureBox)
                ' Copying into a new Bitmap keeps the shown picture usable after the Using block
                ' closes the stream, which Image.FromStream otherwise needs kept open.
                fav.Image = New Bitmap(Image.FromStream(iImage))
                fav.Tag = Flash.Name
                Dim lab As Label
                lab = DirectCast(frmMain.TabControl1.TabPages("tpFav").Controls("lbFav" & Flash.FavoriteIndex), Label)
                lab.Text = Flash.Name
            End Using
        Catch ex As Exception
            ' Errors go to the log rather than the user; the ini edits above happen before the
            ' image file is opened.
            Write_Error("Favorite", ex.Message, My.Computer.Clock.LocalTime.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Checks slots 1 to 18 in order and returns the lowest one whose picture box tag is No
    ''' Favorite.
    ''' </summary>
    Function FirstAvailableIndex() As Integer
        For u = 1 To 18
            Dim pb As PictureBox
            pb = DirectCast(frmMain.TabControl1.TabPages("tpFav").Controls("pbFav" & u), PictureBox)
            If pb.Tag = "No Favorite" Then
                Return u
            End If
        Next
    End Function

    ''' <summary>
    ''' Appends one line of the form Location | Message | Time to Error_Log.txt in the startup
    ''' folder, creating the file first when it does not exist.
    ''' </summary>
    Sub Write_Error(ByVal Location As String, ByVal Message As String, ByVal Time As String)
        If Not File.Exists(Application.StartupPath & "/Error_Log.txt") Then File.Create(Application.StartupPath & "/Error_Log.txt").Close()
        Using sw As New StreamWriter(Application.StartupPath & "/Error_Log.txt", True)
            sw.WriteLine(Location & " | " & Message & " | " & Time)
            sw.Flush()
            sw.Close()
        End Using
    End Sub

    ''' <summary>
    ''' A tray item's text is a game name, so every game with that name is played after the main
    ''' window is restored and the tray icon hidden.
    ''' </summary>
    Public Sub cmsTray_Click(sender As Object, e As System.EventArgs)
        Dim item As ToolStripMenuItem
        item = DirectCast(sender, ToolStripMenuItem)
        For Each Flash As Flash In FlashList
            If Flash.Name = item.Text Then
                frmMain.Show()
                frmMain.WindowState = FormWindowState.Normal
                frmMain.nIcon.Visible = False
                GlobalInfo.Play(Flash)
            End If
        Next
    End Sub

    Function UpdateAvailable()
        Try
            Dim wc As New System.Net.WebClient
            Dim version As String = My.Application.Info.Version.ToString.Remove(3, 4)
            Dim update As String
            update = wc.DownloadString("http://updates.example/script/FGSVersion.txt")
            ' Any difference from the downloaded text counts as an update, not only a higher
            ' number, while a download error counts as none.
            If update = version Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Write_Error("UpdateAvailable", ex.Message, My.Computer.Clock.LocalTime.ToString)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Removes the tray item whose text equals Name and deletes each key from CC1 to CC and
    ''' ContextCount whose value matches it; returns True when an item was removed, False when none
    ''' matched or an error occurred.
    ''' </summary>
    Function DeleteShortcut(Name As String)
        Try
            For Each trayItem As Object In frmMain.cmsTray.Items
                If TypeOf trayItem Is ToolStripMenuItem Then
                    If trayItem.Text = Name Then
                        Settings.Initialize(fSettings)
                        For i = 1 To ContextCount
                            If Settings.Exists("CC" & i, cEncryption.Type.CryptoAPI) Then
                                If Settings.Read("CC" & i) = trayItem.Text Then
                                    Settings.Delete("CC" & i)
                                End If
                            End If
                        Next
                        ' Returning right after Remove ends the For Each before the changed Items
                        ' collection is enumerated again.
                        frmMain.cmsTray.Items.Remove(trayItem)
                        Return True
                    End If
                End If
            Next
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

End Module
End Namespace
