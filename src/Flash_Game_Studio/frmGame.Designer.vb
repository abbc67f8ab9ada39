Namespace Flash_Game_Studio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGame
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGame))
        Me.msFlash = New System.Windows.Forms.MenuStrip()
        Me.FlashToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FrameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviousToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoToToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.YesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QualityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HighToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MediumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToFgsSeperator = New System.Windows.Forms.ToolStripSeparator()
        Me.AddToFGSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FullScreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LockCursorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetVariableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewNotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScreenshotsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.bwScreenshot = New System.ComponentModel.BackgroundWorker()
        Me.Flash = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.lbTaken = New System.Windows.Forms.Label()
        Me.bwBackupSave = New System.ComponentModel.BackgroundWorker()
        Me.tPanic = New System.Windows.Forms.Timer(Me.components)
        Me.tmrFreeze = New System.Windows.Forms.Timer(Me.components)
        Me.tClock = New System.Windows.Forms.Timer(Me.components)
        Me.msFlash.SuspendLayout()
        CType(Me.Flash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'msFlash
        '
        Me.msFlash.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FlashToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.ViewToolStripMenuItem, Me.ClockToolStripMenuItem})
        Me.msFlash.Location = New System.Drawing.Point(0, 0)
        Me.msFlash.Name = "msFlash"
        Me.msFlash.Size = New System.Drawing.Size(396, 24)
        Me.msFlash.TabIndex = 3
        Me.msFlash.Text = "MenuStrip2"
        '
        'FlashToolStripMenuItem
        '
        Me.FlashToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FrameToolStripMenuItem, Me.LoopToolStripMenuItem, Me.QualityToolStripMenuItem, Me.AddToFgsSeperator, Me.AddToFGSToolStripMenuItem})
        Me.FlashToolStripMenuItem.Name = "FlashToolStripMenuItem"
        Me.FlashToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.FlashToolStripMenuItem.Text = "&Flash"
        '
        'FrameToolStripMenuItem
        '
        Me.FrameToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NextToolStripMenuItem, Me.PreviousToolStripMenuItem, Me.GoToToolStripMenuItem})
        Me.FrameToolStripMenuItem.Name = "FrameToolStripMenuItem"
        Me.FrameToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.FrameToolStripMenuItem.Text = "&Frame"
        '
        'NextToolStripMenuItem
        '
        Me.NextToolStripMenuItem.Name = "NextToolStripMenuItem"
        Me.NextToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NextToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.NextToolStripMenuItem.Text = "&Next"
        '
        'PreviousToolStripMenuItem
        '
        Me.PreviousToolStripMenuItem.Name = "PreviousToolStripMenuItem"
        Me.PreviousToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PreviousToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.PreviousToolStripMenuItem.Text = "&Previous"
        '
        'GoToToolStripMenuItem
        '
        Me.GoToToolStripMenuItem.Name = "GoToToolStripMenuItem"
        Me.GoToToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.GoToToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.GoToToolStripMenuItem.Text = "&Go To Frame"
        '
        'LoopToolStripMenuItem
        '
        Me.LoopToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.YesToolStripMenuItem, Me.NoToolStripMenuItem})
        Me.LoopToolStripMenuItem.Name = "LoopToolStripMenuItem"
        Me.LoopToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.LoopToolStripMenuItem.Text = "&Loop"
        '
        'YesToolStripMenuItem
        '
        Me.YesToolStripMenuItem.Checked = True
        Me.YesToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.YesToolStripMenuItem.Name = "YesToolStripMenuItem"
        Me.YesToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.YesToolStripMenuItem.Text = "&Yes"
        '
        'NoToolStripMenuItem
        '
        Me.NoToolStripMenuItem.Name = "NoToolStripMenuItem"
        Me.NoToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.NoToolStripMenuItem.Text = "&No"
        '
        'QualityToolStripMenuItem
        '
        Me.QualityToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HighToolStripMenuItem, Me.MediumToolStripMenuItem, Me.LowToolStripMenuItem})
        Me.QualityToolStripMenuItem.Name = "QualityToolStripMenuItem"
        Me.QualityToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.QualityToolStripMenuItem.Text = "&Quality"
        '
        'HighToolStripMenuItem
        '
        Me.HighToolStripMenuItem.Checked = True
        Me.HighToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HighToolStripMenuItem.Name = "HighToolStripMenuItem"
        Me.HighToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.HighToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.HighToolStripMenuItem.Text = "&High"
        '
        'MediumToolStripMenuItem
        '
        Me.MediumToolStripMenuItem.Name = "MediumToolStripMenuItem"
        Me.MediumToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.MediumToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.MediumToolStripMenuItem.Text = "&Medium"
        '
        'LowToolStripMenuItem
        '
        Me.LowToolStripMenuItem.Name = "LowToolStripMenuItem"
        Me.LowToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.LowToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.LowToolStripMenuItem.Text = "&Low"
        '
        'AddToFgsSeperator
        '
        Me.AddToFgsSeperator.Name = "AddToFgsSeperator"
        Me.AddToFgsSeperator.Size = New System.Drawing.Size(149, 6)
        Me.AddToFgsSeperator.Visible = False
        '
        'AddToFGSToolStripMenuItem
        '
        Me.AddToFGSToolStripMenuItem.Name = "AddToFGSToolStripMenuItem"
        Me.AddToFGSToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AddToFGSToolStripMenuItem.Text = "&Add to FGS"
        Me.AddToFGSToolStripMenuItem.Visible = False
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FullScreenToolStripMenuItem, Me.LockCursorToolStripMenuItem, Me.SetVariableToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'FullScreenToolStripMenuItem
        '
        Me.FullScreenToolStripMenuItem.CheckOnClick = True
        Me.FullScreenToolStripMenuItem.Enabled = False
        Me.FullScreenToolStripMenuItem.Name = "FullScreenToolStripMenuItem"
        Me.FullScreenToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.FullScreenToolStripMenuItem.Text = "&Full Screen"
        '
        'LockCursorToolStripMenuItem
        '
        Me.LockCursorToolStripMenuItem.Enabled = False
        Me.LockCursorToolStripMenuItem.Name = "LockCursorToolStripMenuItem"
        Me.LockCursorToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.LockCursorToolStripMenuItem.Text = "&Lock Cursor"
        '
        'SetVariableToolStripMenuItem
        '
        Me.SetVariableToolStripMenuItem.Enabled = False
        Me.SetVariableToolStripMenuItem.Name = "SetVariableToolStripMenuItem"
        Me.SetVariableToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.SetVariableToolStripMenuItem.Text = "&Variable Control"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewNotesToolStripMenuItem, Me.ScreenshotsToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ViewToolStripMenuItem.Text = "&View"
        '
        'ViewNotesToolStripMenuItem
        '
        Me.ViewNotesToolStripMenuItem.Enabled = False
        Me.ViewNotesToolStripMenuItem.Name = "ViewNotesToolStripMenuItem"
        Me.ViewNotesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.ViewNotesToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ViewNotesToolStripMenuItem.Text = "&Notes"
        '
        'ScreenshotsToolStripMenuItem
        '
        Me.ScreenshotsToolStripMenuItem.Name = "ScreenshotsToolStripMenuItem"
        Me.ScreenshotsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ScreenshotsToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ScreenshotsToolStripMenuItem.Text = "&Screenshots"
        '
        'ClockToolStripMenuItem
        '
        Me.ClockToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ClockToolStripMenuItem.Name = "ClockToolStripMenuItem"
        Me.ClockToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.ClockToolStripMenuItem.Text = "&00:00"
        '
        'Flash
        '
        Me.Flash.Enabled = True
        Me.Flash.Location = New System.Drawing.Point(24, 49)
        Me.Flash.Name = "Flash"
        Me.Flash.OcxState = CType(resources.GetObject("Flash.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Flash.Size = New System.Drawing.Size(235, 195)
        Me.Flash.TabIndex = 4
        '
        'lbTaken
        '
        Me.lbTaken.BackColor = System.Drawing.Color.Black
        Me.lbTaken.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbTaken.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTaken.ForeColor = System.Drawing.Color.White
        Me.lbTaken.Location = New System.Drawing.Point(0, 278)
        Me.lbTaken.Name = "lbTaken"
        Me.lbTaken.Size = New System.Drawing.Size(396, 29)
        Me.lbTaken.TabIndex = 5
        Me.lbTaken.Text = "Screenshot Taken"
        Me.lbTaken.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbTaken.Visible = False
        '
        'tPanic
        '
        Me.tPanic.Interval = 150
        '
        'tmrFreeze
        '
        Me.tmrFreeze.Interval = 150
        '
        'tClock
        '
        Me.tClock.Enabled = True
        Me.tClock.Interval = 1000
        '
        'frmGame
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(396, 307)
        Me.Controls.Add(Me.lbTaken)
        Me.Controls.Add(Me.Flash)
        Me.Controls.Add(Me.msFlash)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmGame"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Game"
        Me.msFlash.ResumeLayout(False)
        Me.msFlash.PerformLayout()
        CType(Me.Flash, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents msFlash As System.Windows.Forms.MenuStrip
    Friend WithEvents FlashToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviousToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GoToToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QualityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HighToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MediumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetVariableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewNotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScreenshotsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bwScreenshot As System.ComponentModel.BackgroundWorker
    Friend WithEvents Flash As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents lbTaken As System.Windows.Forms.Label
    Friend WithEvents AddToFgsSeperator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddToFGSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bwBackupSave As System.ComponentModel.BackgroundWorker
    Friend WithEvents tPanic As System.Windows.Forms.Timer
    Friend WithEvents tmrFreeze As System.Windows.Forms.Timer
    Friend WithEvents LockCursorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FullScreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tClock As System.Windows.Forms.Timer
End Class
End Namespace
