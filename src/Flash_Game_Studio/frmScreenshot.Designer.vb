Namespace Flash_Game_Studio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScreenshot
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScreenshot))
        Me.pControlBar = New System.Windows.Forms.Panel
        Me.lbInfo = New System.Windows.Forms.Label
        Me.pbForward = New System.Windows.Forms.PictureBox
        Me.pbSave = New System.Windows.Forms.PictureBox
        Me.pbBack = New System.Windows.Forms.PictureBox
        Me.pbImage = New System.Windows.Forms.PictureBox
        Me.sfdSave = New System.Windows.Forms.SaveFileDialog
        Me.pControlBar.SuspendLayout()
        CType(Me.pbForward, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pControlBar
        '
        Me.pControlBar.BackColor = System.Drawing.Color.Black
        Me.pControlBar.Controls.Add(Me.lbInfo)
        Me.pControlBar.Controls.Add(Me.pbForward)
        Me.pControlBar.Controls.Add(Me.pbSave)
        Me.pControlBar.Controls.Add(Me.pbBack)
        Me.pControlBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pControlBar.Location = New System.Drawing.Point(0, 243)
        Me.pControlBar.Name = "pControlBar"
        Me.pControlBar.Size = New System.Drawing.Size(350, 59)
        Me.pControlBar.TabIndex = 0
        '
        'lbInfo
        '
        Me.lbInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbInfo.ForeColor = System.Drawing.Color.White
        Me.lbInfo.Location = New System.Drawing.Point(0, 0)
        Me.lbInfo.Name = "lbInfo"
        Me.lbInfo.Size = New System.Drawing.Size(350, 16)
        Me.lbInfo.TabIndex = 4
        Me.lbInfo.Text = "Viewing Screenshot 1 of 30"
        Me.lbInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbForward
        '
        Me.pbForward.Image = My.Resources.Resources.ssForward
        Me.pbForward.Location = New System.Drawing.Point(235, 21)
        Me.pbForward.Name = "pbForward"
        Me.pbForward.Size = New System.Drawing.Size(32, 32)
        Me.pbForward.TabIndex = 3
        Me.pbForward.TabStop = False
        '
        'pbSave
        '
        Me.pbSave.Image = My.Resources.Resources.ssSave
        Me.pbSave.Location = New System.Drawing.Point(155, 21)
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Size = New System.Drawing.Size(32, 32)
        Me.pbSave.TabIndex = 2
        Me.pbSave.TabStop = False
        '
        'pbBack
        '
        Me.pbBack.Image = My.Resources.Resources.ssBack
        Me.pbBack.Location = New System.Drawing.Point(70, 21)
        Me.pbBack.Name = "pbBack"
        Me.pbBack.Size = New System.Drawing.Size(32, 32)
        Me.pbBack.TabIndex = 0
        Me.pbBack.TabStop = False
        '
        'pbImage
        '
        Me.pbImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbImage.Location = New System.Drawing.Point(0, 0)
        Me.pbImage.Name = "pbImage"
        Me.pbImage.Size = New System.Drawing.Size(350, 243)
        Me.pbImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbImage.TabIndex = 1
        Me.pbImage.TabStop = False
        '
        'sfdSave
        '
        Me.sfdSave.Filter = "Image Files (*.bmp, *.gif, *.jpg, *.jpeg, *.png)|*.bmp;*.gif;*.jpg;*.jpeg;*.png"
        Me.sfdSave.Title = "Save Screenshot"
        '
        'frmScreenshot
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(350, 302)
        Me.Controls.Add(Me.pbImage)
        Me.Controls.Add(Me.pControlBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmScreenshot"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Screenshots"
        Me.pControlBar.ResumeLayout(False)
        CType(Me.pbForward, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pControlBar As System.Windows.Forms.Panel
    Friend WithEvents pbForward As System.Windows.Forms.PictureBox
    Friend WithEvents pbSave As System.Windows.Forms.PictureBox
    Friend WithEvents pbBack As System.Windows.Forms.PictureBox
    Friend WithEvents pbImage As System.Windows.Forms.PictureBox
    Friend WithEvents lbInfo As System.Windows.Forms.Label
    Friend WithEvents sfdSave As System.Windows.Forms.SaveFileDialog
End Class
End Namespace
