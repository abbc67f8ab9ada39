Namespace Flash_Game_Studio
Public Class frmScreenshot
    ''' <summary>
    ''' Filled from SSList.Count on Load; with 0 no screenshot can load and nothing is shown.
    ''' </summary>
    Dim ImageCount As Integer
    ''' <summary>
    ''' The 1-based number of the screenshot on display, or 0 before the first one is shown.
    ''' </summary>
    Dim ImageIndex As Integer = 0

    ' this sub will handle the movement of the screenshot forwards and backwards
    Private Sub frmScreenshot_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Arrow keys reach the form because the designer sets KeyPreview. The Right and Left cases
        ' repeat the button handlers and must be kept in step with them.
        Select Case e.KeyCode
            Case Keys.Right ' if the right arrow key is pressed, go forward
                Try
                    ' if the user it at the last screenshot, return to the first
                    If ImageIndex = ImageCount Then ImageIndex = 0

                    ' If loading fails, the increment below is skipped, so the index stays on the
                    ' same screenshot.
                    Dim bMap = New Bitmap(SSList(ImageIndex))

                    ' set the form and image sizes to the image size
                    Me.Width = bMap.Width
                    ' The extra 90 leaves room under the picture for the 59-pixel control bar and
                    ' the window frame.
                    Me.Height = bMap.Height + 90
                    pbImage.Size = bMap.Size

                    ' set the image and info label
                    If pbImage.Image IsNot Nothing Then pbImage.Image.Dispose()
                    pbImage.Image = bMap
                    lbInfo.Text = "Viewing Screenshot " & ImageIndex + 1 & " of " & ImageCount

                    ' increment the ImageIndex
                    ImageIndex = ImageIndex + 1
                Catch

                End Try
            Case Keys.Left ' if the left arrow key is pressed, go backwards
                Dim Shown As Integer = ImageIndex
                Try
                    ' if the user is at the first screenshot, go to the last
                    If ImageIndex - 1 = 0 Then ImageIndex = ImageCount + 1

                    ' decrement the image index
                    ImageIndex = ImageIndex - 1

                    ' The index is already decremented, so subtract 1 for the zero-based list.
                    ' From 1 it wraps to ImageCount and shows the last screenshot.
                    Dim bMap = New Bitmap(SSList(ImageIndex - 1))

                    ' set the form and image sizes to the image size
                    Me.Width = bMap.Width
                    Me.Height = bMap.Height + 90
                    pbImage.Size = bMap.Size

                    ' set the image and info label
                    If pbImage.Image IsNot Nothing Then pbImage.Image.Dispose()
                    pbImage.Image = bMap
                    lbInfo.Text = "Viewing Screenshot " & ImageIndex & " of " & ImageCount
                Catch
                    ' As going forward, a screenshot that fails to load leaves the index where it was.
                    ImageIndex = Shown
                End Try
            Case Keys.Down ' if the down arrow key is pressed, save the image, do not quit
                If pbImage.Image IsNot Nothing AndAlso sfdSave.ShowDialog = DialogResult.OK Then
                    ' The file keeps the loaded image's format whatever extension is typed.
                    pbImage.Image.Save(sfdSave.FileName)
                End If
        End Select
    End Sub

    ' set up the form
    Private Sub frmScreenshot_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' load the first screenshot
        ImageCount = SSList.Count ' set the total image count

        ' ImageCount must be set first, since the wrap check compares against it. Starting from 0
        ' this shows SSList(0) and leaves ImageIndex at 1.
        pbForward_Click(sender, e)
    End Sub

    ' space the icons with the resizing of the form
    Private Sub frmScreenshot_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' move the buttons according to the size of the form (percentages!)
        If Me.Width / 5 > 45 Then ' if the form width is greater than 225 (45 * 5), space them accordingly
            ' A width of 500 puts Back at 100, Save at 225 and Forward at 350. Navigation sets
            ' Width, so the buttons are re-spaced for every picture.
            pbBack.Location = New Point(CInt(Me.Width / 5), pbBack.Location.Y)
            pbSave.Location = New Point(CInt(pbBack.Location.X + Me.Width / 4), pbBack.Location.Y)
            pbForward.Location = New Point(CInt(pbSave.Location.X + Me.Width / 4), pbBack.Location.Y)
        Else ' otherwise, space them at their normal locations with respect to pbBack
            ' A width of 200 puts Back at 33, Save at 88 and Forward at 198.
            pbBack.Location = New Point(CInt(Me.Width / 6), pbBack.Location.Y)
            pbSave.Location = New Point(pbBack.Location.X + 55, pbBack.Location.Y)
            pbForward.Location = New Point(pbSave.Location.X + 110, pbBack.Location.Y)
        End If
    End Sub

    ''' <summary>
    ''' With 3 screenshots, an ImageIndex of 3 wraps to 0, shows the first and becomes 1.
    ''' </summary>
    Private Sub pbForward_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbForward.Click
        ' move the image index plus one (show next screenshot)
        Try
            ' if the user it at the last screenshot, return to the first
            If ImageIndex = ImageCount Then ImageIndex = 0

            Dim bMap = New Bitmap(SSList(ImageIndex))

            Me.Width = bMap.Width
            Me.Height = bMap.Height + 90
            pbImage.Size = bMap.Size
            If pbImage.Image IsNot Nothing Then pbImage.Image.Dispose()
            pbImage.Image = bMap

            ' display the info label
            If ImageIndex + 1 = 0 Then
                lbInfo.Text = "Viewing Screenshot " & ImageIndex + 2 & " of " & ImageCount
            Else
                lbInfo.Text = "Viewing Screenshot " & ImageIndex + 1 & " of " & ImageCount
            End If

            ' increment the image index
            ImageIndex = ImageIndex + 1
        Catch ex As Exception ' the image failed to load, most likely has been deleted

        End Try
    End Sub

    Private Sub pbBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbBack.Click
        ' move the image index minus one (show last screenshot)
        Dim Shown As Integer = ImageIndex
        Try
            ' if the user is at the first screenshot, go to the last
            If ImageIndex - 1 = 0 Then ImageIndex = ImageCount + 1

            ' decrement the image index
            ImageIndex = ImageIndex - 1

            Dim bMap = New Bitmap(SSList(ImageIndex - 1))

            Me.Width = bMap.Width
            Me.Height = bMap.Height + 90
            pbImage.Size = bMap.Size
            If pbImage.Image IsNot Nothing Then pbImage.Image.Dispose()
            pbImage.Image = bMap

            ' display the info label
            lbInfo.Text = "Viewing Screenshot " & ImageIndex & " of " & ImageCount
        Catch ex As Exception ' the image failed to load, most likely has been deleted
            ImageIndex = Shown
        End Try
    End Sub

    ' this sub will handle saving the screenshot, so the forms can remain separate
    Private Sub pbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbSave.Click
        If pbImage.Image IsNot Nothing AndAlso sfdSave.ShowDialog = DialogResult.OK Then
            pbImage.Image.Save(sfdSave.FileName)
        End If
    End Sub
End Class
End Namespace
