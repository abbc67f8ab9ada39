' Adds a Flash game by hand from a name, an SWF source and an optional image. Each source is first
' tried as a web address and, if that throws, copied as a local file into a folder named after the
' game under GlobalInfo.fData. An ini file of settings is written beside the copies, and the image
' is loaded into the shared thumbnail list. A list item pointing at the newest thumbnail then goes
' into the main form's list view. With no image given, Generate_Image draws one to the same .png
' path the add step then records.
Imports System.IO
Imports System.Net
Imports System.Drawing.Imaging
Imports SettingsLib.Settings

Namespace Flash_Game_Studio
Public Class frmManual

    Friend Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The folder path is fData with the name appended directly, so fData must already end in a
        ' separator; an existing folder of that name stops the add before anything is created.
        If (Directory.Exists(GlobalInfo.fData & tbName.Text) = True) Then
            MessageBox.Show(tbName.Text & " is already installed.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Directory.CreateDirectory(GlobalInfo.fData & tbName.Text)

        Dim wClient As New WebClient
        Dim FlashInfo As New Custom.Flash
        FlashInfo.Name = tbName.Text

        ' A step that fails takes the new folder away again and says why, so the name can be tried
        ' again.
        Try
            Try
                ' Any exception here, including one from a plain local path that is not a valid
                ' web address, falls through to File.Copy; if the copy fails too, the outer
                ' handler removes the folder.
                Dim WebRequest As WebRequest = WebRequest.Create(tbSWF.Text)
                WebRequest.GetResponse().Close()
                wClient.DownloadFile(tbSWF.Text, GlobalInfo.fData & tbName.Text & "/" & tbName.Text & ".swf")
                FlashInfo.SWF = GlobalInfo.fData & tbName.Text & "/" & tbName.Text & ".swf"
            Catch ex As Exception
                File.Copy(tbSWF.Text, GlobalInfo.fData & tbName.Text & "/" & tbName.Text & ".swf", True)
                FlashInfo.SWF = GlobalInfo.fData & tbName.Text & "/" & tbName.Text & ".swf"
            End Try

            If tbImage.Text = "" Then

                ' Generate_Image saves to exactly the path set on the next line, so the two must
                ' stay in step.
                Generate_Image(FlashInfo)
                FlashInfo.Image = GlobalInfo.fData & tbName.Text & "/" & tbName.Text & ".png"

            Else

                Try
                    Dim WebRequest As WebRequest = WebRequest.Create(tbImage.Text)
                    WebRequest.GetResponse().Close()
                    wClient.DownloadFile(tbImage.Text, GlobalInfo.fData & tbName.Text & "/" & tbName.Text & ".png")
                    FlashInfo.Image = GlobalInfo.fData & tbName.Text & "/" & tbName.Text & ".png"
                Catch ex As Exception
                    File.Copy(tbImage.Text, GlobalInfo.fData & tbName.Text & "/" & tbName.Text & ".png", True)
                    FlashInfo.Image = GlobalInfo.fData & tbName.Text & "/" & tbName.Text & ".png"
                End Try

            End If

            FlashInfo.Width = nudWidth.Value
            FlashInfo.Height = nudHeight.Value

            Dim iniFile = GlobalInfo.fData & FlashInfo.Name & "/" & FlashInfo.Name & ".ini"
            ' Initialize must come before the writes so that they land in this game's ini file.
            SettingsLib.Settings.Initialize(iniFile)
            SettingsLib.Settings.Write("Name", FlashInfo.Name)
            SettingsLib.Settings.Write("SWF", FlashInfo.SWF)
            SettingsLib.Settings.Write("Image", FlashInfo.Image)
            SettingsLib.Settings.Write("Width", FlashInfo.Width)
            SettingsLib.Settings.Write("Height", FlashInfo.Height)
            SettingsLib.Settings.Write("Favorited", FlashInfo.Favorited.ToString)
            ' FavIndex is always written as 0 here, although FavoriteIndex is only set later from
            ' the thumbnail position.
            SettingsLib.Settings.Write("FavIndex", 0)
            SettingsLib.Settings.Write("Notes", "")

            ' The image is added to the end of the shared list, which is what the index taken
            ' below relies on.
            Using fsOriginal As New FileStream(FlashInfo.Image, FileMode.Open, FileAccess.Read)
                GlobalInfo.ThumbList.Images.Add(Image.FromStream(fsOriginal))
            End Using
        Catch ex As Exception
            Directory.Delete(GlobalInfo.fData & tbName.Text, True)
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Dim thumbItem As New ListViewItem
        thumbItem.Text = FlashInfo.Name

        If (FlashInfo.Favorited) Then
            thumbItem.SubItems.Add("Yes")
        Else
            thumbItem.SubItems.Add("No")
        End If

        ' The new thumbnail is the last one, so with 5 images already listed it gets index 4.
        thumbItem.ImageIndex = GlobalInfo.ThumbList.Images.Count - 1

        FlashInfo.FavoriteIndex = thumbItem.ImageIndex

        GlobalInfo.FlashList.Add(FlashInfo)

        My.Forms.frmMain.lvFlash.Items.Add(thumbItem)

        ' The count is read after the item is added, so it includes the new game.
        My.Forms.frmMain.lbTotalGames.Text = "You have a total of " & My.Forms.frmMain.lvFlash.Items.Count & " games installed."

        Me.Close()

    End Sub
    Private Sub Generate_Image(ByVal FlashInfo As Custom.Flash)

        ' The picture is 70 by 70 pixels, filled black, with the name drawn in red 7-point Arial.
        Dim bmp As Bitmap = New Bitmap(70, 70, PixelFormat.Format32bppArgb)
        Dim g As Graphics = Me.CreateGraphics
        Dim f As Font = New Font("Arial", 7, FontStyle.Regular)

        g.Dispose()
        g = Graphics.FromImage(bmp)
        g.FillRectangle(Brushes.Black, New Rectangle(0, 0, bmp.Width, bmp.Height))
        ' Longer names are split at 12 characters: "SuperMarioWorld" (15) gives "SuperMarioWo" on
        ' the first line and "rld" on the second; the rest, however long, goes on the second line.
        If FlashInfo.Name.Length > 12 Then
            g.DrawString(FlashInfo.Name.Remove(12, FlashInfo.Name.Length - 12), f, Brushes.Red, 5.0F, 25.0F)
            g.DrawString(FlashInfo.Name.Remove(0, 12), f, Brushes.Red, 10.0F, 38.0F)
        Else
            g.DrawString(FlashInfo.Name, f, Brushes.Red, 10.0F, 30.0F)
        End If
        ' The name is taken from tbName.Text, which is the same text the caller put in
        ' FlashInfo.Name.
        bmp.Save(GlobalInfo.fData & tbName.Text & "/" & tbName.Text & ".png")
        g.Dispose()
        f.Dispose()
        bmp.Dispose()

    End Sub

    Private Sub btnBrowseIMG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseIMG.Click

        ' Both browse buttons share one dialog, so each sets its own filter and title before
        ' showing it.
        ofdManual.Filter = "Image Files (*.bmp, *.gif, *.jpg, *.jpeg, *.png)|*.bmp;*.gif;*.jpg;*.jpeg;*.png"
        ofdManual.Title = "Browse Image"

        If ofdManual.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            tbImage.Text = ofdManual.FileName
        End If

    End Sub

    Private Sub btnSwfBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwfBrowse.Click

        ' Only the text box is filled here; the copy or download happens when the game is added.
        ofdManual.Filter = "SWF Files (*.swf)|*.swf"
        ofdManual.Title = "Browse Flash"

        If ofdManual.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            tbSWF.Text = ofdManual.FileName
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
End Namespace
