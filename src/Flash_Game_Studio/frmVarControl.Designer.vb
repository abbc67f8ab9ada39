Namespace Flash_Game_Studio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVarControl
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lbFrozen = New System.Windows.Forms.ListBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cbFreeze = New System.Windows.Forms.CheckBox()
        Me.tbNewValue = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lbStatus = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbVariable = New System.Windows.Forms.TextBox()
        Me.rbSet = New System.Windows.Forms.RadioButton()
        Me.rbGet = New System.Windows.Forms.RadioButton()
        Me.tmrFreeze = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lbFrozen)
        Me.GroupBox2.Location = New System.Drawing.Point(251, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(119, 235)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Frozen Vars"
        '
        'lbFrozen
        '
        Me.lbFrozen.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFrozen.FormattingEnabled = True
        Me.lbFrozen.ItemHeight = 12
        Me.lbFrozen.Location = New System.Drawing.Point(12, 18)
        Me.lbFrozen.Name = "lbFrozen"
        Me.lbFrozen.Size = New System.Drawing.Size(101, 208)
        Me.lbFrozen.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cbFreeze)
        Me.GroupBox3.Controls.Add(Me.tbNewValue)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(6, 92)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(239, 72)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "New Value"
        '
        'cbFreeze
        '
        Me.cbFreeze.AutoSize = True
        Me.cbFreeze.Location = New System.Drawing.Point(67, 49)
        Me.cbFreeze.Name = "cbFreeze"
        Me.cbFreeze.Size = New System.Drawing.Size(88, 17)
        Me.cbFreeze.TabIndex = 1
        Me.cbFreeze.Text = "Freeze Value"
        Me.cbFreeze.UseVisualStyleBackColor = True
        '
        'tbNewValue
        '
        Me.tbNewValue.Location = New System.Drawing.Point(21, 26)
        Me.tbNewValue.Name = "tbNewValue"
        Me.tbNewValue.Size = New System.Drawing.Size(191, 20)
        Me.tbNewValue.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lbStatus)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 170)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(239, 38)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Status"
        '
        'lbStatus
        '
        Me.lbStatus.ForeColor = System.Drawing.Color.DarkGreen
        Me.lbStatus.Location = New System.Drawing.Point(9, 12)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(224, 21)
        Me.lbStatus.TabIndex = 0
        Me.lbStatus.Text = "Ready"
        Me.lbStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(130, 214)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(115, 26)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "Close"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 214)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(116, 26)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbVariable)
        Me.GroupBox1.Controls.Add(Me.rbSet)
        Me.GroupBox1.Controls.Add(Me.rbGet)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(239, 79)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Variable"
        '
        'tbVariable
        '
        Me.tbVariable.Location = New System.Drawing.Point(26, 23)
        Me.tbVariable.Name = "tbVariable"
        Me.tbVariable.Size = New System.Drawing.Size(186, 20)
        Me.tbVariable.TabIndex = 2
        '
        'rbSet
        '
        Me.rbSet.AutoSize = True
        Me.rbSet.Location = New System.Drawing.Point(129, 52)
        Me.rbSet.Name = "rbSet"
        Me.rbSet.Size = New System.Drawing.Size(82, 17)
        Me.rbSet.TabIndex = 1
        Me.rbSet.TabStop = True
        Me.rbSet.Text = "Set Variable"
        Me.rbSet.UseVisualStyleBackColor = True
        '
        'rbGet
        '
        Me.rbGet.AutoSize = True
        Me.rbGet.Location = New System.Drawing.Point(26, 52)
        Me.rbGet.Name = "rbGet"
        Me.rbGet.Size = New System.Drawing.Size(83, 17)
        Me.rbGet.TabIndex = 0
        Me.rbGet.TabStop = True
        Me.rbGet.Text = "Get Variable"
        Me.rbGet.UseVisualStyleBackColor = True
        '
        'tmrFreeze
        '
        Me.tmrFreeze.Interval = 150
        '
        'frmVarControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(382, 245)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "frmVarControl"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Var Control"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lbFrozen As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cbFreeze As System.Windows.Forms.CheckBox
    Friend WithEvents tbNewValue As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lbStatus As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tbVariable As System.Windows.Forms.TextBox
    Friend WithEvents rbSet As System.Windows.Forms.RadioButton
    Friend WithEvents rbGet As System.Windows.Forms.RadioButton
    Friend WithEvents tmrFreeze As System.Windows.Forms.Timer
End Class
End Namespace
