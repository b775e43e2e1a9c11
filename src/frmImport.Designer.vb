<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImport))
        Me.lvSearchResults = New System.Windows.Forms.ListView()
        Me.colSongName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colArtist = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colAlbum = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDiskName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDiskNum = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colFileLocation = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colSongType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtSearchPath = New System.Windows.Forms.TextBox()
        Me.cbLoadSubdirectories = New System.Windows.Forms.CheckBox()
        Me.lblSelectDir = New System.Windows.Forms.Label()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.lblSongsFound = New System.Windows.Forms.Label()
        Me.lblSongCount = New System.Windows.Forms.Label()
        Me.cbFileNameFormat = New System.Windows.Forms.ComboBox()
        Me.lblFileNameFormat = New System.Windows.Forms.Label()
        Me.lblSearchResults = New System.Windows.Forms.Label()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnImportAll = New System.Windows.Forms.Button()
        Me.btnImportSelected = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.dgGetCDGFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.pbProgress = New System.Windows.Forms.ProgressBar()
        Me.cbRandom = New System.Windows.Forms.CheckBox()
        Me.lblImportStatus = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lvSearchResults
        '
        Me.lvSearchResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvSearchResults.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvSearchResults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colSongName, Me.colArtist, Me.colAlbum, Me.colDiskName, Me.colDiskNum, Me.colFileLocation, Me.colSongType})
        Me.lvSearchResults.FullRowSelect = True
        Me.lvSearchResults.GridLines = True
        Me.lvSearchResults.HideSelection = False
        Me.lvSearchResults.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lvSearchResults.Location = New System.Drawing.Point(4, 135)
        Me.lvSearchResults.Name = "lvSearchResults"
        Me.lvSearchResults.ShowGroups = False
        Me.lvSearchResults.Size = New System.Drawing.Size(753, 271)
        Me.lvSearchResults.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvSearchResults.TabIndex = 8
        Me.lvSearchResults.UseCompatibleStateImageBehavior = False
        Me.lvSearchResults.View = System.Windows.Forms.View.Details
        '
        'colSongName
        '
        Me.colSongName.Text = "Song Name"
        Me.colSongName.Width = 200
        '
        'colArtist
        '
        Me.colArtist.Text = "Artist"
        Me.colArtist.Width = 150
        '
        'colAlbum
        '
        Me.colAlbum.Text = "Album"
        '
        'colDiskName
        '
        Me.colDiskName.Text = "Disk"
        '
        'colDiskNum
        '
        Me.colDiskNum.Text = "Disk #"
        '
        'colFileLocation
        '
        Me.colFileLocation.Text = "File Location"
        Me.colFileLocation.Width = 200
        '
        'colSongType
        '
        Me.colSongType.Width = 0
        '
        'txtSearchPath
        '
        Me.txtSearchPath.Location = New System.Drawing.Point(4, 25)
        Me.txtSearchPath.Name = "txtSearchPath"
        Me.txtSearchPath.Size = New System.Drawing.Size(305, 20)
        Me.txtSearchPath.TabIndex = 9
        '
        'cbLoadSubdirectories
        '
        Me.cbLoadSubdirectories.AutoSize = True
        Me.cbLoadSubdirectories.Checked = True
        Me.cbLoadSubdirectories.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbLoadSubdirectories.Location = New System.Drawing.Point(4, 51)
        Me.cbLoadSubdirectories.Name = "cbLoadSubdirectories"
        Me.cbLoadSubdirectories.Size = New System.Drawing.Size(130, 17)
        Me.cbLoadSubdirectories.TabIndex = 10
        Me.cbLoadSubdirectories.Text = "Search Subdirectories"
        Me.cbLoadSubdirectories.UseVisualStyleBackColor = True
        '
        'lblSelectDir
        '
        Me.lblSelectDir.AutoSize = True
        Me.lblSelectDir.Location = New System.Drawing.Point(1, 9)
        Me.lblSelectDir.Name = "lblSelectDir"
        Me.lblSelectDir.Size = New System.Drawing.Size(202, 13)
        Me.lblSelectDir.TabIndex = 11
        Me.lblSelectDir.Text = "Select A Directory To Import Songs From:"
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(315, 23)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 12
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'lblSongsFound
        '
        Me.lblSongsFound.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSongsFound.AutoSize = True
        Me.lblSongsFound.Location = New System.Drawing.Point(627, 113)
        Me.lblSongsFound.Name = "lblSongsFound"
        Me.lblSongsFound.Size = New System.Drawing.Size(76, 13)
        Me.lblSongsFound.TabIndex = 13
        Me.lblSongsFound.Text = "Songs Found: "
        '
        'lblSongCount
        '
        Me.lblSongCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSongCount.AutoSize = True
        Me.lblSongCount.Location = New System.Drawing.Point(713, 113)
        Me.lblSongCount.Name = "lblSongCount"
        Me.lblSongCount.Size = New System.Drawing.Size(13, 13)
        Me.lblSongCount.TabIndex = 14
        Me.lblSongCount.Text = "0"
        '
        'cbFileNameFormat
        '
        Me.cbFileNameFormat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbFileNameFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFileNameFormat.FormattingEnabled = True
        Me.cbFileNameFormat.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cbFileNameFormat.Items.AddRange(New Object() {"Artist - SongName", "Auto Guess", "DiskName-DiskNumber - Artist - SongName", "DiskName-DiskNumber - SongName - Artist", "DiskNumber - Artist - SongName", "DiskNumber - SongName - Artist", "Manual Entry", "None", "SongName - Artist"})
        Me.cbFileNameFormat.Location = New System.Drawing.Point(471, 25)
        Me.cbFileNameFormat.Name = "cbFileNameFormat"
        Me.cbFileNameFormat.Size = New System.Drawing.Size(256, 21)
        Me.cbFileNameFormat.Sorted = True
        Me.cbFileNameFormat.TabIndex = 16
        '
        'lblFileNameFormat
        '
        Me.lblFileNameFormat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFileNameFormat.AutoSize = True
        Me.lblFileNameFormat.Location = New System.Drawing.Point(468, 8)
        Me.lblFileNameFormat.Name = "lblFileNameFormat"
        Me.lblFileNameFormat.Size = New System.Drawing.Size(92, 13)
        Me.lblFileNameFormat.TabIndex = 15
        Me.lblFileNameFormat.Text = "File Name Format:"
        '
        'lblSearchResults
        '
        Me.lblSearchResults.AutoSize = True
        Me.lblSearchResults.Location = New System.Drawing.Point(4, 113)
        Me.lblSearchResults.Name = "lblSearchResults"
        Me.lblSearchResults.Size = New System.Drawing.Size(82, 13)
        Me.lblSearchResults.TabIndex = 18
        Me.lblSearchResults.Text = "Search Results:"
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.Location = New System.Drawing.Point(652, 66)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 19
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnImportAll
        '
        Me.btnImportAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportAll.Location = New System.Drawing.Point(662, 412)
        Me.btnImportAll.Name = "btnImportAll"
        Me.btnImportAll.Size = New System.Drawing.Size(88, 23)
        Me.btnImportAll.TabIndex = 20
        Me.btnImportAll.Text = "Import All"
        Me.btnImportAll.UseVisualStyleBackColor = True
        '
        'btnImportSelected
        '
        Me.btnImportSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportSelected.Location = New System.Drawing.Point(566, 412)
        Me.btnImportSelected.MinimumSize = New System.Drawing.Size(90, 23)
        Me.btnImportSelected.Name = "btnImportSelected"
        Me.btnImportSelected.Size = New System.Drawing.Size(90, 23)
        Me.btnImportSelected.TabIndex = 21
        Me.btnImportSelected.Text = "Import Selected"
        Me.btnImportSelected.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(12, 412)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(86, 23)
        Me.btnClear.TabIndex = 22
        Me.btnClear.Text = "Clear Results"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'dgGetCDGFolder
        '
        Me.dgGetCDGFolder.ShowNewFolderButton = False
        '
        'pbProgress
        '
        Me.pbProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbProgress.Location = New System.Drawing.Point(104, 412)
        Me.pbProgress.Name = "pbProgress"
        Me.pbProgress.Size = New System.Drawing.Size(286, 23)
        Me.pbProgress.Step = 1
        Me.pbProgress.TabIndex = 23
        '
        'cbRandom
        '
        Me.cbRandom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbRandom.AutoSize = True
        Me.cbRandom.Checked = True
        Me.cbRandom.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbRandom.Location = New System.Drawing.Point(404, 416)
        Me.cbRandom.Name = "cbRandom"
        Me.cbRandom.Size = New System.Drawing.Size(156, 17)
        Me.cbRandom.TabIndex = 24
        Me.cbRandom.Text = "Add Songs To Random List"
        Me.cbRandom.UseVisualStyleBackColor = True
        '
        'lblImportStatus
        '
        Me.lblImportStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblImportStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImportStatus.ForeColor = System.Drawing.Color.Black
        Me.lblImportStatus.Location = New System.Drawing.Point(155, 105)
        Me.lblImportStatus.Name = "lblImportStatus"
        Me.lblImportStatus.Size = New System.Drawing.Size(434, 21)
        Me.lblImportStatus.TabIndex = 25
        Me.lblImportStatus.Text = "None"
        Me.lblImportStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 442)
        Me.Controls.Add(Me.lblImportStatus)
        Me.Controls.Add(Me.cbRandom)
        Me.Controls.Add(Me.pbProgress)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnImportSelected)
        Me.Controls.Add(Me.btnImportAll)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.lblSearchResults)
        Me.Controls.Add(Me.cbFileNameFormat)
        Me.Controls.Add(Me.lblFileNameFormat)
        Me.Controls.Add(Me.lblSongCount)
        Me.Controls.Add(Me.lblSongsFound)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.lblSelectDir)
        Me.Controls.Add(Me.cbLoadSubdirectories)
        Me.Controls.Add(Me.txtSearchPath)
        Me.Controls.Add(Me.lvSearchResults)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(778, 478)
        Me.Name = "frmImport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Import Songs Into Database"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvSearchResults As System.Windows.Forms.ListView
    Friend WithEvents colSongName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colArtist As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAlbum As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDiskName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDiskNum As System.Windows.Forms.ColumnHeader
    Friend WithEvents colFileLocation As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSongType As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtSearchPath As System.Windows.Forms.TextBox
    Friend WithEvents cbLoadSubdirectories As System.Windows.Forms.CheckBox
    Friend WithEvents lblSelectDir As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents lblSongsFound As System.Windows.Forms.Label
    Friend WithEvents lblSongCount As System.Windows.Forms.Label
    Friend WithEvents cbFileNameFormat As System.Windows.Forms.ComboBox
    Friend WithEvents lblFileNameFormat As System.Windows.Forms.Label
    Friend WithEvents lblSearchResults As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnImportAll As System.Windows.Forms.Button
    Friend WithEvents btnImportSelected As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents dgGetCDGFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents pbProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents cbRandom As System.Windows.Forms.CheckBox
    Friend WithEvents lblImportStatus As System.Windows.Forms.Label
End Class
