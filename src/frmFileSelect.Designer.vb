<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFileSelect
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
        Me.pnlSelect = New System.Windows.Forms.Panel()
        Me.cbRandom = New System.Windows.Forms.CheckBox()
        Me.cbAddToDatabase = New System.Windows.Forms.CheckBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.lblFileSelect = New System.Windows.Forms.Label()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.pnlSongInfo = New System.Windows.Forms.Panel()
        Me.lblDiskNum = New System.Windows.Forms.Label()
        Me.txtDiskNum = New System.Windows.Forms.TextBox()
        Me.lblDiskName = New System.Windows.Forms.Label()
        Me.txtDiskName = New System.Windows.Forms.TextBox()
        Me.cbFileNameFormat = New System.Windows.Forms.ComboBox()
        Me.lblFileNameFormat = New System.Windows.Forms.Label()
        Me.lblSongInfo = New System.Windows.Forms.Label()
        Me.lblAlbum = New System.Windows.Forms.Label()
        Me.txtAlbumName = New System.Windows.Forms.TextBox()
        Me.lblArtistName = New System.Windows.Forms.Label()
        Me.txtArtistName = New System.Windows.Forms.TextBox()
        Me.lblSongName = New System.Windows.Forms.Label()
        Me.txtSongName = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnEditSingers = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudPlayerKey = New System.Windows.Forms.NumericUpDown()
        Me.cbSinger = New System.Windows.Forms.ComboBox()
        Me.lblSingerInfo = New System.Windows.Forms.Label()
        Me.lblSinger = New System.Windows.Forms.Label()
        Me.btnDetails = New System.Windows.Forms.Button()
        Me.dgGetCDG = New System.Windows.Forms.OpenFileDialog()
        Me.pnlSelect.SuspendLayout()
        Me.pnlSongInfo.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.nudPlayerKey, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlSelect
        '
        Me.pnlSelect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSelect.Controls.Add(Me.cbRandom)
        Me.pnlSelect.Controls.Add(Me.cbAddToDatabase)
        Me.pnlSelect.Controls.Add(Me.btnBrowse)
        Me.pnlSelect.Controls.Add(Me.lblFileSelect)
        Me.pnlSelect.Controls.Add(Me.txtFileName)
        Me.pnlSelect.Location = New System.Drawing.Point(4, 2)
        Me.pnlSelect.Name = "pnlSelect"
        Me.pnlSelect.Size = New System.Drawing.Size(297, 117)
        Me.pnlSelect.TabIndex = 0
        '
        'cbRandom
        '
        Me.cbRandom.AutoSize = True
        Me.cbRandom.Location = New System.Drawing.Point(161, 90)
        Me.cbRandom.Name = "cbRandom"
        Me.cbRandom.Size = New System.Drawing.Size(123, 17)
        Me.cbRandom.TabIndex = 4
        Me.cbRandom.Text = "Add To Random List"
        Me.cbRandom.UseVisualStyleBackColor = True
        '
        'cbAddToDatabase
        '
        Me.cbAddToDatabase.AutoSize = True
        Me.cbAddToDatabase.Location = New System.Drawing.Point(17, 90)
        Me.cbAddToDatabase.Name = "cbAddToDatabase"
        Me.cbAddToDatabase.Size = New System.Drawing.Size(138, 17)
        Me.cbAddToDatabase.TabIndex = 3
        Me.cbAddToDatabase.Text = "Add Song To Database"
        Me.cbAddToDatabase.UseVisualStyleBackColor = True
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(200, 59)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'lblFileSelect
        '
        Me.lblFileSelect.AutoSize = True
        Me.lblFileSelect.Location = New System.Drawing.Point(14, 18)
        Me.lblFileSelect.Name = "lblFileSelect"
        Me.lblFileSelect.Size = New System.Drawing.Size(133, 13)
        Me.lblFileSelect.TabIndex = 1
        Me.lblFileSelect.Text = "Select CDG/Zip File Name"
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(17, 34)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(256, 20)
        Me.txtFileName.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(4, 249)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(85, 248)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'pnlSongInfo
        '
        Me.pnlSongInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSongInfo.Controls.Add(Me.lblDiskNum)
        Me.pnlSongInfo.Controls.Add(Me.txtDiskNum)
        Me.pnlSongInfo.Controls.Add(Me.lblDiskName)
        Me.pnlSongInfo.Controls.Add(Me.txtDiskName)
        Me.pnlSongInfo.Controls.Add(Me.cbFileNameFormat)
        Me.pnlSongInfo.Controls.Add(Me.lblFileNameFormat)
        Me.pnlSongInfo.Controls.Add(Me.lblSongInfo)
        Me.pnlSongInfo.Controls.Add(Me.lblAlbum)
        Me.pnlSongInfo.Controls.Add(Me.txtAlbumName)
        Me.pnlSongInfo.Controls.Add(Me.lblArtistName)
        Me.pnlSongInfo.Controls.Add(Me.txtArtistName)
        Me.pnlSongInfo.Controls.Add(Me.lblSongName)
        Me.pnlSongInfo.Controls.Add(Me.txtSongName)
        Me.pnlSongInfo.Location = New System.Drawing.Point(307, 2)
        Me.pnlSongInfo.Name = "pnlSongInfo"
        Me.pnlSongInfo.Size = New System.Drawing.Size(297, 241)
        Me.pnlSongInfo.TabIndex = 3
        '
        'lblDiskNum
        '
        Me.lblDiskNum.AutoSize = True
        Me.lblDiskNum.Location = New System.Drawing.Point(185, 189)
        Me.lblDiskNum.Name = "lblDiskNum"
        Me.lblDiskNum.Size = New System.Drawing.Size(71, 13)
        Me.lblDiskNum.TabIndex = 12
        Me.lblDiskNum.Text = "Disk Number:"
        '
        'txtDiskNum
        '
        Me.txtDiskNum.Location = New System.Drawing.Point(188, 205)
        Me.txtDiskNum.Name = "txtDiskNum"
        Me.txtDiskNum.Size = New System.Drawing.Size(85, 20)
        Me.txtDiskNum.TabIndex = 11
        '
        'lblDiskName
        '
        Me.lblDiskName.AutoSize = True
        Me.lblDiskName.Location = New System.Drawing.Point(14, 189)
        Me.lblDiskName.Name = "lblDiskName"
        Me.lblDiskName.Size = New System.Drawing.Size(62, 13)
        Me.lblDiskName.TabIndex = 10
        Me.lblDiskName.Text = "Disk Name:"
        '
        'txtDiskName
        '
        Me.txtDiskName.Location = New System.Drawing.Point(17, 205)
        Me.txtDiskName.Name = "txtDiskName"
        Me.txtDiskName.Size = New System.Drawing.Size(162, 20)
        Me.txtDiskName.TabIndex = 9
        '
        'cbFileNameFormat
        '
        Me.cbFileNameFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFileNameFormat.FormattingEnabled = True
        Me.cbFileNameFormat.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cbFileNameFormat.Items.AddRange(New Object() {"Artist - SongName", "Auto Guess", "DiskName-DiskNumber - Artist - SongName", "DiskName-DiskNumber - SongName - Artist", "DiskNumber - Artist - SongName", "DiskNumber - SongName - Artist", "Manual Entry", "None", "SongName - Artist"})
        Me.cbFileNameFormat.Location = New System.Drawing.Point(17, 35)
        Me.cbFileNameFormat.Name = "cbFileNameFormat"
        Me.cbFileNameFormat.Size = New System.Drawing.Size(256, 21)
        Me.cbFileNameFormat.Sorted = True
        Me.cbFileNameFormat.TabIndex = 8
        '
        'lblFileNameFormat
        '
        Me.lblFileNameFormat.AutoSize = True
        Me.lblFileNameFormat.Location = New System.Drawing.Point(14, 18)
        Me.lblFileNameFormat.Name = "lblFileNameFormat"
        Me.lblFileNameFormat.Size = New System.Drawing.Size(92, 13)
        Me.lblFileNameFormat.TabIndex = 7
        Me.lblFileNameFormat.Text = "File Name Format:"
        '
        'lblSongInfo
        '
        Me.lblSongInfo.AutoSize = True
        Me.lblSongInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSongInfo.Location = New System.Drawing.Point(86, 2)
        Me.lblSongInfo.Name = "lblSongInfo"
        Me.lblSongInfo.Size = New System.Drawing.Size(121, 13)
        Me.lblSongInfo.TabIndex = 6
        Me.lblSongInfo.Text = "Song Info (Optional)"
        '
        'lblAlbum
        '
        Me.lblAlbum.AutoSize = True
        Me.lblAlbum.Location = New System.Drawing.Point(14, 146)
        Me.lblAlbum.Name = "lblAlbum"
        Me.lblAlbum.Size = New System.Drawing.Size(70, 13)
        Me.lblAlbum.TabIndex = 5
        Me.lblAlbum.Text = "Album Name:"
        '
        'txtAlbumName
        '
        Me.txtAlbumName.Location = New System.Drawing.Point(17, 162)
        Me.txtAlbumName.Name = "txtAlbumName"
        Me.txtAlbumName.Size = New System.Drawing.Size(256, 20)
        Me.txtAlbumName.TabIndex = 4
        '
        'lblArtistName
        '
        Me.lblArtistName.AutoSize = True
        Me.lblArtistName.Location = New System.Drawing.Point(14, 103)
        Me.lblArtistName.Name = "lblArtistName"
        Me.lblArtistName.Size = New System.Drawing.Size(64, 13)
        Me.lblArtistName.TabIndex = 3
        Me.lblArtistName.Text = "Artist Name:"
        '
        'txtArtistName
        '
        Me.txtArtistName.Location = New System.Drawing.Point(17, 119)
        Me.txtArtistName.Name = "txtArtistName"
        Me.txtArtistName.Size = New System.Drawing.Size(256, 20)
        Me.txtArtistName.TabIndex = 2
        '
        'lblSongName
        '
        Me.lblSongName.AutoSize = True
        Me.lblSongName.Location = New System.Drawing.Point(14, 60)
        Me.lblSongName.Name = "lblSongName"
        Me.lblSongName.Size = New System.Drawing.Size(66, 13)
        Me.lblSongName.TabIndex = 1
        Me.lblSongName.Text = "Song Name:"
        '
        'txtSongName
        '
        Me.txtSongName.Location = New System.Drawing.Point(17, 76)
        Me.txtSongName.Name = "txtSongName"
        Me.txtSongName.Size = New System.Drawing.Size(256, 20)
        Me.txtSongName.TabIndex = 0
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
        Me.Panel1.Location = New System.Drawing.Point(4, 122)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(297, 121)
        Me.Panel1.TabIndex = 3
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
        'btnDetails
        '
        Me.btnDetails.Location = New System.Drawing.Point(203, 248)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(97, 23)
        Me.btnDetails.TabIndex = 4
        Me.btnDetails.Text = "<< Hide Details"
        Me.btnDetails.UseVisualStyleBackColor = True
        '
        'frmFileSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(607, 274)
        Me.Controls.Add(Me.btnDetails)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlSongInfo)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.pnlSelect)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmFileSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select A CDG Or Zip File To Add To Playlist"
        Me.pnlSelect.ResumeLayout(False)
        Me.pnlSelect.PerformLayout()
        Me.pnlSongInfo.ResumeLayout(False)
        Me.pnlSongInfo.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.nudPlayerKey, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlSelect As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents lblFileSelect As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents pnlSongInfo As System.Windows.Forms.Panel
    Friend WithEvents lblSongName As System.Windows.Forms.Label
    Friend WithEvents txtSongName As System.Windows.Forms.TextBox
    Friend WithEvents lblArtistName As System.Windows.Forms.Label
    Friend WithEvents txtArtistName As System.Windows.Forms.TextBox
    Friend WithEvents lblSongInfo As System.Windows.Forms.Label
    Friend WithEvents lblAlbum As System.Windows.Forms.Label
    Friend WithEvents txtAlbumName As System.Windows.Forms.TextBox
    Friend WithEvents cbAddToDatabase As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cbSinger As System.Windows.Forms.ComboBox
    Friend WithEvents lblSingerInfo As System.Windows.Forms.Label
    Friend WithEvents lblSinger As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudPlayerKey As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDiskNum As System.Windows.Forms.Label
    Friend WithEvents txtDiskNum As System.Windows.Forms.TextBox
    Friend WithEvents lblDiskName As System.Windows.Forms.Label
    Friend WithEvents txtDiskName As System.Windows.Forms.TextBox
    Friend WithEvents cbFileNameFormat As System.Windows.Forms.ComboBox
    Friend WithEvents lblFileNameFormat As System.Windows.Forms.Label
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents btnEditSingers As System.Windows.Forms.Button
    Friend WithEvents cbRandom As System.Windows.Forms.CheckBox
    Friend WithEvents dgGetCDG As System.Windows.Forms.OpenFileDialog
End Class
