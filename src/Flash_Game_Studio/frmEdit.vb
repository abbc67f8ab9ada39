' Edits one Flash entry, the one in FlashList whose Name equals EditFlash. Load fills the preview
' picture, the size spinners and the cFLASH player from that entry. The spinners resize the player
' as they change, and two browse buttons leave their choices in the ofdImage and ofdSWF dialogs,
' whose FileName the save handler reads later. Save writes the new size to the entry and its ini
' file, copies any picked files into the entry's data folder, and refreshes the main form's
' favourite slot and ThumbList when the entry is favourited. Every close path ends in FormClosing,
' which shows frmMain again.
Imports SettingsLib

Namespace Flash_Game_Studio
Public Class frmEdit

    ''' <summary>
    ''' Runs for every close, whether from btnSave, btnDiscard or the window's close box, so the
    ''' main form always comes back.
    ''' </summary>
    Private Sub frmEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        frmMain.Show()
    End Sub

    Private Sub frmEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' There is no Exit For, so if several entries share the name, the last match's values are
        ' the ones left showing. If nothing matches, the controls keep their designer values.
        For Each f As Custom.Flash In FlashList
            If f.Name = EditFlash Then

                ' FileMode.Open never creates the file, so f.Image must exist.
                ' The preview is a copy, so it does not need the stream after it is closed.
                Using strm As New System.IO.FileStream(f.Image, IO.FileMode.Open)
                    pbImage.Image = New Bitmap(Bitmap.FromStream(strm))
                End Using

                ' Setting Value raises the ValueChanged handlers below, which also resize cFLASH.
                ' A value outside the spinner's Minimum to Maximum range makes NumericUpDown
                ' throw.
                nudWidth.Value = f.Width
                nudHeight.Value = f.Height
                cFLASH.Width = f.Width
                cFLASH.Height = f.Height

                cFLASH.Movie = f.SWF
                tbSwfPath.Text = f.SWF
                cFLASH.Play()
            End If
        Next

    End Sub

    Private Sub nudWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudWidth.ValueChanged
        ' The Decimal spinner value is converted to the player's integer size, so the preview
        ' follows the spinner while it is being edited.
        cFLASH.Width = nudWidth.Value
    End Sub

    Private Sub nudHeight_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudHeight.ValueChanged
        cFLASH.Height = nudHeight.Value
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            For Each f As Custom.Flash In FlashList
                If f.Name = EditFlash Then
                    ' Initialize is given the entry's ini path before the two Edit calls. fData is
                    ' joined on with no separator added, so fData "C:\games\" and name "Snake"
                    ' give "C:\games\Snake/Snake.ini".
                    Settings.Initialize(fData & f.Name & "/" & f.Name & ".ini")
                    ' Updates the in-memory entry as well as the ini, so the running program sees
                    ' the new size without reloading.
                    f.Width = nudWidth.Value
                    f.Height = nudHeight.Value
                    Settings.Edit("Width", nudWidth.Value)
                    Settings.Edit("Height", nudHeight.Value)
                    ' Copies only when the dialog holds a non-empty FileName, which the browse
                    ' handlers leave after an OK. The target is always name.png, whatever the
                    ' source's extension, and True overwrites an existing file.
                    If Not ofdImage.FileName = "" Then
                        System.IO.File.Copy(ofdImage.FileName, fData & f.Name & "/" & f.Name & ".png", True)
                    End If
                    If Not ofdSWF.FileName = "" Then
                        System.IO.File.Copy(ofdSWF.FileName, fData & f.Name & "/" & f.Name & ".swf", True)
                    End If

                    ' The image is read again from f.Image so the main form's favourite slot and
                    ' the thumbnail list both get a fresh bitmap.
                    If f.Favorited = True Then
                        Using strm As New System.IO.FileStream(f.Image, IO.FileMode.Open)

                            ' FavoriteIndex 1 to 18 maps to the matching pbFav and lbFav pair on
                            ' frmMain. Any other value matches no case, so no slot changes, but
                            ' the thumbnail below is still added.
                            Select Case f.FavoriteIndex
                                Case 1
                                    frmMain.pbFav1.Image = New Bitmap(Bitmap.FromStream(strm))
                                    frmMain.pbFav1.Tag = f.Name
                                    frmMain.lbFav1.Text = f.Name
                                Case 2
                                    frmMain.pbFav2.Image = New Bitmap(Bitmap.FromStream(strm))
                                    frmMain.pbFav2.Tag = f.Name
                                    frmMain.lbFav2.Text = f.Name
                                Case 3
                                    frmMain.pbFav3.Image = New Bitmap(Bitmap.FromStream(strm))
                                    frmMain.pbFav3.Tag = f.Name
                                    frmMain.lbFav3.Text = f.Name
                                Case 4
                                    frmMain.pbFav4.Image = New Bitmap(Bitmap.FromStream(strm))
                                    frmMain.pbFav4.Tag = f.Name
                                    frmMain.lbFav4.Text = f.Name
                                Case 5
                                    frmMain.pbFav5.Image = New Bitmap(Bitmap.FromStream(strm))
                                    frmMain.pbFav5.Tag = f.Name
                                    frmMain.lbFav5.Text = f.Name
                                Case 6
                                    frmMain.pbFav6.Image = New Bitmap(Bitmap.FromStream(strm))
                                    frmMain.pbFav6.Tag = f.Name
                                    frmMain.lbFav6.Text = f.Name
                                Case 7
                                    frmMain.pbFav7.Image = New Bitmap(Bitmap.FromStream(strm))
                                    frmMain.pbFav7.Tag = f.Name
                                    frmMain.lbFav7.Text = f.Name
                                Case 8
                                    frmMain.pbFav8.Image = New Bitmap(Bitmap.FromStream(strm))
                                    frmMain.pbFav8.Tag = f.Name
                                    frmMain.lbFav8.Text = f.Name
                                Case 9
                                    frmMain.pbFav9.Image = New Bitmap(Bitmap.FromStream(strm))
                                    frmMain.pbFav9.Tag = f.Name
                                    frmMain.lbFav9.Text = f.Name
                                Case 10
                                    frmMain.pbFav10.Image = New Bitmap(Bitmap.FromStream(strm))
                                    frmMain.pbFav10.Tag = f.Name
                                    frmMain.lbFav10.Text = f.Name
                                Case 11
                                    frmMain.pbFav11.Image = New Bitmap(Bitmap.FromStream(strm))
                                    frmMain.pbFav11.Tag = f.Name
                                    frmMain.lbFav11.Text = f.Name
                                Case 12
                                    frmMain.pbFav12.Image = New Bitmap(Bitmap.FromStream(strm))
                                    frmMain.pbFav12.Tag = f.Name
                                    frmMain.lbFav12.Text = f.Name
                                Case 13
                                    frmMain.pbFav13.Image = New Bitmap(Bitmap.FromStream(strm))
                                    frmMain.pbFav13.Tag = f.Name
                                    frmMain.lbFav13.Text = f.Name
                                Case 14
                                    frmMain.pbFav14.Image = New Bitmap(Bitmap.FromStream(strm))
                                    frmMain.pbFav14.Tag = f.Name
                                    frmMain.lbFav14.Text = f.Name
                                Case 15
                                    frmMain.pbFav15.Image = New Bitmap(Bitmap.FromStream(strm))
                                    frmMain.pbFav15.Tag = f.Name
                                    frmMain.lbFav15.Text = f.Name
                                Case 16
                                    frmMain.pbFav16.Image = New Bitmap(Bitmap.FromStream(strm))
                                    frmMain.pbFav16.Tag = f.Name
                                    frmMain.lbFav16.Text = f.Name
                                Case 17
                                    frmMain.pbFav17.Image = New Bitmap(Bitmap.FromStream(strm))
                                    frmMain.pbFav17.Tag = f.Name
                                    frmMain.lbFav17.Text = f.Name
                                Case 18
                                    frmMain.pbFav18.Image = New Bitmap(Bitmap.FromStream(strm))
                                    frmMain.pbFav18.Tag = f.Name
                                    frmMain.lbFav18.Text = f.Name
                            End Select

                            ' Decoding in the Select advanced the stream, so it is rewound before
                            ' the same stream is decoded a second time.
                            strm.Position = 0
                            ' The new thumbnail is appended and the old one stays in the list.
                            ' With 5 images already there, Count becomes 6 and ImageIndex is set
                            ' to 5.
                            ThumbList.Images.Add(Bitmap.FromStream(strm))
                            f.ImageIndex = ThumbList.Images.Count - 1

                        End Using
                    End If
                    ' Stops at the first match, unlike the load loop, which visits every entry.
                    Exit For
                End If
            Next
        Catch ex As Exception
            ' Any exception is logged with the handler name, its message and the local time. Steps
            ' done before the failure, such as the ini edits, stay applied.
            Write_Error("btnSave_Click", ex.Message, My.Computer.Clock.LocalTime.ToString)
        End Try
        ' Closes whether or not saving succeeded, which raises FormClosing.
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ofdImage.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Only the preview changes here. The file itself is copied on save, using the FileName
            ' this dialog keeps.
            pbImage.Image = New Bitmap(ofdImage.FileName)
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If ofdSWF.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The chosen SWF plays at once for preview. It is copied into the data folder only
            ' when saving.
            tbSwfPath.Text = ofdSWF.FileName
            cFLASH.Movie = tbSwfPath.Text
            cFLASH.Play()
        End If
    End Sub


    Private Sub btnDiscard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDiscard.Click
        ' Nothing is written, because only btnSave touches the entry, the ini or the files.
        Me.Close()
    End Sub
End Class
End Namespace
