' Once the splash form is hidden, it shows frmAd as a modal dialog.
Namespace Flash_Game_Studio
Public NotInheritable Class frmSplash

    Private Sub frmSplash_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then
            ' ShowDialog blocks inside this handler, so whatever hid the splash waits until frmAd
            ' closes.
            My.Forms.frmAd.ShowDialog()
        End If
    End Sub
End Class
End Namespace
