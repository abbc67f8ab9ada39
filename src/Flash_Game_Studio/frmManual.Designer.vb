Namespace Flash_Game_Studio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManual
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
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.nudHeight = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.nudWidth = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnBrowseIMG = New System.Windows.Forms.Button
        Me.tbImage = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnSwfBrowse = New System.Windows.Forms.Button
        Me.tbSWF = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ofdManual = New System.Windows.Forms.OpenFileDialog
        CType(Me.nudHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(158, 118)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(158, 23)
        Me.btnCancel.TabIndex = 28
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Location = New System.Drawing.Point(0, 118)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(158, 23)
        Me.btnAdd.TabIndex = 27
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'nudHeight
        '
        Me.nudHeight.Location = New System.Drawing.Point(213, 86)
        Me.nudHeight.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudHeight.Name = "nudHeight"
        Me.nudHeight.Size = New System.Drawing.Size(77, 20)
        Me.nudHeight.TabIndex = 26
        Me.nudHeight.Value = New Decimal(New Integer() {400, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(161, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 15)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Height:"
        '
        'nudWidth
        '
        Me.nudWidth.Location = New System.Drawing.Point(62, 86)
        Me.nudWidth.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudWidth.Name = "nudWidth"
        Me.nudWidth.Size = New System.Drawing.Size(77, 20)
        Me.nudWidth.TabIndex = 24
        Me.nudWidth.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 15)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Width:"
        '
        'btnBrowseIMG
        '
        Me.btnBrowseIMG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowseIMG.Location = New System.Drawing.Point(235, 60)
        Me.btnBrowseIMG.Name = "btnBrowseIMG"
        Me.btnBrowseIMG.Size = New System.Drawing.Size(55, 21)
        Me.btnBrowseIMG.TabIndex = 22
        Me.btnBrowseIMG.Text = "Browse"
        Me.btnBrowseIMG.UseVisualStyleBackColor = True
        '
        'tbImage
        '
        Me.tbImage.Location = New System.Drawing.Point(62, 60)
        Me.tbImage.Name = "tbImage"
        Me.tbImage.Size = New System.Drawing.Size(167, 20)
        Me.tbImage.TabIndex = 21
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 15)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Image:"
        '
        'btnSwfBrowse
        '
        Me.btnSwfBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSwfBrowse.Location = New System.Drawing.Point(235, 34)
        Me.btnSwfBrowse.Name = "btnSwfBrowse"
        Me.btnSwfBrowse.Size = New System.Drawing.Size(55, 21)
        Me.btnSwfBrowse.TabIndex = 19
        Me.btnSwfBrowse.Text = "Browse"
        Me.btnSwfBrowse.UseVisualStyleBackColor = True
        '
        'tbSWF
        '
        Me.tbSWF.Location = New System.Drawing.Point(62, 34)
        Me.tbSWF.Name = "tbSWF"
        Me.tbSWF.Size = New System.Drawing.Size(167, 20)
        Me.tbSWF.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 15)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "SWF:"
        '
        'tbName
        '
        Me.tbName.Location = New System.Drawing.Point(62, 8)
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(228, 20)
        Me.tbName.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 15)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Name:"
        '
        'ofdManual
        '
        Me.ofdManual.Filter = "Image Files (*.bmp, *.gif, *.jpg, *.jpeg, *.png)|*.bmp;*.gif;*.jpg;*.jpeg;*.png"
        '
        'frmManual
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(316, 140)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.nudHeight)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.nudWidth)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnBrowseIMG)
        Me.Controls.Add(Me.tbImage)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnSwfBrowse)
        Me.Controls.Add(Me.tbSWF)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbName)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmManual"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Manually"
        CType(Me.nudHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents nudHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnBrowseIMG As System.Windows.Forms.Button
    Friend WithEvents tbImage As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSwfBrowse As System.Windows.Forms.Button
    Friend WithEvents tbSWF As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ofdManual As System.Windows.Forms.OpenFileDialog
End Class
End Namespace
