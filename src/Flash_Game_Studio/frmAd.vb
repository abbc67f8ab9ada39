' Form whose left click opens the upgrade web page in the browser, passing the stored WebTabURL
' setting as the sponsor query value.
Namespace Flash_Game_Studio
Public Class frmAd

    Private Sub frmAd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frmAd_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        If e.Button = MouseButtons.Left Then
            ' The setting is read on every click, so a changed value applies without reopening the
            ' form.
            Dim sp As String = CStr(SettingsLib.Settings.Read("WebTabURL"))
            System.Diagnostics.Process.Start("http://www.upgradesite.example/index.php?action=pro&sponsor=" & sp)
        End If
    End Sub
End Class
End Namespace
