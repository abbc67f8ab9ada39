' Form whose load handler is empty, so showing it runs no code of its own.
Namespace Flash_Game_Studio
Public Class frmDownload

    Private Sub frmDownload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
End Namespace
