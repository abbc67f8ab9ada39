' Loads display, tray, update and image-format preferences from the settings store into the
' checkboxes and format combo on Load, and writes them back on Save. Save also applies the splash
' and tray choices at once. The add and remove buttons move shortcut names between two combo
' boxes, insert or drop matching items in the main form's tray menu, and persist them under keys
' built from "CC" and a running counter. Each group of reads or writes is preceded by
' Settings.Initialize with the same settings path, and that order must be kept.
Namespace Flash_Game_Studio
Public Class frmOptions

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both shortcut lists start empty on each load; only the add and remove buttons below move
        ' names between them.
        cmbAdd.Items.Clear()
        cmbRemove.Items.Clear()

        SettingsLib.Settings.Initialize(GlobalInfo.fSettings)
        ' When the stored value matches neither True nor False, no branch runs and the checkbox
        ' keeps its current state; the four blocks below behave the same way.
        Select Case SettingsLib.Settings.Read("DisplayTips")
            Case True
                cbDisplayTips.CheckState = CheckState.Checked
            Case False
                cbDisplayTips.CheckState = CheckState.Unchecked
        End Select
        Select Case SettingsLib.Settings.Read("AutoMaximize")
            Case True
                cbMaximize.CheckState = CheckState.Checked
            Case False
                cbMaximize.CheckState = CheckState.Unchecked
        End Select
        Select Case SettingsLib.Settings.Read("SendTray")
            Case True
                cbSendTray.CheckState = CheckState.Checked
            Case False
                cbSendTray.CheckState = CheckState.Unchecked
        End Select
        Select Case SettingsLib.Settings.Read("DisplaySplash")
            Case True
                cbSplash.CheckState = CheckState.Checked
            Case False
                cbSplash.CheckState = CheckState.Unchecked
        End Select
        Select Case SettingsLib.Settings.Read("UpdateCheck")
            Case True
                cbUpdate.CheckState = CheckState.Checked
            Case False
                cbUpdate.CheckState = CheckState.Unchecked
        End Select
        ' Only the four known format names select an item; any other stored value leaves cmbFormat
        ' as it was, and Save then falls into its Else branch.
        Select Case SettingsLib.Settings.Read("SaveFormat")
            Case "BMP"
                cmbFormat.SelectedItem = "BMP"
            Case "JPEG"
                cmbFormat.SelectedItem = "JPEG"
            Case "PNG"
                cmbFormat.SelectedItem = "PNG"
            Case "GIF"
                cmbFormat.SelectedItem = "GIF"
        End Select
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Named here: the window is modeless, and a game's .ini may have been opened since Load.
        SettingsLib.Settings.Initialize(GlobalInfo.fSettings)
        ' Booleans are stored as the text of Checked.ToString, "True" or "False", which is what
        ' Load's True and False cases are matched against.
        SettingsLib.Settings.Edit("UpdateCheck", cbUpdate.Checked.ToString)
        SettingsLib.Settings.Edit("DisplayTips", cbDisplayTips.Checked.ToString)
        SettingsLib.Settings.Edit("DisplaySplash", cbSplash.Checked.ToString)
        ' The splash choice is applied to My.Application.SplashScreen immediately as well as being
        ' persisted.
        Select Case cbSplash.CheckState
            Case CheckState.Checked
                My.Application.SplashScreen = frmSplash
            Case CheckState.Unchecked
                My.Application.SplashScreen = Nothing
        End Select
        SettingsLib.Settings.Edit("SendTray", cbSendTray.Checked.ToString)
        ' The main form's tray timer is started or stopped here, so the choice takes effect
        ' without a restart.
        Select Case cbSendTray.CheckState
            Case CheckState.Checked
                frmMain.tmrTray.Start()
            Case CheckState.Unchecked
                frmMain.tmrTray.Stop()
        End Select
        SettingsLib.Settings.Edit("AutoMaximize", cbMaximize.Checked.ToString)
        ' Anything but the four names is saved as PNG; for example, with no selection SelectedItem
        ' is Nothing, Case Else runs and "PNG" is written.
        Select Case cmbFormat.SelectedItem
            Case "BMP"
                SettingsLib.Settings.Edit("SaveFormat", "BMP")
            Case "JPEG"
                SettingsLib.Settings.Edit("SaveFormat", "JPEG")
            Case "PNG"
                SettingsLib.Settings.Edit("SaveFormat", "PNG")
            Case "GIF"
                SettingsLib.Settings.Edit("SaveFormat", "GIF")
            Case Else
                SettingsLib.Settings.Edit("SaveFormat", "PNG")
        End Select
        Me.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Closes without any Edit call, so checkbox changes made since Load are not stored.
        Me.Close()
    End Sub

    Private Sub cbSendTray_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSendTray.CheckedChanged

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            cmbAdd.Enabled = True
            'Load the settings file
            SettingsLib.Settings.Initialize(GlobalInfo.fSettings)
            'Declare a new ToolStripMenuItem on the CMS
            Dim NewTSMI As New System.Windows.Forms.ToolStripMenuItem
            'Declare the text as the selected item from the combobox cmbAdd
            NewTSMI.Text = cmbAdd.SelectedItem
            'Add a click handler for this new shortcut
            AddHandler NewTSMI.Click, AddressOf cmsTray_Click
            'This line inserts the new Item to the first position
            frmMain.cmsTray.Items.Insert(0, NewTSMI)
            ' The chosen name moves from the add list to the remove list, so the same entry cannot
            ' be added twice from this combo.
            cmbRemove.Items.Add(cmbAdd.SelectedItem)
            cmbAdd.Items.Remove(cmbAdd.SelectedItem)
            ' The first remaining entry is selected; when none are left, the text is cleared.
            If cmbAdd.Items.Count > 0 Then
                cmbAdd.SelectedIndex = 0
            Else
                cmbAdd.Text = ""
            End If
            ' The counter is raised before writing, so keys run CC1, CC2 and so on; with
            ' ContextCount at 2 this writes CC3.
            ContextCount += 1
            'Write the shortcut to the settings file to add it to the permanent list
            SettingsLib.Settings.Write("CC" & ContextCount, NewTSMI.Text)
            btnRemove.Enabled = True
            cmbRemove.Enabled = True
        Catch ex As Exception
            ' Failures are logged with the handler name, message and local time and not rethrown;
            ' steps done before the failure stay done.
            Write_Error("btnAdd_Click", ex.Message, My.Computer.Clock.LocalTime.ToString)
        End Try
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Try
            ' Only ToolStripMenuItem entries are compared, so separators and other item types are
            ' skipped.
            For Each Item As Object In frmMain.cmsTray.Items()
                If TypeOf Item Is System.Windows.Forms.ToolStripMenuItem Then
                    If Item.Text = cmbRemove.SelectedItem Then
                        SettingsLib.Settings.Initialize(GlobalInfo.fSettings)
                        ' Keys CC1 through CC{ContextCount} are scanned, and Exists skips gaps
                        ' left by earlier deletions. Every key whose value equals the item text is
                        ' deleted, so duplicates under several keys all go.
                        For i As Integer = 1 To ContextCount Step 1
                            If SettingsLib.Settings.Exists("CC" & i) = True Then
                                If SettingsLib.Settings.Read("CC" & i) = Item.Text Then
                                    'Delete the item from the settings file
                                    SettingsLib.Settings.Delete("CC" & i)
                                End If
                            End If
                        Next
                        'Remove the item from the CMS
                        frmMain.cmsTray.Items.Remove(DirectCast(Item, System.Windows.Forms.ToolStripItem))
                        'Add the item to the add combobox
                        cmbAdd.Items.Add(Item.Text)
                        'Remove the item from the remove combobox
                        cmbRemove.Items.Remove(Item.Text)
                        If cmbRemove.Items.Count > 0 Then
                            cmbRemove.SelectedIndex = 0
                        Else
                            cmbRemove.Text = ""
                        End If
                        ' Leaving right after Items.Remove stops the For Each before it continues
                        ' over the changed collection, so only the first matching menu item is
                        ' removed.
                        Exit Sub
                    End If
                End If
            Next
        Catch ex As Exception
            Write_Error("btnRemove_Click", ex.Message, My.Computer.Clock.LocalTime.ToString)
        End Try
    End Sub

End Class
End Namespace
