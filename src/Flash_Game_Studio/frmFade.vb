Namespace Flash_Game_Studio
''' <summary>
''' The desktop fade window; frmGame closes it when it is visible.
''' </summary>
Public Class frmFade
    Inherits System.Windows.Forms.Form
End Class
End Namespace
