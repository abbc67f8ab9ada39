Namespace Flash_Game_Studio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Me.gbContext = New System.Windows.Forms.GroupBox
        Me.btnRemove = New System.Windows.Forms.Button
        Me.cmbRemove = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.cmbAdd = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbApp = New System.Windows.Forms.GroupBox
        Me.cbFade = New System.Windows.Forms.CheckBox
        Me.cbUpdate = New System.Windows.Forms.CheckBox
        Me.cbDisplayTips = New System.Windows.Forms.CheckBox
        Me.cbMaximize = New System.Windows.Forms.CheckBox
        Me.cbSplash = New System.Windows.Forms.CheckBox
        Me.cbSendTray = New System.Windows.Forms.CheckBox
        Me.cmbFormat = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.gbContext.SuspendLayout()
        Me.gbApp.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbContext
        '
        Me.gbContext.Controls.Add(Me.btnRemove)
        Me.gbContext.Controls.Add(Me.cmbRemove)
        Me.gbContext.Controls.Add(Me.Label2)
        Me.gbContext.Controls.Add(Me.btnAdd)
        Me.gbContext.Controls.Add(Me.cmbAdd)
        Me.gbContext.Controls.Add(Me.Label1)
        Me.gbContext.Enabled = False
        Me.gbContext.Location = New System.Drawing.Point(202, 12)
        Me.gbContext.Name = "gbContext"
        Me.gbContext.Size = New System.Drawing.Size(171, 205)
        Me.gbContext.TabIndex = 0
        Me.gbContext.TabStop = False
        Me.gbContext.Text = "Tray Context Menu"
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(23, 164)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(121, 23)
        Me.btnRemove.TabIndex = 5
        Me.btnRemove.Text = "OK"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'cmbRemove
        '
        Me.cmbRemove.FormattingEnabled = True
        Me.cmbRemove.Location = New System.Drawing.Point(23, 137)
        Me.cmbRemove.Name = "cmbRemove"
        Me.cmbRemove.Size = New System.Drawing.Size(121, 21)
        Me.cmbRemove.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(124, 25)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Remove Shortcut"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(23, 77)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(121, 23)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "OK"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'cmbAdd
        '
        Me.cmbAdd.FormattingEnabled = True
        Me.cmbAdd.Location = New System.Drawing.Point(23, 50)
        Me.cmbAdd.Name = "cmbAdd"
        Me.cmbAdd.Size = New System.Drawing.Size(121, 21)
        Me.cmbAdd.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Add Shortcut"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbApp
        '
        Me.gbApp.Controls.Add(Me.cbFade)
        Me.gbApp.Controls.Add(Me.cbUpdate)
        Me.gbApp.Controls.Add(Me.cbDisplayTips)
        Me.gbApp.Controls.Add(Me.cbMaximize)
        Me.gbApp.Controls.Add(Me.cbSplash)
        Me.gbApp.Controls.Add(Me.cbSendTray)
        Me.gbApp.Controls.Add(Me.cmbFormat)
        Me.gbApp.Controls.Add(Me.Label3)
        Me.gbApp.Location = New System.Drawing.Point(12, 12)
        Me.gbApp.Name = "gbApp"
        Me.gbApp.Size = New System.Drawing.Size(184, 205)
        Me.gbApp.TabIndex = 1
        Me.gbApp.TabStop = False
        Me.gbApp.Text = "Application Preferences"
        '
        'cbFade
        '
        Me.cbFade.AutoSize = True
        Me.cbFade.Enabled = False
        Me.cbFade.Location = New System.Drawing.Point(9, 99)
        Me.cbFade.Name = "cbFade"
        Me.cbFade.Size = New System.Drawing.Size(129, 17)
        Me.cbFade.TabIndex = 8
        Me.cbFade.Text = "Enable Desktop Fade"
        Me.cbFade.UseVisualStyleBackColor = True
        '
        'cbUpdate
        '
        Me.cbUpdate.AutoSize = True
        Me.cbUpdate.Location = New System.Drawing.Point(9, 153)
        Me.cbUpdate.Name = "cbUpdate"
        Me.cbUpdate.Size = New System.Drawing.Size(149, 17)
        Me.cbUpdate.TabIndex = 7
        Me.cbUpdate.Text = "Update Check On Startup"
        Me.cbUpdate.UseVisualStyleBackColor = True
        '
        'cbDisplayTips
        '
        Me.cbDisplayTips.AutoSize = True
        Me.cbDisplayTips.Checked = True
        Me.cbDisplayTips.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbDisplayTips.Location = New System.Drawing.Point(9, 126)
        Me.cbDisplayTips.Name = "cbDisplayTips"
        Me.cbDisplayTips.Size = New System.Drawing.Size(137, 17)
        Me.cbDisplayTips.TabIndex = 6
        Me.cbDisplayTips.Text = "Display Tips On Startup"
        Me.cbDisplayTips.UseVisualStyleBackColor = True
        '
        'cbMaximize
        '
        Me.cbMaximize.AutoSize = True
        Me.cbMaximize.Location = New System.Drawing.Point(9, 180)
        Me.cbMaximize.Name = "cbMaximize"
        Me.cbMaximize.Size = New System.Drawing.Size(161, 17)
        Me.cbMaximize.TabIndex = 4
        Me.cbMaximize.Text = "Auto Maximize Web Browser"
        Me.cbMaximize.UseVisualStyleBackColor = True
        '
        'cbSplash
        '
        Me.cbSplash.AutoSize = True
        Me.cbSplash.Checked = True
        Me.cbSplash.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSplash.Location = New System.Drawing.Point(9, 72)
        Me.cbSplash.Name = "cbSplash"
        Me.cbSplash.Size = New System.Drawing.Size(147, 17)
        Me.cbSplash.TabIndex = 3
        Me.cbSplash.Text = "Display Splash on Startup"
        Me.cbSplash.UseVisualStyleBackColor = True
        '
        'cbSendTray
        '
        Me.cbSendTray.AutoSize = True
        Me.cbSendTray.Checked = True
        Me.cbSendTray.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSendTray.Location = New System.Drawing.Point(9, 45)
        Me.cbSendTray.Name = "cbSendTray"
        Me.cbSendTray.Size = New System.Drawing.Size(133, 17)
        Me.cbSendTray.TabIndex = 2
        Me.cbSendTray.Text = "Send Tray on Minimize"
        Me.cbSendTray.UseVisualStyleBackColor = True
        '
        'cmbFormat
        '
        Me.cmbFormat.FormattingEnabled = True
        Me.cmbFormat.Items.AddRange(New Object() {"PNG", "BMP", "JPEG", "GIF"})
        Me.cmbFormat.Location = New System.Drawing.Point(118, 19)
        Me.cmbFormat.Name = "cmbFormat"
        Me.cmbFormat.Size = New System.Drawing.Size(49, 21)
        Me.cmbFormat.TabIndex = 1
        Me.cmbFormat.Text = "PNG"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Save screenshots as"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(12, 224)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(174, 29)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save Changes"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(202, 224)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(171, 29)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Exit"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 263)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.gbApp)
        Me.Controls.Add(Me.gbContext)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.gbContext.ResumeLayout(False)
        Me.gbApp.ResumeLayout(False)
        Me.gbApp.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbContext As System.Windows.Forms.GroupBox
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents cmbRemove As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents cmbAdd As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbApp As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbMaximize As System.Windows.Forms.CheckBox
    Friend WithEvents cbSplash As System.Windows.Forms.CheckBox
    Friend WithEvents cbSendTray As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents cbDisplayTips As System.Windows.Forms.CheckBox
    Friend WithEvents cbUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents cbFade As System.Windows.Forms.CheckBox
End Class
End Namespace
