Namespace Flash_Game_Studio
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents rtbAnnouncement As System.Windows.Forms.RichTextBox
    Friend WithEvents msMain As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TechSupportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbTimeRunning As System.Windows.Forms.Label
    Friend WithEvents pbFav7 As System.Windows.Forms.PictureBox
    Friend WithEvents tpGames As System.Windows.Forms.TabPage
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnPlay As System.Windows.Forms.Button
    Friend WithEvents btnFavorite As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbTotalGames As System.Windows.Forms.Label
    Friend WithEvents pbFav12 As System.Windows.Forms.PictureBox
    Friend WithEvents pbFav9 As System.Windows.Forms.PictureBox
    Friend WithEvents lbRanFGS As System.Windows.Forms.Label
    Friend WithEvents pbFav10 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pbFav11 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Browser As System.Windows.Forms.WebBrowser
    Friend WithEvents tpBrowser As System.Windows.Forms.TabPage
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents tpNews As System.Windows.Forms.TabPage
    Friend WithEvents pbFav6 As System.Windows.Forms.PictureBox
    Friend WithEvents pbFav8 As System.Windows.Forms.PictureBox
    Friend WithEvents pbFav5 As System.Windows.Forms.PictureBox
    Friend WithEvents tpFav As System.Windows.Forms.TabPage
    Friend WithEvents pbFav4 As System.Windows.Forms.PictureBox
    Friend WithEvents pbFav3 As System.Windows.Forms.PictureBox
    Friend WithEvents pbFav2 As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ofdAddIni As System.Windows.Forms.OpenFileDialog
    Friend WithEvents UsingINIFilesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManuallyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StreamToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbFav1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmsFlash As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EditToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FavoriteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
End Class
End Namespace
