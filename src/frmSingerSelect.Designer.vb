<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSingerSelect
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnEditSingers = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.nudPlayerKey = New System.Windows.Forms.NumericUpDown
        Me.cbSinger = New System.Windows.Forms.ComboBox
        Me.lblSingerInfo = New System.Windows.Forms.Label
        Me.lblSinger = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.nudPlayerKey, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnEditSingers)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.nudPlayerKey)
        Me.Panel1.Controls.Add(Me.cbSinger)
        Me.Panel1.Controls.Add(Me.lblSingerInfo)
        Me.Panel1.Controls.Add(Me.lblSinger)
        Me.Panel1.Location = New System.Drawing.Point(2, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(297, 121)
        Me.Panel1.TabIndex = 4
        '
        'btnEditSingers
        '
        Me.btnEditSingers.Location = New System.Drawing.Point(198, 68)
        Me.btnEditSingers.Name = "btnEditSingers"
        Me.btnEditSingers.Size = New System.Drawing.Size(75, 23)
        Me.btnEditSingers.TabIndex = 30
        Me.btnEditSingers.Text = "Edit Singers"
        Me.btnEditSingers.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Key:"
        '
        'nudPlayerKey
        '
        Me.nudPlayerKey.Location = New System.Drawing.Point(60, 85)
        Me.nudPlayerKey.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nudPlayerKey.Minimum = New Decimal(New Integer() {12, 0, 0, -2147483648})
        Me.nudPlayerKey.Name = "nudPlayerKey"
        Me.nudPlayerKey.Size = New System.Drawing.Size(50, 20)
        Me.nudPlayerKey.TabIndex = 28
        '
        'cbSinger
        '
        Me.cbSinger.FormattingEnabled = True
        Me.cbSinger.Location = New System.Drawing.Point(17, 42)
        Me.cbSinger.Name = "cbSinger"
        Me.cbSinger.Size = New System.Drawing.Size(256, 21)
        Me.cbSinger.TabIndex = 8
        '
        'lblSingerInfo
        '
        Me.lblSingerInfo.AutoSize = True
        Me.lblSingerInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSingerInfo.Location = New System.Drawing.Point(112, 2)
        Me.lblSingerInfo.Name = "lblSingerInfo"
        Me.lblSingerInfo.Size = New System.Drawing.Size(69, 13)
        Me.lblSingerInfo.TabIndex = 7
        Me.lblSingerInfo.Text = "Singer Info"
        '
        'lblSinger
        '
        Me.lblSinger.AutoSize = True
        Me.lblSinger.Location = New System.Drawing.Point(15, 25)
        Me.lblSinger.Name = "lblSinger"
        Me.lblSinger.Size = New System.Drawing.Size(40, 13)
        Me.lblSinger.TabIndex = 1
        Me.lblSinger.Text = "Singer:"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(10, 127)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(215, 127)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmSingerSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(302, 151)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmSingerSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select A Singer"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.nudPlayerKey, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnEditSingers As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudPlayerKey As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbSinger As System.Windows.Forms.ComboBox
    Friend WithEvents lblSingerInfo As System.Windows.Forms.Label
    Friend WithEvents lblSinger As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
