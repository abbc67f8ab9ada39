Namespace Flash_Game_Studio
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.rtbAnnouncement = New System.Windows.Forms.RichTextBox
        Me.msMain = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UsingINIFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManuallyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StreamToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ClearFavoritesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.BackupSavesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RestoreSavesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ErrorLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.UpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LinksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RenlalinSoftwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TechSupportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DorraNixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem
        Me.UsingINIFilesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ManuallyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.StreamToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem30 = New System.Windows.Forms.ToolStripMenuItem
        Me.TechSupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lbTimeRunning = New System.Windows.Forms.Label
        Me.tpGames = New System.Windows.Forms.TabPage
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.lvFlash = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.cmsFlash = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PlayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.FavoriteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ViewNotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewScreenshotsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tbFilter = New System.Windows.Forms.TextBox
        Me.btnEdit = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnPlay = New System.Windows.Forms.Button
        Me.btnFavorite = New System.Windows.Forms.Button
        Me.btnRemove = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbTotalGames = New System.Windows.Forms.Label
        Me.lbRanFGS = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Browser = New System.Windows.Forms.WebBrowser
        Me.cmsBrowser = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ForwardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MaximizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.AddToFGS = New System.Windows.Forms.ToolStripMenuItem
        Me.StreamToFGS = New System.Windows.Forms.ToolStripMenuItem
        Me.tpBrowser = New System.Windows.Forms.TabPage
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.tpNews = New System.Windows.Forms.TabPage
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.wbAd = New System.Windows.Forms.WebBrowser
        Me.lbDirSize = New System.Windows.Forms.Label
        Me.tpFav = New System.Windows.Forms.TabPage
        Me.lbFav18 = New System.Windows.Forms.Label
        Me.lbFav17 = New System.Windows.Forms.Label
        Me.lbFav16 = New System.Windows.Forms.Label
        Me.lbFav15 = New System.Windows.Forms.Label
        Me.lbFav14 = New System.Windows.Forms.Label
        Me.lbFav13 = New System.Windows.Forms.Label
        Me.pbFav13 = New System.Windows.Forms.PictureBox
        Me.pbFav18 = New System.Windows.Forms.PictureBox
        Me.pbFav17 = New System.Windows.Forms.PictureBox
        Me.pbFav16 = New System.Windows.Forms.PictureBox
        Me.pbFav15 = New System.Windows.Forms.PictureBox
        Me.pbFav14 = New System.Windows.Forms.PictureBox
        Me.lbFav12 = New System.Windows.Forms.Label
        Me.lbFav11 = New System.Windows.Forms.Label
        Me.lbFav10 = New System.Windows.Forms.Label
        Me.lbFav9 = New System.Windows.Forms.Label
        Me.lbFav8 = New System.Windows.Forms.Label
        Me.lbFav7 = New System.Windows.Forms.Label
        Me.lbFav6 = New System.Windows.Forms.Label
        Me.lbFav5 = New System.Windows.Forms.Label
        Me.lbFav4 = New System.Windows.Forms.Label
        Me.lbFav3 = New System.Windows.Forms.Label
        Me.lbFav2 = New System.Windows.Forms.Label
        Me.lbFav1 = New System.Windows.Forms.Label
        Me.pbFav1 = New System.Windows.Forms.PictureBox
        Me.pbFav7 = New System.Windows.Forms.PictureBox
        Me.pbFav12 = New System.Windows.Forms.PictureBox
        Me.pbFav11 = New System.Windows.Forms.PictureBox
        Me.pbFav10 = New System.Windows.Forms.PictureBox
        Me.pbFav9 = New System.Windows.Forms.PictureBox
        Me.pbFav8 = New System.Windows.Forms.PictureBox
        Me.pbFav6 = New System.Windows.Forms.PictureBox
        Me.pbFav5 = New System.Windows.Forms.PictureBox
        Me.pbFav4 = New System.Windows.Forms.PictureBox
        Me.pbFav3 = New System.Windows.Forms.PictureBox
        Me.pbFav2 = New System.Windows.Forms.PictureBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ofdAddIni = New System.Windows.Forms.OpenFileDialog
        Me.tmrTray = New System.Windows.Forms.Timer(Me.components)
        Me.nIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cmsTray = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.bwAddINIs = New System.ComponentModel.BackgroundWorker
        Me.tmrTimeRunning = New System.Windows.Forms.Timer(Me.components)
        Me.tmrSplashDelay = New System.Windows.Forms.Timer(Me.components)
        Me.LoginBrowser = New System.Windows.Forms.WebBrowser
        Me.StartupUpdateCheck = New System.Windows.Forms.Timer(Me.components)
        Me.bwBackupSaves = New System.ComponentModel.BackgroundWorker
        Me.bwRestoreSaves = New System.ComponentModel.BackgroundWorker
        Me.bwAdd = New System.ComponentModel.BackgroundWorker
        Me.msMain.SuspendLayout()
        Me.tpGames.SuspendLayout()
        Me.cmsFlash.SuspendLayout()
        Me.cmsBrowser.SuspendLayout()
        Me.tpBrowser.SuspendLayout()
        Me.tpNews.SuspendLayout()
        Me.tpFav.SuspendLayout()
        CType(Me.pbFav13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFav18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFav17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFav16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFav15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFav14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFav1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFav7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFav12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFav11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFav10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFav9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFav8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFav6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFav5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFav4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFav3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFav2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.cmsTray.SuspendLayout()
        Me.SuspendLayout()
        '
        'rtbAnnouncement
        '
        Me.rtbAnnouncement.Location = New System.Drawing.Point(25, 140)
        Me.rtbAnnouncement.Name = "rtbAnnouncement"
        Me.rtbAnnouncement.ReadOnly = True
        Me.rtbAnnouncement.Size = New System.Drawing.Size(271, 130)
        Me.rtbAnnouncement.TabIndex = 22
        Me.rtbAnnouncement.Text = ""
        '
        'msMain
        '
        Me.msMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.OptionsToolStripMenuItem1, Me.HelpToolStripMenuItem, Me.LinksToolStripMenuItem})
        Me.msMain.Location = New System.Drawing.Point(0, 0)
        Me.msMain.Name = "msMain"
        Me.msMain.Size = New System.Drawing.Size(726, 24)
        Me.msMain.TabIndex = 11
        Me.msMain.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToolStripMenuItem, Me.EditToolStripMenuItem, Me.RemoveToolStripMenuItem, Me.ToolStripSeparator5, Me.ClearFavoritesToolStripMenuItem, Me.ToolStripSeparator8, Me.BackupSavesToolStripMenuItem, Me.RestoreSavesToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UsingINIFilesToolStripMenuItem, Me.ManuallyToolStripMenuItem, Me.StreamToolStripMenuItem})
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.AddToolStripMenuItem.Text = "&Add"
        '
        'UsingINIFilesToolStripMenuItem
        '
        Me.UsingINIFilesToolStripMenuItem.Name = "UsingINIFilesToolStripMenuItem"
        Me.UsingINIFilesToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.UsingINIFilesToolStripMenuItem.Text = "&Using INI Files"
        '
        'ManuallyToolStripMenuItem
        '
        Me.ManuallyToolStripMenuItem.Name = "ManuallyToolStripMenuItem"
        Me.ManuallyToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.ManuallyToolStripMenuItem.Text = "&Manually"
        '
        'StreamToolStripMenuItem
        '
        Me.StreamToolStripMenuItem.Name = "StreamToolStripMenuItem"
        Me.StreamToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.StreamToolStripMenuItem.Text = "&Stream"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.EditToolStripMenuItem.Text = "&Edit"
        '
        'RemoveToolStripMenuItem
        '
        Me.RemoveToolStripMenuItem.Name = "RemoveToolStripMenuItem"
        Me.RemoveToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.RemoveToolStripMenuItem.Text = "&Remove"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(148, 6)
        '
        'ClearFavoritesToolStripMenuItem
        '
        Me.ClearFavoritesToolStripMenuItem.Name = "ClearFavoritesToolStripMenuItem"
        Me.ClearFavoritesToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ClearFavoritesToolStripMenuItem.Text = "&Clear Favorites"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(148, 6)
        '
        'BackupSavesToolStripMenuItem
        '
        Me.BackupSavesToolStripMenuItem.Enabled = False
        Me.BackupSavesToolStripMenuItem.Name = "BackupSavesToolStripMenuItem"
        Me.BackupSavesToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.BackupSavesToolStripMenuItem.Text = "&Backup Saves"
        '
        'RestoreSavesToolStripMenuItem
        '
        Me.RestoreSavesToolStripMenuItem.Enabled = False
        Me.RestoreSavesToolStripMenuItem.Name = "RestoreSavesToolStripMenuItem"
        Me.RestoreSavesToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.RestoreSavesToolStripMenuItem.Text = "&Restore Saves"
        '
        'OptionsToolStripMenuItem1
        '
        Me.OptionsToolStripMenuItem1.Name = "OptionsToolStripMenuItem1"
        Me.OptionsToolStripMenuItem1.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem1.Text = "&Options"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.ErrorLogToolStripMenuItem, Me.ManualToolStripMenuItem, Me.ToolStripSeparator7, Me.UpdateToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'ErrorLogToolStripMenuItem
        '
        Me.ErrorLogToolStripMenuItem.Name = "ErrorLogToolStripMenuItem"
        Me.ErrorLogToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.ErrorLogToolStripMenuItem.Text = "&Error Log"
        '
        'ManualToolStripMenuItem
        '
        Me.ManualToolStripMenuItem.Name = "ManualToolStripMenuItem"
        Me.ManualToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.ManualToolStripMenuItem.Text = "&Manual"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(119, 6)
        '
        'UpdateToolStripMenuItem
        '
        Me.UpdateToolStripMenuItem.Name = "UpdateToolStripMenuItem"
        Me.UpdateToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.UpdateToolStripMenuItem.Text = "&Update"
        '
        'LinksToolStripMenuItem
        '
        Me.LinksToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RenlalinSoftwareToolStripMenuItem, Me.TechSupportToolStripMenuItem1, Me.DorraNixToolStripMenuItem})
        Me.LinksToolStripMenuItem.Name = "LinksToolStripMenuItem"
        Me.LinksToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.LinksToolStripMenuItem.Text = "&Links"
        '
        'RenlalinSoftwareToolStripMenuItem
        '
        Me.RenlalinSoftwareToolStripMenuItem.Name = "RenlalinSoftwareToolStripMenuItem"
        Me.RenlalinSoftwareToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.RenlalinSoftwareToolStripMenuItem.Text = "&Renlalin Software"
        '
        'TechSupportToolStripMenuItem1
        '
        Me.TechSupportToolStripMenuItem1.Name = "TechSupportToolStripMenuItem1"
        Me.TechSupportToolStripMenuItem1.Size = New System.Drawing.Size(168, 22)
        Me.TechSupportToolStripMenuItem1.Text = "&Forums"
        '
        'DorraNixToolStripMenuItem
        '
        Me.DorraNixToolStripMenuItem.Name = "DorraNixToolStripMenuItem"
        Me.DorraNixToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.DorraNixToolStripMenuItem.Text = "&DorraNix"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem14, Me.ToolStripMenuItem18, Me.ToolStripMenuItem19, Me.ToolStripSeparator21, Me.ToolStripMenuItem20})
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(37, 20)
        Me.ToolStripMenuItem13.Text = "&File"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UsingINIFilesToolStripMenuItem1, Me.ManuallyToolStripMenuItem1, Me.StreamToolStripMenuItem1})
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(151, 22)
        Me.ToolStripMenuItem14.Text = "&Add"
        '
        'UsingINIFilesToolStripMenuItem1
        '
        Me.UsingINIFilesToolStripMenuItem1.Name = "UsingINIFilesToolStripMenuItem1"
        Me.UsingINIFilesToolStripMenuItem1.Size = New System.Drawing.Size(148, 22)
        Me.UsingINIFilesToolStripMenuItem1.Text = "&Using INI Files"
        '
        'ManuallyToolStripMenuItem1
        '
        Me.ManuallyToolStripMenuItem1.Name = "ManuallyToolStripMenuItem1"
        Me.ManuallyToolStripMenuItem1.Size = New System.Drawing.Size(148, 22)
        Me.ManuallyToolStripMenuItem1.Text = "&Manually"
        '
        'StreamToolStripMenuItem1
        '
        Me.StreamToolStripMenuItem1.Name = "StreamToolStripMenuItem1"
        Me.StreamToolStripMenuItem1.Size = New System.Drawing.Size(148, 22)
        Me.StreamToolStripMenuItem1.Text = "&Stream"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(151, 22)
        Me.ToolStripMenuItem18.Text = "&Edit"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(151, 22)
        Me.ToolStripMenuItem19.Text = "&Remove"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(148, 6)
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(151, 22)
        Me.ToolStripMenuItem20.Text = "&Clear Favorites"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem24, Me.ToolStripMenuItem25, Me.ToolStripMenuItem26, Me.ToolStripSeparator22, Me.ToolStripMenuItem27})
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(44, 20)
        Me.ToolStripMenuItem23.Text = "&Help"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(122, 22)
        Me.ToolStripMenuItem24.Text = "&About"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(122, 22)
        Me.ToolStripMenuItem25.Text = "&Error Log"
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ToolStripMenuItem26.ShowShortcutKeys = False
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(122, 22)
        Me.ToolStripMenuItem26.Text = "&Manual"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(119, 6)
        '
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.Size = New System.Drawing.Size(122, 22)
        Me.ToolStripMenuItem27.Text = "&Update"
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem29, Me.ToolStripMenuItem30, Me.TechSupportToolStripMenuItem})
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(46, 20)
        Me.ToolStripMenuItem28.Text = "&Links"
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.Size = New System.Drawing.Size(168, 22)
        Me.ToolStripMenuItem29.Text = "&Bug Report"
        '
        'ToolStripMenuItem30
        '
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        Me.ToolStripMenuItem30.Size = New System.Drawing.Size(168, 22)
        Me.ToolStripMenuItem30.Text = "&Renlalin Software"
        '
        'TechSupportToolStripMenuItem
        '
        Me.TechSupportToolStripMenuItem.Name = "TechSupportToolStripMenuItem"
        Me.TechSupportToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.TechSupportToolStripMenuItem.Text = "&Tech Support"
        '
        'lbTimeRunning
        '
        Me.lbTimeRunning.BackColor = System.Drawing.Color.Transparent
        Me.lbTimeRunning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTimeRunning.Location = New System.Drawing.Point(337, 248)
        Me.lbTimeRunning.Name = "lbTimeRunning"
        Me.lbTimeRunning.Size = New System.Drawing.Size(342, 23)
        Me.lbTimeRunning.TabIndex = 20
        Me.lbTimeRunning.Text = "Flash Game Studio has been running for 0 seconds."
        Me.lbTimeRunning.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tpGames
        '
        Me.tpGames.BackColor = System.Drawing.Color.White
        Me.tpGames.Controls.Add(Me.Button4)
        Me.tpGames.Controls.Add(Me.Button1)
        Me.tpGames.Controls.Add(Me.lvFlash)
        Me.tpGames.Controls.Add(Me.tbFilter)
        Me.tpGames.Controls.Add(Me.btnEdit)
        Me.tpGames.Controls.Add(Me.Label3)
        Me.tpGames.Controls.Add(Me.btnPlay)
        Me.tpGames.Controls.Add(Me.btnFavorite)
        Me.tpGames.Controls.Add(Me.btnRemove)
        Me.tpGames.Location = New System.Drawing.Point(4, 22)
        Me.tpGames.Name = "tpGames"
        Me.tpGames.Size = New System.Drawing.Size(692, 527)
        Me.tpGames.TabIndex = 3
        Me.tpGames.Text = "Browse Library"
        Me.tpGames.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(9, 32)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 13
        Me.Button4.Text = "Detail View"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(607, 32)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "Icon View"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lvFlash
        '
        Me.lvFlash.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvFlash.ContextMenuStrip = Me.cmsFlash
        Me.lvFlash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvFlash.FullRowSelect = True
        Me.lvFlash.Location = New System.Drawing.Point(9, 104)
        Me.lvFlash.Name = "lvFlash"
        Me.lvFlash.Size = New System.Drawing.Size(673, 356)
        Me.lvFlash.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvFlash.TabIndex = 10
        Me.lvFlash.UseCompatibleStateImageBehavior = False
        Me.lvFlash.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 575
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Favorited"
        Me.ColumnHeader2.Width = 70
        '
        'cmsFlash
        '
        Me.cmsFlash.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlayToolStripMenuItem, Me.EditToolStripMenuItem1, Me.RemoveToolStripMenuItem1, Me.ToolStripSeparator1, Me.FavoriteToolStripMenuItem, Me.ToolStripSeparator2, Me.ViewNotesToolStripMenuItem, Me.ViewScreenshotsToolStripMenuItem})
        Me.cmsFlash.Name = "cmsFlash"
        Me.cmsFlash.Size = New System.Drawing.Size(166, 148)
        '
        'PlayToolStripMenuItem
        '
        Me.PlayToolStripMenuItem.Name = "PlayToolStripMenuItem"
        Me.PlayToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.PlayToolStripMenuItem.Text = "&Play"
        '
        'EditToolStripMenuItem1
        '
        Me.EditToolStripMenuItem1.Name = "EditToolStripMenuItem1"
        Me.EditToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.EditToolStripMenuItem1.Text = "&Edit"
        '
        'RemoveToolStripMenuItem1
        '
        Me.RemoveToolStripMenuItem1.Name = "RemoveToolStripMenuItem1"
        Me.RemoveToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.RemoveToolStripMenuItem1.Text = "&Remove"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(162, 6)
        '
        'FavoriteToolStripMenuItem
        '
        Me.FavoriteToolStripMenuItem.Name = "FavoriteToolStripMenuItem"
        Me.FavoriteToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.FavoriteToolStripMenuItem.Text = "&Favorite"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(162, 6)
        '
        'ViewNotesToolStripMenuItem
        '
        Me.ViewNotesToolStripMenuItem.Enabled = False
        Me.ViewNotesToolStripMenuItem.Name = "ViewNotesToolStripMenuItem"
        Me.ViewNotesToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ViewNotesToolStripMenuItem.Text = "&View Notes"
        '
        'ViewScreenshotsToolStripMenuItem
        '
        Me.ViewScreenshotsToolStripMenuItem.Name = "ViewScreenshotsToolStripMenuItem"
        Me.ViewScreenshotsToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ViewScreenshotsToolStripMenuItem.Text = "&View Screenshots"
        '
        'tbFilter
        '
        Me.tbFilter.Location = New System.Drawing.Point(9, 67)
        Me.tbFilter.Name = "tbFilter"
        Me.tbFilter.Size = New System.Drawing.Size(673, 20)
        Me.tbFilter.TabIndex = 9
        Me.tbFilter.Text = "Search..."
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.Gainsboro
        Me.btnEdit.Location = New System.Drawing.Point(180, 480)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(147, 29)
        Me.btnEdit.TabIndex = 8
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(20, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(651, 50)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Flash Library"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPlay
        '
        Me.btnPlay.BackColor = System.Drawing.Color.Gainsboro
        Me.btnPlay.Location = New System.Drawing.Point(9, 480)
        Me.btnPlay.Name = "btnPlay"
        Me.btnPlay.Size = New System.Drawing.Size(147, 29)
        Me.btnPlay.TabIndex = 5
        Me.btnPlay.Text = "Play"
        Me.btnPlay.UseVisualStyleBackColor = False
        '
        'btnFavorite
        '
        Me.btnFavorite.BackColor = System.Drawing.Color.Gainsboro
        Me.btnFavorite.Location = New System.Drawing.Point(359, 480)
        Me.btnFavorite.Name = "btnFavorite"
        Me.btnFavorite.Size = New System.Drawing.Size(147, 29)
        Me.btnFavorite.TabIndex = 6
        Me.btnFavorite.Text = "Favorite"
        Me.btnFavorite.UseVisualStyleBackColor = False
        '
        'btnRemove
        '
        Me.btnRemove.BackColor = System.Drawing.Color.Gainsboro
        Me.btnRemove.Location = New System.Drawing.Point(535, 480)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(147, 29)
        Me.btnRemove.TabIndex = 7
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(20, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(651, 45)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Your Favorites"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbTotalGames
        '
        Me.lbTotalGames.BackColor = System.Drawing.Color.Transparent
        Me.lbTotalGames.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTotalGames.Location = New System.Drawing.Point(337, 178)
        Me.lbTotalGames.Name = "lbTotalGames"
        Me.lbTotalGames.Size = New System.Drawing.Size(322, 25)
        Me.lbTotalGames.TabIndex = 18
        Me.lbTotalGames.Text = "You have a total of 0 games installed."
        Me.lbTotalGames.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbRanFGS
        '
        Me.lbRanFGS.BackColor = System.Drawing.Color.Transparent
        Me.lbRanFGS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRanFGS.Location = New System.Drawing.Point(337, 143)
        Me.lbRanFGS.Name = "lbRanFGS"
        Me.lbRanFGS.Size = New System.Drawing.Size(322, 25)
        Me.lbRanFGS.TabIndex = 17
        Me.lbRanFGS.Text = "You have launched Flash Game Studio 1 times."
        Me.lbRanFGS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(311, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(358, 30)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Fun Stats"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(20, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(269, 30)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Announcement"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(20, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(651, 50)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Statistics"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Browser
        '
        Me.Browser.AllowWebBrowserDrop = False
        Me.Browser.ContextMenuStrip = Me.cmsBrowser
        Me.Browser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Browser.IsWebBrowserContextMenuEnabled = False
        Me.Browser.Location = New System.Drawing.Point(0, 0)
        Me.Browser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Browser.Name = "Browser"
        Me.Browser.ScriptErrorsSuppressed = True
        Me.Browser.Size = New System.Drawing.Size(692, 527)
        Me.Browser.TabIndex = 0
        Me.Browser.Url = New System.Uri("http://www.dorranix.com", System.UriKind.Absolute)
        '
        'cmsBrowser
        '
        Me.cmsBrowser.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackToolStripMenuItem, Me.ForwardToolStripMenuItem, Me.RefreshToolStripMenuItem, Me.ToolStripSeparator3, Me.MaximizeToolStripMenuItem, Me.ToolStripSeparator4, Me.AddToFGS, Me.StreamToFGS})
        Me.cmsBrowser.Name = "cmsBrowser"
        Me.cmsBrowser.Size = New System.Drawing.Size(134, 148)
        '
        'BackToolStripMenuItem
        '
        Me.BackToolStripMenuItem.Name = "BackToolStripMenuItem"
        Me.BackToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.BackToolStripMenuItem.Text = "&Back"
        '
        'ForwardToolStripMenuItem
        '
        Me.ForwardToolStripMenuItem.Name = "ForwardToolStripMenuItem"
        Me.ForwardToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.ForwardToolStripMenuItem.Text = "&Forward"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.RefreshToolStripMenuItem.Text = "&Refresh"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(130, 6)
        '
        'MaximizeToolStripMenuItem
        '
        Me.MaximizeToolStripMenuItem.Name = "MaximizeToolStripMenuItem"
        Me.MaximizeToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.MaximizeToolStripMenuItem.Text = "&Maximize"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(130, 6)
        '
        'AddToFGS
        '
        Me.AddToFGS.Name = "AddToFGS"
        Me.AddToFGS.Size = New System.Drawing.Size(133, 22)
        Me.AddToFGS.Text = "&Add to FGS"
        '
        'StreamToFGS
        '
        Me.StreamToFGS.Name = "StreamToFGS"
        Me.StreamToFGS.Size = New System.Drawing.Size(133, 22)
        Me.StreamToFGS.Text = "&Play in FGS"
        '
        'tpBrowser
        '
        Me.tpBrowser.Controls.Add(Me.Browser)
        Me.tpBrowser.Controls.Add(Me.ComboBox1)
        Me.tpBrowser.Location = New System.Drawing.Point(4, 22)
        Me.tpBrowser.Name = "tpBrowser"
        Me.tpBrowser.Size = New System.Drawing.Size(692, 527)
        Me.tpBrowser.TabIndex = 4
        Me.tpBrowser.Text = " Web"
        Me.tpBrowser.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(90, 48)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(8, 21)
        Me.ComboBox1.TabIndex = 1
        '
        'tpNews
        '
        Me.tpNews.BackColor = System.Drawing.Color.White
        Me.tpNews.Controls.Add(Me.LinkLabel1)
        Me.tpNews.Controls.Add(Me.wbAd)
        Me.tpNews.Controls.Add(Me.lbDirSize)
        Me.tpNews.Controls.Add(Me.rtbAnnouncement)
        Me.tpNews.Controls.Add(Me.lbTimeRunning)
        Me.tpNews.Controls.Add(Me.lbTotalGames)
        Me.tpNews.Controls.Add(Me.lbRanFGS)
        Me.tpNews.Controls.Add(Me.Label5)
        Me.tpNews.Controls.Add(Me.Label4)
        Me.tpNews.Controls.Add(Me.Label2)
        Me.tpNews.Location = New System.Drawing.Point(4, 22)
        Me.tpNews.Name = "tpNews"
        Me.tpNews.Size = New System.Drawing.Size(692, 527)
        Me.tpNews.TabIndex = 2
        Me.tpNews.Text = "News & Stats "
        Me.tpNews.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(25, 300)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(636, 38)
        Me.LinkLabel1.TabIndex = 25
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Purchase Flash Game Studio PRO to unlock all features and remove the ad below!"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'wbAd
        '
        Me.wbAd.AllowWebBrowserDrop = False
        Me.wbAd.IsWebBrowserContextMenuEnabled = False
        Me.wbAd.Location = New System.Drawing.Point(13, 390)
        Me.wbAd.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbAd.Name = "wbAd"
        Me.wbAd.ScriptErrorsSuppressed = True
        Me.wbAd.ScrollBarsEnabled = False
        Me.wbAd.Size = New System.Drawing.Size(655, 108)
        Me.wbAd.TabIndex = 24
        Me.wbAd.Url = New System.Uri("http://adnet.renlalinsoftware.com/servead.php?software=fgs", System.UriKind.Absolute)
        Me.wbAd.WebBrowserShortcutsEnabled = False
        '
        'lbDirSize
        '
        Me.lbDirSize.BackColor = System.Drawing.Color.Transparent
        Me.lbDirSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDirSize.Location = New System.Drawing.Point(337, 213)
        Me.lbDirSize.Name = "lbDirSize"
        Me.lbDirSize.Size = New System.Drawing.Size(322, 25)
        Me.lbDirSize.TabIndex = 23
        Me.lbDirSize.Text = "You have 999mb worth of items in your flash library."
        Me.lbDirSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tpFav
        '
        Me.tpFav.BackColor = System.Drawing.Color.White
        Me.tpFav.Controls.Add(Me.lbFav18)
        Me.tpFav.Controls.Add(Me.lbFav17)
        Me.tpFav.Controls.Add(Me.lbFav16)
        Me.tpFav.Controls.Add(Me.lbFav15)
        Me.tpFav.Controls.Add(Me.lbFav14)
        Me.tpFav.Controls.Add(Me.lbFav13)
        Me.tpFav.Controls.Add(Me.pbFav13)
        Me.tpFav.Controls.Add(Me.pbFav18)
        Me.tpFav.Controls.Add(Me.pbFav17)
        Me.tpFav.Controls.Add(Me.pbFav16)
        Me.tpFav.Controls.Add(Me.pbFav15)
        Me.tpFav.Controls.Add(Me.pbFav14)
        Me.tpFav.Controls.Add(Me.lbFav12)
        Me.tpFav.Controls.Add(Me.lbFav11)
        Me.tpFav.Controls.Add(Me.lbFav10)
        Me.tpFav.Controls.Add(Me.lbFav9)
        Me.tpFav.Controls.Add(Me.lbFav8)
        Me.tpFav.Controls.Add(Me.lbFav7)
        Me.tpFav.Controls.Add(Me.lbFav6)
        Me.tpFav.Controls.Add(Me.lbFav5)
        Me.tpFav.Controls.Add(Me.lbFav4)
        Me.tpFav.Controls.Add(Me.lbFav3)
        Me.tpFav.Controls.Add(Me.lbFav2)
        Me.tpFav.Controls.Add(Me.lbFav1)
        Me.tpFav.Controls.Add(Me.pbFav1)
        Me.tpFav.Controls.Add(Me.pbFav7)
        Me.tpFav.Controls.Add(Me.Label1)
        Me.tpFav.Controls.Add(Me.pbFav12)
        Me.tpFav.Controls.Add(Me.pbFav11)
        Me.tpFav.Controls.Add(Me.pbFav10)
        Me.tpFav.Controls.Add(Me.pbFav9)
        Me.tpFav.Controls.Add(Me.pbFav8)
        Me.tpFav.Controls.Add(Me.pbFav6)
        Me.tpFav.Controls.Add(Me.pbFav5)
        Me.tpFav.Controls.Add(Me.pbFav4)
        Me.tpFav.Controls.Add(Me.pbFav3)
        Me.tpFav.Controls.Add(Me.pbFav2)
        Me.tpFav.Location = New System.Drawing.Point(4, 22)
        Me.tpFav.Name = "tpFav"
        Me.tpFav.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFav.Size = New System.Drawing.Size(692, 527)
        Me.tpFav.TabIndex = 0
        Me.tpFav.Text = "Favorites"
        '
        'lbFav18
        '
        Me.lbFav18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFav18.Location = New System.Drawing.Point(547, 362)
        Me.lbFav18.Name = "lbFav18"
        Me.lbFav18.Size = New System.Drawing.Size(91, 15)
        Me.lbFav18.TabIndex = 38
        Me.lbFav18.Text = "No Favorite"
        Me.lbFav18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFav17
        '
        Me.lbFav17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFav17.Location = New System.Drawing.Point(447, 362)
        Me.lbFav17.Name = "lbFav17"
        Me.lbFav17.Size = New System.Drawing.Size(91, 15)
        Me.lbFav17.TabIndex = 37
        Me.lbFav17.Text = "No Favorite"
        Me.lbFav17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFav16
        '
        Me.lbFav16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFav16.Location = New System.Drawing.Point(347, 362)
        Me.lbFav16.Name = "lbFav16"
        Me.lbFav16.Size = New System.Drawing.Size(91, 15)
        Me.lbFav16.TabIndex = 36
        Me.lbFav16.Text = "No Favorite"
        Me.lbFav16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFav15
        '
        Me.lbFav15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFav15.Location = New System.Drawing.Point(247, 362)
        Me.lbFav15.Name = "lbFav15"
        Me.lbFav15.Size = New System.Drawing.Size(91, 15)
        Me.lbFav15.TabIndex = 35
        Me.lbFav15.Text = "No Favorite"
        Me.lbFav15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFav14
        '
        Me.lbFav14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFav14.Location = New System.Drawing.Point(147, 362)
        Me.lbFav14.Name = "lbFav14"
        Me.lbFav14.Size = New System.Drawing.Size(91, 15)
        Me.lbFav14.TabIndex = 34
        Me.lbFav14.Text = "No Favorite"
        Me.lbFav14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFav13
        '
        Me.lbFav13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFav13.Location = New System.Drawing.Point(47, 362)
        Me.lbFav13.Name = "lbFav13"
        Me.lbFav13.Size = New System.Drawing.Size(91, 15)
        Me.lbFav13.TabIndex = 33
        Me.lbFav13.Text = "No Favorite"
        Me.lbFav13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbFav13
        '
        Me.pbFav13.Image = CType(resources.GetObject("pbFav13.Image"), System.Drawing.Image)
        Me.pbFav13.InitialImage = Nothing
        Me.pbFav13.Location = New System.Drawing.Point(58, 392)
        Me.pbFav13.Name = "pbFav13"
        Me.pbFav13.Size = New System.Drawing.Size(70, 70)
        Me.pbFav13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbFav13.TabIndex = 32
        Me.pbFav13.TabStop = False
        Me.pbFav13.Tag = "No Favorite"
        '
        'pbFav18
        '
        Me.pbFav18.Image = CType(resources.GetObject("pbFav18.Image"), System.Drawing.Image)
        Me.pbFav18.InitialImage = Nothing
        Me.pbFav18.Location = New System.Drawing.Point(558, 392)
        Me.pbFav18.Name = "pbFav18"
        Me.pbFav18.Size = New System.Drawing.Size(70, 70)
        Me.pbFav18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbFav18.TabIndex = 31
        Me.pbFav18.TabStop = False
        Me.pbFav18.Tag = "No Favorite"
        '
        'pbFav17
        '
        Me.pbFav17.Image = CType(resources.GetObject("pbFav17.Image"), System.Drawing.Image)
        Me.pbFav17.InitialImage = Nothing
        Me.pbFav17.Location = New System.Drawing.Point(458, 392)
        Me.pbFav17.Name = "pbFav17"
        Me.pbFav17.Size = New System.Drawing.Size(70, 70)
        Me.pbFav17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbFav17.TabIndex = 30
        Me.pbFav17.TabStop = False
        Me.pbFav17.Tag = "No Favorite"
        '
        'pbFav16
        '
        Me.pbFav16.Image = CType(resources.GetObject("pbFav16.Image"), System.Drawing.Image)
        Me.pbFav16.InitialImage = Nothing
        Me.pbFav16.Location = New System.Drawing.Point(358, 392)
        Me.pbFav16.Name = "pbFav16"
        Me.pbFav16.Size = New System.Drawing.Size(70, 70)
        Me.pbFav16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbFav16.TabIndex = 29
        Me.pbFav16.TabStop = False
        Me.pbFav16.Tag = "No Favorite"
        '
        'pbFav15
        '
        Me.pbFav15.Image = CType(resources.GetObject("pbFav15.Image"), System.Drawing.Image)
        Me.pbFav15.InitialImage = Nothing
        Me.pbFav15.Location = New System.Drawing.Point(258, 392)
        Me.pbFav15.Name = "pbFav15"
        Me.pbFav15.Size = New System.Drawing.Size(70, 70)
        Me.pbFav15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbFav15.TabIndex = 28
        Me.pbFav15.TabStop = False
        Me.pbFav15.Tag = "No Favorite"
        '
        'pbFav14
        '
        Me.pbFav14.Image = CType(resources.GetObject("pbFav14.Image"), System.Drawing.Image)
        Me.pbFav14.InitialImage = Nothing
        Me.pbFav14.Location = New System.Drawing.Point(158, 392)
        Me.pbFav14.Name = "pbFav14"
        Me.pbFav14.Size = New System.Drawing.Size(70, 70)
        Me.pbFav14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbFav14.TabIndex = 27
        Me.pbFav14.TabStop = False
        Me.pbFav14.Tag = "No Favorite"
        '
        'lbFav12
        '
        Me.lbFav12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFav12.Location = New System.Drawing.Point(547, 227)
        Me.lbFav12.Name = "lbFav12"
        Me.lbFav12.Size = New System.Drawing.Size(91, 15)
        Me.lbFav12.TabIndex = 26
        Me.lbFav12.Text = "No Favorite"
        Me.lbFav12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFav11
        '
        Me.lbFav11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFav11.Location = New System.Drawing.Point(447, 227)
        Me.lbFav11.Name = "lbFav11"
        Me.lbFav11.Size = New System.Drawing.Size(91, 15)
        Me.lbFav11.TabIndex = 25
        Me.lbFav11.Text = "No Favorite"
        Me.lbFav11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFav10
        '
        Me.lbFav10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFav10.Location = New System.Drawing.Point(347, 227)
        Me.lbFav10.Name = "lbFav10"
        Me.lbFav10.Size = New System.Drawing.Size(91, 15)
        Me.lbFav10.TabIndex = 24
        Me.lbFav10.Text = "No Favorite"
        Me.lbFav10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFav9
        '
        Me.lbFav9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFav9.Location = New System.Drawing.Point(247, 227)
        Me.lbFav9.Name = "lbFav9"
        Me.lbFav9.Size = New System.Drawing.Size(91, 15)
        Me.lbFav9.TabIndex = 23
        Me.lbFav9.Text = "No Favorite"
        Me.lbFav9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFav8
        '
        Me.lbFav8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFav8.Location = New System.Drawing.Point(147, 227)
        Me.lbFav8.Name = "lbFav8"
        Me.lbFav8.Size = New System.Drawing.Size(91, 15)
        Me.lbFav8.TabIndex = 22
        Me.lbFav8.Text = "No Favorite"
        Me.lbFav8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFav7
        '
        Me.lbFav7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFav7.Location = New System.Drawing.Point(47, 227)
        Me.lbFav7.Name = "lbFav7"
        Me.lbFav7.Size = New System.Drawing.Size(91, 15)
        Me.lbFav7.TabIndex = 21
        Me.lbFav7.Text = "No Favorite"
        Me.lbFav7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFav6
        '
        Me.lbFav6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFav6.Location = New System.Drawing.Point(547, 92)
        Me.lbFav6.Name = "lbFav6"
        Me.lbFav6.Size = New System.Drawing.Size(91, 15)
        Me.lbFav6.TabIndex = 20
        Me.lbFav6.Text = "No Favorite"
        Me.lbFav6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFav5
        '
        Me.lbFav5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFav5.Location = New System.Drawing.Point(447, 92)
        Me.lbFav5.Name = "lbFav5"
        Me.lbFav5.Size = New System.Drawing.Size(91, 15)
        Me.lbFav5.TabIndex = 19
        Me.lbFav5.Text = "No Favorite"
        Me.lbFav5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFav4
        '
        Me.lbFav4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFav4.Location = New System.Drawing.Point(347, 92)
        Me.lbFav4.Name = "lbFav4"
        Me.lbFav4.Size = New System.Drawing.Size(91, 15)
        Me.lbFav4.TabIndex = 18
        Me.lbFav4.Text = "No Favorite"
        Me.lbFav4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFav3
        '
        Me.lbFav3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFav3.Location = New System.Drawing.Point(247, 92)
        Me.lbFav3.Name = "lbFav3"
        Me.lbFav3.Size = New System.Drawing.Size(91, 15)
        Me.lbFav3.TabIndex = 17
        Me.lbFav3.Text = "No Favorite"
        Me.lbFav3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFav2
        '
        Me.lbFav2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFav2.Location = New System.Drawing.Point(147, 92)
        Me.lbFav2.Name = "lbFav2"
        Me.lbFav2.Size = New System.Drawing.Size(91, 15)
        Me.lbFav2.TabIndex = 16
        Me.lbFav2.Text = "No Favorite"
        Me.lbFav2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFav1
        '
        Me.lbFav1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFav1.Location = New System.Drawing.Point(47, 92)
        Me.lbFav1.Name = "lbFav1"
        Me.lbFav1.Size = New System.Drawing.Size(91, 15)
        Me.lbFav1.TabIndex = 15
        Me.lbFav1.Text = "No Favorite"
        Me.lbFav1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbFav1
        '
        Me.pbFav1.Image = CType(resources.GetObject("pbFav1.Image"), System.Drawing.Image)
        Me.pbFav1.Location = New System.Drawing.Point(58, 122)
        Me.pbFav1.Name = "pbFav1"
        Me.pbFav1.Size = New System.Drawing.Size(70, 70)
        Me.pbFav1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbFav1.TabIndex = 14
        Me.pbFav1.TabStop = False
        Me.pbFav1.Tag = "No Favorite"
        '
        'pbFav7
        '
        Me.pbFav7.Image = CType(resources.GetObject("pbFav7.Image"), System.Drawing.Image)
        Me.pbFav7.InitialImage = Nothing
        Me.pbFav7.Location = New System.Drawing.Point(58, 257)
        Me.pbFav7.Name = "pbFav7"
        Me.pbFav7.Size = New System.Drawing.Size(70, 70)
        Me.pbFav7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbFav7.TabIndex = 13
        Me.pbFav7.TabStop = False
        Me.pbFav7.Tag = "No Favorite"
        '
        'pbFav12
        '
        Me.pbFav12.Image = CType(resources.GetObject("pbFav12.Image"), System.Drawing.Image)
        Me.pbFav12.InitialImage = Nothing
        Me.pbFav12.Location = New System.Drawing.Point(558, 257)
        Me.pbFav12.Name = "pbFav12"
        Me.pbFav12.Size = New System.Drawing.Size(70, 70)
        Me.pbFav12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbFav12.TabIndex = 11
        Me.pbFav12.TabStop = False
        Me.pbFav12.Tag = "No Favorite"
        '
        'pbFav11
        '
        Me.pbFav11.Image = CType(resources.GetObject("pbFav11.Image"), System.Drawing.Image)
        Me.pbFav11.InitialImage = Nothing
        Me.pbFav11.Location = New System.Drawing.Point(458, 257)
        Me.pbFav11.Name = "pbFav11"
        Me.pbFav11.Size = New System.Drawing.Size(70, 70)
        Me.pbFav11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbFav11.TabIndex = 10
        Me.pbFav11.TabStop = False
        Me.pbFav11.Tag = "No Favorite"
        '
        'pbFav10
        '
        Me.pbFav10.Image = CType(resources.GetObject("pbFav10.Image"), System.Drawing.Image)
        Me.pbFav10.InitialImage = Nothing
        Me.pbFav10.Location = New System.Drawing.Point(358, 257)
        Me.pbFav10.Name = "pbFav10"
        Me.pbFav10.Size = New System.Drawing.Size(70, 70)
        Me.pbFav10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbFav10.TabIndex = 9
        Me.pbFav10.TabStop = False
        Me.pbFav10.Tag = "No Favorite"
        '
        'pbFav9
        '
        Me.pbFav9.Image = CType(resources.GetObject("pbFav9.Image"), System.Drawing.Image)
        Me.pbFav9.InitialImage = Nothing
        Me.pbFav9.Location = New System.Drawing.Point(258, 257)
        Me.pbFav9.Name = "pbFav9"
        Me.pbFav9.Size = New System.Drawing.Size(70, 70)
        Me.pbFav9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbFav9.TabIndex = 8
        Me.pbFav9.TabStop = False
        Me.pbFav9.Tag = "No Favorite"
        '
        'pbFav8
        '
        Me.pbFav8.Image = CType(resources.GetObject("pbFav8.Image"), System.Drawing.Image)
        Me.pbFav8.InitialImage = Nothing
        Me.pbFav8.Location = New System.Drawing.Point(158, 257)
        Me.pbFav8.Name = "pbFav8"
        Me.pbFav8.Size = New System.Drawing.Size(70, 70)
        Me.pbFav8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbFav8.TabIndex = 7
        Me.pbFav8.TabStop = False
        Me.pbFav8.Tag = "No Favorite"
        '
        'pbFav6
        '
        Me.pbFav6.Image = CType(resources.GetObject("pbFav6.Image"), System.Drawing.Image)
        Me.pbFav6.InitialImage = Nothing
        Me.pbFav6.Location = New System.Drawing.Point(558, 122)
        Me.pbFav6.Name = "pbFav6"
        Me.pbFav6.Size = New System.Drawing.Size(70, 70)
        Me.pbFav6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbFav6.TabIndex = 5
        Me.pbFav6.TabStop = False
        Me.pbFav6.Tag = "No Favorite"
        '
        'pbFav5
        '
        Me.pbFav5.Image = CType(resources.GetObject("pbFav5.Image"), System.Drawing.Image)
        Me.pbFav5.InitialImage = Nothing
        Me.pbFav5.Location = New System.Drawing.Point(458, 122)
        Me.pbFav5.Name = "pbFav5"
        Me.pbFav5.Size = New System.Drawing.Size(70, 70)
        Me.pbFav5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbFav5.TabIndex = 4
        Me.pbFav5.TabStop = False
        Me.pbFav5.Tag = "No Favorite"
        '
        'pbFav4
        '
        Me.pbFav4.Image = CType(resources.GetObject("pbFav4.Image"), System.Drawing.Image)
        Me.pbFav4.InitialImage = Nothing
        Me.pbFav4.Location = New System.Drawing.Point(358, 122)
        Me.pbFav4.Name = "pbFav4"
        Me.pbFav4.Size = New System.Drawing.Size(70, 70)
        Me.pbFav4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbFav4.TabIndex = 3
        Me.pbFav4.TabStop = False
        Me.pbFav4.Tag = "No Favorite"
        '
        'pbFav3
        '
        Me.pbFav3.Image = CType(resources.GetObject("pbFav3.Image"), System.Drawing.Image)
        Me.pbFav3.InitialImage = Nothing
        Me.pbFav3.Location = New System.Drawing.Point(258, 122)
        Me.pbFav3.Name = "pbFav3"
        Me.pbFav3.Size = New System.Drawing.Size(70, 70)
        Me.pbFav3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbFav3.TabIndex = 2
        Me.pbFav3.TabStop = False
        Me.pbFav3.Tag = "No Favorite"
        '
        'pbFav2
        '
        Me.pbFav2.Image = CType(resources.GetObject("pbFav2.Image"), System.Drawing.Image)
        Me.pbFav2.InitialImage = Nothing
        Me.pbFav2.Location = New System.Drawing.Point(158, 122)
        Me.pbFav2.Name = "pbFav2"
        Me.pbFav2.Size = New System.Drawing.Size(70, 70)
        Me.pbFav2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbFav2.TabIndex = 1
        Me.pbFav2.TabStop = False
        Me.pbFav2.Tag = "No Favorite"
        '
        'TabControl1
        '
        Me.TabControl1.AllowDrop = True
        Me.TabControl1.Controls.Add(Me.tpFav)
        Me.TabControl1.Controls.Add(Me.tpNews)
        Me.TabControl1.Controls.Add(Me.tpGames)
        Me.TabControl1.Controls.Add(Me.tpBrowser)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(700, 553)
        Me.TabControl1.TabIndex = 6
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Location = New System.Drawing.Point(14, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(700, 553)
        Me.Panel1.TabIndex = 10
        '
        'ofdAddIni
        '
        Me.ofdAddIni.FileName = ".ini"
        Me.ofdAddIni.Filter = "ini files (*.ini)|*.ini"
        Me.ofdAddIni.Multiselect = True
        '
        'tmrTray
        '
        Me.tmrTray.Enabled = True
        Me.tmrTray.Interval = 1000
        '
        'nIcon
        '
        Me.nIcon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.nIcon.BalloonTipTitle = "Did you know?"
        Me.nIcon.ContextMenuStrip = Me.cmsTray
        Me.nIcon.Icon = CType(resources.GetObject("nIcon.Icon"), System.Drawing.Icon)
        Me.nIcon.Text = "Flash Game Studio"
        Me.nIcon.Visible = True
        '
        'cmsTray
        '
        Me.cmsTray.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator6, Me.OpenToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.cmsTray.Name = "cmsTray"
        Me.cmsTray.Size = New System.Drawing.Size(104, 54)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(100, 6)
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.ExitToolStripMenuItem.Text = "&Exit"
        '
        'tmrTimeRunning
        '
        Me.tmrTimeRunning.Enabled = True
        Me.tmrTimeRunning.Interval = 1000
        '
        'tmrSplashDelay
        '
        Me.tmrSplashDelay.Interval = 5000
        '
        'LoginBrowser
        '
        Me.LoginBrowser.Location = New System.Drawing.Point(412, 27)
        Me.LoginBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.LoginBrowser.Name = "LoginBrowser"
        Me.LoginBrowser.Size = New System.Drawing.Size(46, 20)
        Me.LoginBrowser.TabIndex = 12
        Me.LoginBrowser.Visible = False
        '
        'StartupUpdateCheck
        '
        Me.StartupUpdateCheck.Interval = 3000
        '
        'frmMain
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(726, 607)
        Me.Controls.Add(Me.msMain)
        Me.Controls.Add(Me.LoginBrowser)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Flash Game Studio"
        Me.msMain.ResumeLayout(False)
        Me.msMain.PerformLayout()
        Me.tpGames.ResumeLayout(False)
        Me.tpGames.PerformLayout()
        Me.cmsFlash.ResumeLayout(False)
        Me.cmsBrowser.ResumeLayout(False)
        Me.tpBrowser.ResumeLayout(False)
        Me.tpNews.ResumeLayout(False)
        Me.tpFav.ResumeLayout(False)
        CType(Me.pbFav13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFav18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFav17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFav16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFav15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFav14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFav1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFav7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFav12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFav11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFav10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFav9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFav8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFav6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFav5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFav4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFav3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFav2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.cmsTray.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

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
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ErrorLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenlalinSoftwareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TechSupportToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoginBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents StartupUpdateCheck As System.Windows.Forms.Timer
    Friend WithEvents lbDirSize As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BackupSavesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreSavesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bwBackupSaves As System.ComponentModel.BackgroundWorker
    Friend WithEvents bwRestoreSaves As System.ComponentModel.BackgroundWorker
    Friend WithEvents StreamToFGS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbFilter As System.Windows.Forms.TextBox
    Friend WithEvents DorraNixToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bwAdd As System.ComponentModel.BackgroundWorker
    Friend WithEvents lvFlash As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents wbAd As System.Windows.Forms.WebBrowser
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
End Namespace
