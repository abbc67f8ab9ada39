Namespace Flash_Game_Studio
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ViewNotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewScreenshotsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbFav1 As System.Windows.Forms.Label
    Friend WithEvents lbFav18 As System.Windows.Forms.Label
    Friend WithEvents lbFav17 As System.Windows.Forms.Label
    Friend WithEvents lbFav16 As System.Windows.Forms.Label
    Friend WithEvents lbFav15 As System.Windows.Forms.Label
    Friend WithEvents lbFav14 As System.Windows.Forms.Label
    Friend WithEvents lbFav13 As System.Windows.Forms.Label
    Friend WithEvents pbFav13 As System.Windows.Forms.PictureBox
    Friend WithEvents pbFav18 As System.Windows.Forms.PictureBox
    Friend WithEvents pbFav17 As System.Windows.Forms.PictureBox
    Friend WithEvents pbFav16 As System.Windows.Forms.PictureBox
    Friend WithEvents pbFav15 As System.Windows.Forms.PictureBox
    Friend WithEvents pbFav14 As System.Windows.Forms.PictureBox
    Friend WithEvents lbFav12 As System.Windows.Forms.Label
    Friend WithEvents lbFav11 As System.Windows.Forms.Label
    Friend WithEvents lbFav10 As System.Windows.Forms.Label
    Friend WithEvents lbFav9 As System.Windows.Forms.Label
    Friend WithEvents lbFav8 As System.Windows.Forms.Label
    Friend WithEvents lbFav7 As System.Windows.Forms.Label
    Friend WithEvents lbFav6 As System.Windows.Forms.Label
    Friend WithEvents lbFav5 As System.Windows.Forms.Label
    Friend WithEvents lbFav4 As System.Windows.Forms.Label
    Friend WithEvents lbFav3 As System.Windows.Forms.Label
    Friend WithEvents lbFav2 As System.Windows.Forms.Label
    Friend WithEvents tmrTray As System.Windows.Forms.Timer
    Friend WithEvents nIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents cmsBrowser As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents BackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ForwardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MaximizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddToFGS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bwAddINIs As System.ComponentModel.BackgroundWorker
    Friend WithEvents cmsTray As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tmrTimeRunning As System.Windows.Forms.Timer
    Friend WithEvents tmrSplashDelay As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsingINIFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManuallyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StreamToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClearFavoritesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
