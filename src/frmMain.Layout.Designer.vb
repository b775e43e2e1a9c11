Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.txtSearchDatabase = New System.Windows.Forms.TextBox()
        Me.btnSearchFiles = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.tmrPlayer = New System.Windows.Forms.Timer(Me.components)
        Me.pnlSearch = New System.Windows.Forms.Panel()
        Me.lblSearchResultsCount = New System.Windows.Forms.Label()
        Me.btnSearchClear = New System.Windows.Forms.Button()
        Me.btnSearchImport = New System.Windows.Forms.Button()
        Me.btnSearchRandom = New System.Windows.Forms.Button()
        Me.lvSearchDatabase = New System.Windows.Forms.ListView()
        Me.colSongName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colArtist = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colAlbum = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDiskName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDiskNum = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colFileLocation = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colSongType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblSearchDatabase = New System.Windows.Forms.Label()
        Me.btnSearchYouTube = New System.Windows.Forms.Button()
        Me.btnSearchDatabase = New System.Windows.Forms.Button()
        Me.lblSearch = New System.Windows.Forms.Label()
        Me.pnlPlayer = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnPlayerRestart = New System.Windows.Forms.Button()
        Me.btnPlayerClear = New System.Windows.Forms.Button()
        Me.btnPlayerNext = New System.Windows.Forms.Button()
        Me.btnPlayerPrevious = New System.Windows.Forms.Button()
        Me.btnPlayerPause = New System.Windows.Forms.Button()
        Me.btnPlayerStop = New System.Windows.Forms.Button()
        Me.btnPlayerPlay = New System.Windows.Forms.Button()
        Me.tbrPlayerSongPosition = New System.Windows.Forms.TrackBar()
        Me.txtPlaylistInterval = New System.Windows.Forms.DomainUpDown()
        Me.pnlPlayerScreen = New System.Windows.Forms.Panel()
        Me.pbVolDown = New System.Windows.Forms.PictureBox()
        Me.pbKeyDown = New System.Windows.Forms.PictureBox()
        Me.pbVolUp = New System.Windows.Forms.PictureBox()
        Me.pbKeyUp = New System.Windows.Forms.PictureBox()
        Me.lblPlayerCurrentPosition = New System.Windows.Forms.Label()
        Me.lblPlayerSongLength = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblMute = New System.Windows.Forms.Label()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblPlayerKeyDisplay = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblPlayerVolDisplay = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.pbDivider = New System.Windows.Forms.PictureBox()
        Me.lblPlayerSingerName = New System.Windows.Forms.Label()
        Me.lblPlayerArtistName = New System.Windows.Forms.Label()
        Me.lblPlayerSongName = New System.Windows.Forms.Label()
        Me.cbPlaylistAuto = New System.Windows.Forms.CheckBox()
        Me.pnlPlaylist = New System.Windows.Forms.Panel()
        Me.btnPlaylistHistory = New System.Windows.Forms.Button()
        Me.btnPlaylistClear = New System.Windows.Forms.Button()
        Me.btnPlaylistMoveToEnd = New System.Windows.Forms.Button()
        Me.btnPlaylistMoveDown = New System.Windows.Forms.Button()
        Me.btnPlaylistRemoveItem = New System.Windows.Forms.Button()
        Me.btnPlaylistMoveUp = New System.Windows.Forms.Button()
        Me.btnPlaylistMoveToTop = New System.Windows.Forms.Button()
        Me.lvPlayList = New System.Windows.Forms.ListView()
        Me.colPLSinger = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colPLSongName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colPLArtist = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colPLKey = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colPLFileLocation = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colPLSongType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblPlaylist = New System.Windows.Forms.Label()
        Me.pnlSoundboard = New System.Windows.Forms.Panel()
        Me.btnSB20 = New System.Windows.Forms.Button()
        Me.btnSB16 = New System.Windows.Forms.Button()
        Me.btnSB12 = New System.Windows.Forms.Button()
        Me.btnSB8 = New System.Windows.Forms.Button()
        Me.btnSB4 = New System.Windows.Forms.Button()
        Me.btnSB19 = New System.Windows.Forms.Button()
        Me.btnSB15 = New System.Windows.Forms.Button()
        Me.btnSB11 = New System.Windows.Forms.Button()
        Me.btnSB7 = New System.Windows.Forms.Button()
        Me.btnSB3 = New System.Windows.Forms.Button()
        Me.btnSB18 = New System.Windows.Forms.Button()
        Me.btnSB14 = New System.Windows.Forms.Button()
        Me.btnSB10 = New System.Windows.Forms.Button()
        Me.btnSB6 = New System.Windows.Forms.Button()
        Me.btnSB2 = New System.Windows.Forms.Button()
        Me.btnSB17 = New System.Windows.Forms.Button()
        Me.btnSB13 = New System.Windows.Forms.Button()
        Me.btnSB9 = New System.Windows.Forms.Button()
        Me.btnSB5 = New System.Windows.Forms.Button()
        Me.btnSB1 = New System.Windows.Forms.Button()
        Me.lblSoundboard = New System.Windows.Forms.Label()
        Me.pnlPreview = New System.Windows.Forms.Panel()
        Me.lblFrameRate = New System.Windows.Forms.Label()
        Me.lblPreviewTitle = New System.Windows.Forms.Label()
        Me.pbPreview = New System.Windows.Forms.PictureBox()
        Me.cmPreview = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiShowCDGView = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFrameRate = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlConfigure = New System.Windows.Forms.Panel()
        Me.lblSiteLink = New System.Windows.Forms.LinkLabel()
        Me.btnAbout = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnConfigure = New System.Windows.Forms.Button()
        Me.tmrPlayerDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.ttSoundBoard = New System.Windows.Forms.ToolTip(Me.components)
        Me.ttHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pnlSearch.SuspendLayout()
        Me.pnlPlayer.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.tbrPlayerSongPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPlayerScreen.SuspendLayout()
        CType(Me.pbVolDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbKeyDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbVolUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbKeyUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDivider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPlaylist.SuspendLayout()
        Me.pnlSoundboard.SuspendLayout()
        Me.pnlPreview.SuspendLayout()
        CType(Me.pbPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmPreview.SuspendLayout()
        Me.pnlConfigure.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSearchDatabase
        '
        Me.txtSearchDatabase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearchDatabase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchDatabase.Location = New System.Drawing.Point(4, 33)
        Me.txtSearchDatabase.Name = "txtSearchDatabase"
        Me.txtSearchDatabase.Size = New System.Drawing.Size(278, 20)
        Me.txtSearchDatabase.TabIndex = 0
        Me.ttHelp.SetToolTip(Me.txtSearchDatabase, "Text To Search For (Leave Blank To Show All Tracks)")
        '
        'btnSearchFiles
        '
        Me.btnSearchFiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSearchFiles.ImageKey = "drive-harddisk-6.png"
        Me.btnSearchFiles.ImageList = Me.ImageList1
        Me.btnSearchFiles.Location = New System.Drawing.Point(10, 361)
        Me.btnSearchFiles.Name = "btnSearchFiles"
        Me.btnSearchFiles.Size = New System.Drawing.Size(75, 23)
        Me.btnSearchFiles.TabIndex = 1
        Me.btnSearchFiles.Text = "File"
        Me.btnSearchFiles.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ttHelp.SetToolTip(Me.btnSearchFiles, "Load A Track From File To Playlist")
        Me.btnSearchFiles.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "arrow-down-2-SMALL.png")
        Me.ImageList1.Images.SetKeyName(1, "arrow-left-2-SMALL.png")
        Me.ImageList1.Images.SetKeyName(2, "arrow-left-double-2-SMALL.png")
        Me.ImageList1.Images.SetKeyName(3, "arrowup-2-SMALL.png")
        Me.ImageList1.Images.SetKeyName(4, "arrowdown-2-SMALL.png")
        Me.ImageList1.Images.SetKeyName(5, "arrow-up-2-SMALL.png")
        Me.ImageList1.Images.SetKeyName(6, "audio-input-microphone-3.png")
        Me.ImageList1.Images.SetKeyName(7, "audio-input-microphone-4.png")
        Me.ImageList1.Images.SetKeyName(8, "audio-x-generic.png")
        Me.ImageList1.Images.SetKeyName(9, "audio-x-generic-2.png")
        Me.ImageList1.Images.SetKeyName(10, "db.png")
        Me.ImageList1.Images.SetKeyName(11, "db_add-2.png")
        Me.ImageList1.Images.SetKeyName(12, "drive-harddisk-6.png")
        Me.ImageList1.Images.SetKeyName(13, "edit-delete-2.png")
        Me.ImageList1.Images.SetKeyName(14, "edit-history.png")
        Me.ImageList1.Images.SetKeyName(15, "emblem-help.png")
        Me.ImageList1.Images.SetKeyName(16, "emblem-important-3.png")
        Me.ImageList1.Images.SetKeyName(17, "emblem-important-red.png")
        Me.ImageList1.Images.SetKeyName(18, "emblem-music.png")
        Me.ImageList1.Images.SetKeyName(19, "emblem-question.png")
        Me.ImageList1.Images.SetKeyName(20, "emblem-web-2.png")
        Me.ImageList1.Images.SetKeyName(21, "MagnifyingGlass.png")
        Me.ImageList1.Images.SetKeyName(22, "media-eject-2-large.png")
        Me.ImageList1.Images.SetKeyName(23, "media-eject-2-smaller.png")
        Me.ImageList1.Images.SetKeyName(24, "media-eject-7-largedown.png")
        Me.ImageList1.Images.SetKeyName(25, "media-eject-7-smallerdown.png")
        Me.ImageList1.Images.SetKeyName(26, "media-playback-pause-3-large.png")
        Me.ImageList1.Images.SetKeyName(27, "media-playback-pause-3-smaller.png")
        Me.ImageList1.Images.SetKeyName(28, "media-playback-pause-8-largedown.png")
        Me.ImageList1.Images.SetKeyName(29, "media-playback-pause-8-smallerdown.png")
        Me.ImageList1.Images.SetKeyName(30, "media-playback-start-3-large.png")
        Me.ImageList1.Images.SetKeyName(31, "media-playback-start-3-smaller.png")
        Me.ImageList1.Images.SetKeyName(32, "media-playback-start-8-largedown.png")
        Me.ImageList1.Images.SetKeyName(33, "media-playback-start-8-smallerdown.png")
        Me.ImageList1.Images.SetKeyName(34, "media-playback-stop-3-large.png")
        Me.ImageList1.Images.SetKeyName(35, "media-playback-stop-3-smaller.png")
        Me.ImageList1.Images.SetKeyName(36, "media-playback-stop-8-largedown.png")
        Me.ImageList1.Images.SetKeyName(37, "media-playback-stop-8-smallerdown.png")
        Me.ImageList1.Images.SetKeyName(38, "media-re-start-3-large.png")
        Me.ImageList1.Images.SetKeyName(39, "media-seek-backward-3.png")
        Me.ImageList1.Images.SetKeyName(40, "media-seek-forward-3.png")
        Me.ImageList1.Images.SetKeyName(41, "media-skip-backward-8-largedown.png")
        Me.ImageList1.Images.SetKeyName(42, "media-skip-backward-8-smallerdown.png")
        Me.ImageList1.Images.SetKeyName(43, "media-skip-forward-3-large.png")
        Me.ImageList1.Images.SetKeyName(44, "media-skip-forward-3-large - Copy.png")
        Me.ImageList1.Images.SetKeyName(45, "media-skip-forward-3-smaller.png")
        Me.ImageList1.Images.SetKeyName(46, "media-skip-forward-8-largedown.png")
        Me.ImageList1.Images.SetKeyName(47, "media-skip-forward-8-smallerdown.png")
        Me.ImageList1.Images.SetKeyName(48, "multimedia-player.png")
        Me.ImageList1.Images.SetKeyName(49, "network-globe2.png")
        Me.ImageList1.Images.SetKeyName(50, "player-time-2.png")
        Me.ImageList1.Images.SetKeyName(51, "printer.png")
        Me.ImageList1.Images.SetKeyName(52, "Random.png")
        Me.ImageList1.Images.SetKeyName(53, "system-run-5.png")
        Me.ImageList1.Images.SetKeyName(54, "system-run-6.png")
        Me.ImageList1.Images.SetKeyName(55, "trash-empty-3-LARGE.png")
        Me.ImageList1.Images.SetKeyName(56, "trash-empty-3-SMALL.png")
        Me.ImageList1.Images.SetKeyName(57, "user-trash-full-2.png")
        Me.ImageList1.Images.SetKeyName(58, "video-television-3.png")
        Me.ImageList1.Images.SetKeyName(59, "view-media-lyrics-large.png")
        Me.ImageList1.Images.SetKeyName(60, "view-media-lyrics-SMALL.png")
        Me.ImageList1.Images.SetKeyName(61, "view-media-playlist-2.png")
        Me.ImageList1.Images.SetKeyName(62, "view-refresh-5.png")
        Me.ImageList1.Images.SetKeyName(63, "window-close-2-LARGE.png")
        Me.ImageList1.Images.SetKeyName(64, "window-close-2-SMALL.png")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'tmrPlayer
        '
        Me.tmrPlayer.Interval = 50
        '
        'pnlSearch
        '
        Me.pnlSearch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSearch.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pnlSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSearch.Controls.Add(Me.lblSearchResultsCount)
        Me.pnlSearch.Controls.Add(Me.btnSearchClear)
        Me.pnlSearch.Controls.Add(Me.btnSearchImport)
        Me.pnlSearch.Controls.Add(Me.btnSearchRandom)
        Me.pnlSearch.Controls.Add(Me.lvSearchDatabase)
        Me.pnlSearch.Controls.Add(Me.lblSearchDatabase)
        Me.pnlSearch.Controls.Add(Me.btnSearchYouTube)
        Me.pnlSearch.Controls.Add(Me.btnSearchDatabase)
        Me.pnlSearch.Controls.Add(Me.lblSearch)
        Me.pnlSearch.Controls.Add(Me.btnSearchFiles)
        Me.pnlSearch.Controls.Add(Me.txtSearchDatabase)
        Me.pnlSearch.Location = New System.Drawing.Point(506, 174)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(475, 390)
        Me.pnlSearch.TabIndex = 4
        '
        'lblSearchResultsCount
        '
        Me.lblSearchResultsCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSearchResultsCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchResultsCount.Location = New System.Drawing.Point(290, 13)
        Me.lblSearchResultsCount.MinimumSize = New System.Drawing.Size(50, 20)
        Me.lblSearchResultsCount.Name = "lblSearchResultsCount"
        Me.lblSearchResultsCount.Size = New System.Drawing.Size(162, 20)
        Me.lblSearchResultsCount.TabIndex = 11
        Me.lblSearchResultsCount.Text = "0 Results"
        Me.lblSearchResultsCount.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ttHelp.SetToolTip(Me.lblSearchResultsCount, "Number Of Matches Found")
        Me.lblSearchResultsCount.Visible = False
        '
        'btnSearchClear
        '
        Me.btnSearchClear.ImageKey = "window-close-2-LARGE.png"
        Me.btnSearchClear.ImageList = Me.ImageList1
        Me.btnSearchClear.Location = New System.Drawing.Point(374, 31)
        Me.btnSearchClear.Name = "btnSearchClear"
        Me.btnSearchClear.Size = New System.Drawing.Size(78, 23)
        Me.btnSearchClear.TabIndex = 10
        Me.btnSearchClear.Text = "Clear"
        Me.btnSearchClear.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ttHelp.SetToolTip(Me.btnSearchClear, "Clear Search Results")
        Me.btnSearchClear.UseVisualStyleBackColor = True
        '
        'btnSearchImport
        '
        Me.btnSearchImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearchImport.ImageKey = "db_add-2.png"
        Me.btnSearchImport.ImageList = Me.ImageList1
        Me.btnSearchImport.Location = New System.Drawing.Point(387, 361)
        Me.btnSearchImport.Name = "btnSearchImport"
        Me.btnSearchImport.Size = New System.Drawing.Size(75, 23)
        Me.btnSearchImport.TabIndex = 9
        Me.btnSearchImport.Text = "Import"
        Me.btnSearchImport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ttHelp.SetToolTip(Me.btnSearchImport, "Import Song Entries To Database")
        Me.btnSearchImport.UseVisualStyleBackColor = True
        '
        'btnSearchRandom
        '
        Me.btnSearchRandom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSearchRandom.ImageKey = "Random.png"
        Me.btnSearchRandom.ImageList = Me.ImageList1
        Me.btnSearchRandom.Location = New System.Drawing.Point(91, 361)
        Me.btnSearchRandom.Name = "btnSearchRandom"
        Me.btnSearchRandom.Size = New System.Drawing.Size(75, 23)
        Me.btnSearchRandom.TabIndex = 8
        Me.btnSearchRandom.Text = "Random"
        Me.btnSearchRandom.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ttHelp.SetToolTip(Me.btnSearchRandom, "Load A Random Song To Playlist")
        Me.btnSearchRandom.UseVisualStyleBackColor = True
        '
        'lvSearchDatabase
        '
        Me.lvSearchDatabase.AllowDrop = True
        Me.lvSearchDatabase.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvSearchDatabase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvSearchDatabase.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colSongName, Me.colArtist, Me.colAlbum, Me.colDiskName, Me.colDiskNum, Me.colFileLocation, Me.colSongType})
        Me.lvSearchDatabase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvSearchDatabase.FullRowSelect = True
        Me.lvSearchDatabase.GridLines = True
        Me.lvSearchDatabase.HideSelection = False
        Me.lvSearchDatabase.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lvSearchDatabase.Location = New System.Drawing.Point(4, 57)
        Me.lvSearchDatabase.Name = "lvSearchDatabase"
        Me.lvSearchDatabase.ShowGroups = False
        Me.lvSearchDatabase.Size = New System.Drawing.Size(464, 300)
        Me.lvSearchDatabase.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvSearchDatabase.TabIndex = 7
        Me.lvSearchDatabase.UseCompatibleStateImageBehavior = False
        Me.lvSearchDatabase.View = System.Windows.Forms.View.Details
        '
        'colSongName
        '
        Me.colSongName.Text = "Song Name"
        Me.colSongName.Width = 150
        '
        'colArtist
        '
        Me.colArtist.Text = "Artist"
        Me.colArtist.Width = 100
        '
        'colAlbum
        '
        Me.colAlbum.Text = "Album"
        Me.colAlbum.Width = 100
        '
        'colDiskName
        '
        Me.colDiskName.Text = "Disk"
        Me.colDiskName.Width = 50
        '
        'colDiskNum
        '
        Me.colDiskNum.Text = "Disk #"
        Me.colDiskNum.Width = 50
        '
        'colFileLocation
        '
        Me.colFileLocation.Width = 0
        '
        'colSongType
        '
        Me.colSongType.Width = 0
        '
        'lblSearchDatabase
        '
        Me.lblSearchDatabase.AutoSize = True
        Me.lblSearchDatabase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchDatabase.Location = New System.Drawing.Point(3, 15)
        Me.lblSearchDatabase.Name = "lblSearchDatabase"
        Me.lblSearchDatabase.Size = New System.Drawing.Size(121, 15)
        Me.lblSearchDatabase.TabIndex = 5
        Me.lblSearchDatabase.Text = "Search Database:"
        Me.lblSearchDatabase.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnSearchYouTube
        '
        Me.btnSearchYouTube.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSearchYouTube.Location = New System.Drawing.Point(172, 361)
        Me.btnSearchYouTube.Name = "btnSearchYouTube"
        Me.btnSearchYouTube.Size = New System.Drawing.Size(75, 23)
        Me.btnSearchYouTube.TabIndex = 4
        Me.btnSearchYouTube.Text = "YouTube"
        Me.btnSearchYouTube.UseVisualStyleBackColor = True
        Me.btnSearchYouTube.Visible = False
        '
        'btnSearchDatabase
        '
        Me.btnSearchDatabase.ImageKey = "MagnifyingGlass.png"
        Me.btnSearchDatabase.ImageList = Me.ImageList1
        Me.btnSearchDatabase.Location = New System.Drawing.Point(290, 31)
        Me.btnSearchDatabase.Name = "btnSearchDatabase"
        Me.btnSearchDatabase.Size = New System.Drawing.Size(75, 23)
        Me.btnSearchDatabase.TabIndex = 3
        Me.btnSearchDatabase.Text = "Search"
        Me.btnSearchDatabase.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ttHelp.SetToolTip(Me.btnSearchDatabase, "Search Database")
        Me.btnSearchDatabase.UseVisualStyleBackColor = True
        '
        'lblSearch
        '
        Me.lblSearch.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblSearch.AutoSize = True
        Me.lblSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearch.Location = New System.Drawing.Point(194, 1)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(96, 17)
        Me.lblSearch.TabIndex = 2
        Me.lblSearch.Text = "Song Finder"
        Me.lblSearch.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlPlayer
        '
        Me.pnlPlayer.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pnlPlayer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPlayer.Controls.Add(Me.Label1)
        Me.pnlPlayer.Controls.Add(Me.Panel1)
        Me.pnlPlayer.Controls.Add(Me.txtPlaylistInterval)
        Me.pnlPlayer.Controls.Add(Me.pnlPlayerScreen)
        Me.pnlPlayer.Controls.Add(Me.cbPlaylistAuto)
        Me.pnlPlayer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlPlayer.Location = New System.Drawing.Point(2, 2)
        Me.pnlPlayer.Name = "pnlPlayer"
        Me.pnlPlayer.Size = New System.Drawing.Size(503, 212)
        Me.pnlPlayer.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(378, 145)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Interval Delay"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSlateGray
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnPlayerRestart)
        Me.Panel1.Controls.Add(Me.btnPlayerClear)
        Me.Panel1.Controls.Add(Me.btnPlayerNext)
        Me.Panel1.Controls.Add(Me.btnPlayerPrevious)
        Me.Panel1.Controls.Add(Me.btnPlayerPause)
        Me.Panel1.Controls.Add(Me.btnPlayerStop)
        Me.Panel1.Controls.Add(Me.btnPlayerPlay)
        Me.Panel1.Controls.Add(Me.tbrPlayerSongPosition)
        Me.Panel1.Location = New System.Drawing.Point(9, 94)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(481, 45)
        Me.Panel1.TabIndex = 25
        '
        'btnPlayerRestart
        '
        Me.btnPlayerRestart.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPlayerRestart.BackgroundImage = CType(resources.GetObject("btnPlayerRestart.BackgroundImage"), System.Drawing.Image)
        Me.btnPlayerRestart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPlayerRestart.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnPlayerRestart.Location = New System.Drawing.Point(161, 18)
        Me.btnPlayerRestart.Name = "btnPlayerRestart"
        Me.btnPlayerRestart.Size = New System.Drawing.Size(40, 21)
        Me.btnPlayerRestart.TabIndex = 32
        Me.ttHelp.SetToolTip(Me.btnPlayerRestart, "Restart Track")
        Me.btnPlayerRestart.UseVisualStyleBackColor = True
        '
        'btnPlayerClear
        '
        Me.btnPlayerClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlayerClear.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPlayerClear.BackgroundImage = CType(resources.GetObject("btnPlayerClear.BackgroundImage"), System.Drawing.Image)
        Me.btnPlayerClear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPlayerClear.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnPlayerClear.Location = New System.Drawing.Point(428, 18)
        Me.btnPlayerClear.Name = "btnPlayerClear"
        Me.btnPlayerClear.Size = New System.Drawing.Size(40, 21)
        Me.btnPlayerClear.TabIndex = 38
        Me.ttHelp.SetToolTip(Me.btnPlayerClear, "Unload Player")
        Me.btnPlayerClear.UseVisualStyleBackColor = True
        '
        'btnPlayerNext
        '
        Me.btnPlayerNext.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPlayerNext.BackgroundImage = CType(resources.GetObject("btnPlayerNext.BackgroundImage"), System.Drawing.Image)
        Me.btnPlayerNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPlayerNext.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnPlayerNext.Location = New System.Drawing.Point(199, 18)
        Me.btnPlayerNext.Name = "btnPlayerNext"
        Me.btnPlayerNext.Size = New System.Drawing.Size(40, 21)
        Me.btnPlayerNext.TabIndex = 34
        Me.ttHelp.SetToolTip(Me.btnPlayerNext, "Next Track")
        Me.btnPlayerNext.UseVisualStyleBackColor = True
        '
        'btnPlayerPrevious
        '
        Me.btnPlayerPrevious.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPlayerPrevious.BackgroundImage = CType(resources.GetObject("btnPlayerPrevious.BackgroundImage"), System.Drawing.Image)
        Me.btnPlayerPrevious.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPlayerPrevious.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnPlayerPrevious.ForeColor = System.Drawing.Color.Black
        Me.btnPlayerPrevious.Location = New System.Drawing.Point(9, 18)
        Me.btnPlayerPrevious.Name = "btnPlayerPrevious"
        Me.btnPlayerPrevious.Size = New System.Drawing.Size(40, 21)
        Me.btnPlayerPrevious.TabIndex = 33
        Me.ttHelp.SetToolTip(Me.btnPlayerPrevious, "Previous Track")
        Me.btnPlayerPrevious.UseVisualStyleBackColor = True
        '
        'btnPlayerPause
        '
        Me.btnPlayerPause.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPlayerPause.BackgroundImage = CType(resources.GetObject("btnPlayerPause.BackgroundImage"), System.Drawing.Image)
        Me.btnPlayerPause.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPlayerPause.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnPlayerPause.Location = New System.Drawing.Point(123, 18)
        Me.btnPlayerPause.Name = "btnPlayerPause"
        Me.btnPlayerPause.Size = New System.Drawing.Size(40, 21)
        Me.btnPlayerPause.TabIndex = 31
        Me.ttHelp.SetToolTip(Me.btnPlayerPause, "Pause")
        Me.btnPlayerPause.UseVisualStyleBackColor = True
        '
        'btnPlayerStop
        '
        Me.btnPlayerStop.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPlayerStop.BackgroundImage = CType(resources.GetObject("btnPlayerStop.BackgroundImage"), System.Drawing.Image)
        Me.btnPlayerStop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPlayerStop.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnPlayerStop.ImageKey = "media-playback-stop-3-large.png"
        Me.btnPlayerStop.Location = New System.Drawing.Point(47, 18)
        Me.btnPlayerStop.Name = "btnPlayerStop"
        Me.btnPlayerStop.Size = New System.Drawing.Size(40, 21)
        Me.btnPlayerStop.TabIndex = 30
        Me.ttHelp.SetToolTip(Me.btnPlayerStop, "Stop")
        Me.btnPlayerStop.UseVisualStyleBackColor = True
        '
        'btnPlayerPlay
        '
        Me.btnPlayerPlay.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPlayerPlay.BackgroundImage = CType(resources.GetObject("btnPlayerPlay.BackgroundImage"), System.Drawing.Image)
        Me.btnPlayerPlay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPlayerPlay.FlatAppearance.BorderColor = System.Drawing.Color.SlateGray
        Me.btnPlayerPlay.FlatAppearance.BorderSize = 0
        Me.btnPlayerPlay.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnPlayerPlay.ForeColor = System.Drawing.Color.Black
        Me.btnPlayerPlay.ImageKey = "media-playback-start-3-large.png"
        Me.btnPlayerPlay.Location = New System.Drawing.Point(85, 18)
        Me.btnPlayerPlay.Name = "btnPlayerPlay"
        Me.btnPlayerPlay.Size = New System.Drawing.Size(40, 21)
        Me.btnPlayerPlay.TabIndex = 29
        Me.ttHelp.SetToolTip(Me.btnPlayerPlay, "Play")
        Me.btnPlayerPlay.UseVisualStyleBackColor = True
        '
        'tbrPlayerSongPosition
        '
        Me.tbrPlayerSongPosition.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbrPlayerSongPosition.LargeChange = 0
        Me.tbrPlayerSongPosition.Location = New System.Drawing.Point(-7, -3)
        Me.tbrPlayerSongPosition.Maximum = 5000000
        Me.tbrPlayerSongPosition.Name = "tbrPlayerSongPosition"
        Me.tbrPlayerSongPosition.Size = New System.Drawing.Size(487, 45)
        Me.tbrPlayerSongPosition.SmallChange = 0
        Me.tbrPlayerSongPosition.TabIndex = 35
        Me.tbrPlayerSongPosition.TickFrequency = 100
        Me.tbrPlayerSongPosition.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'txtPlaylistInterval
        '
        Me.txtPlaylistInterval.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPlaylistInterval.Items.Add("60s")
        Me.txtPlaylistInterval.Items.Add("45s")
        Me.txtPlaylistInterval.Items.Add("30s")
        Me.txtPlaylistInterval.Items.Add("20s")
        Me.txtPlaylistInterval.Items.Add("15s")
        Me.txtPlaylistInterval.Items.Add("10s")
        Me.txtPlaylistInterval.Items.Add("5s")
        Me.txtPlaylistInterval.Items.Add("4s")
        Me.txtPlaylistInterval.Items.Add("3s")
        Me.txtPlaylistInterval.Items.Add("2s")
        Me.txtPlaylistInterval.Items.Add("1s")
        Me.txtPlaylistInterval.Location = New System.Drawing.Point(451, 142)
        Me.txtPlaylistInterval.Name = "txtPlaylistInterval"
        Me.txtPlaylistInterval.Size = New System.Drawing.Size(42, 20)
        Me.txtPlaylistInterval.TabIndex = 10
        Me.txtPlaylistInterval.Text = "20s"
        Me.ttHelp.SetToolTip(Me.txtPlaylistInterval, "Time To Wait Before Auto-Starting Next Track In Playlist")
        '
        'pnlPlayerScreen
        '
        Me.pnlPlayerScreen.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.pnlPlayerScreen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlPlayerScreen.Controls.Add(Me.pbVolDown)
        Me.pnlPlayerScreen.Controls.Add(Me.pbKeyDown)
        Me.pnlPlayerScreen.Controls.Add(Me.pbVolUp)
        Me.pnlPlayerScreen.Controls.Add(Me.pbKeyUp)
        Me.pnlPlayerScreen.Controls.Add(Me.lblPlayerCurrentPosition)
        Me.pnlPlayerScreen.Controls.Add(Me.lblPlayerSongLength)
        Me.pnlPlayerScreen.Controls.Add(Me.Label12)
        Me.pnlPlayerScreen.Controls.Add(Me.lblMute)
        Me.pnlPlayerScreen.Controls.Add(Me.lblPlayerKeyDisplay)
        Me.pnlPlayerScreen.Controls.Add(Me.Label2)
        Me.pnlPlayerScreen.Controls.Add(Me.Label6)
        Me.pnlPlayerScreen.Controls.Add(Me.lblPlayerVolDisplay)
        Me.pnlPlayerScreen.Controls.Add(Me.Label4)
        Me.pnlPlayerScreen.Controls.Add(Me.Label13)
        Me.pnlPlayerScreen.Controls.Add(Me.pbDivider)
        Me.pnlPlayerScreen.Controls.Add(Me.lblPlayerSingerName)
        Me.pnlPlayerScreen.Controls.Add(Me.lblPlayerArtistName)
        Me.pnlPlayerScreen.Controls.Add(Me.lblPlayerSongName)
        Me.pnlPlayerScreen.Location = New System.Drawing.Point(9, 4)
        Me.pnlPlayerScreen.Name = "pnlPlayerScreen"
        Me.pnlPlayerScreen.Size = New System.Drawing.Size(482, 88)
        Me.pnlPlayerScreen.TabIndex = 26
        '
        'pbVolDown
        '
        Me.pbVolDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbVolDown.BackgroundImage = CType(resources.GetObject("pbVolDown.BackgroundImage"), System.Drawing.Image)
        Me.pbVolDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbVolDown.Location = New System.Drawing.Point(436, 39)
        Me.pbVolDown.Name = "pbVolDown"
        Me.pbVolDown.Size = New System.Drawing.Size(12, 12)
        Me.pbVolDown.TabIndex = 53
        Me.pbVolDown.TabStop = False
        Me.ttHelp.SetToolTip(Me.pbVolDown, "Volume Down")
        '
        'pbKeyDown
        '
        Me.pbKeyDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbKeyDown.BackgroundImage = CType(resources.GetObject("pbKeyDown.BackgroundImage"), System.Drawing.Image)
        Me.pbKeyDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbKeyDown.Location = New System.Drawing.Point(380, 39)
        Me.pbKeyDown.Name = "pbKeyDown"
        Me.pbKeyDown.Size = New System.Drawing.Size(12, 12)
        Me.pbKeyDown.TabIndex = 52
        Me.pbKeyDown.TabStop = False
        Me.ttHelp.SetToolTip(Me.pbKeyDown, "Key Down")
        '
        'pbVolUp
        '
        Me.pbVolUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbVolUp.BackgroundImage = CType(resources.GetObject("pbVolUp.BackgroundImage"), System.Drawing.Image)
        Me.pbVolUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbVolUp.Location = New System.Drawing.Point(420, 39)
        Me.pbVolUp.Name = "pbVolUp"
        Me.pbVolUp.Size = New System.Drawing.Size(12, 12)
        Me.pbVolUp.TabIndex = 51
        Me.pbVolUp.TabStop = False
        Me.ttHelp.SetToolTip(Me.pbVolUp, "Volume Up")
        '
        'pbKeyUp
        '
        Me.pbKeyUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbKeyUp.BackgroundImage = CType(resources.GetObject("pbKeyUp.BackgroundImage"), System.Drawing.Image)
        Me.pbKeyUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbKeyUp.Location = New System.Drawing.Point(363, 39)
        Me.pbKeyUp.Name = "pbKeyUp"
        Me.pbKeyUp.Size = New System.Drawing.Size(12, 12)
        Me.pbKeyUp.TabIndex = 39
        Me.pbKeyUp.TabStop = False
        Me.ttHelp.SetToolTip(Me.pbKeyUp, "Key Up")
        '
        'lblPlayerCurrentPosition
        '
        Me.lblPlayerCurrentPosition.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlayerCurrentPosition.Font = New System.Drawing.Font("Let's go Digital", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayerCurrentPosition.Location = New System.Drawing.Point(365, 66)
        Me.lblPlayerCurrentPosition.Name = "lblPlayerCurrentPosition"
        Me.lblPlayerCurrentPosition.Size = New System.Drawing.Size(44, 16)
        Me.lblPlayerCurrentPosition.TabIndex = 39
        Me.lblPlayerCurrentPosition.Text = "00:00"
        Me.lblPlayerCurrentPosition.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttHelp.SetToolTip(Me.lblPlayerCurrentPosition, "Elapsed Time")
        '
        'lblPlayerSongLength
        '
        Me.lblPlayerSongLength.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlayerSongLength.Font = New System.Drawing.Font("Let's go Digital", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayerSongLength.Location = New System.Drawing.Point(422, 66)
        Me.lblPlayerSongLength.Name = "lblPlayerSongLength"
        Me.lblPlayerSongLength.Size = New System.Drawing.Size(44, 16)
        Me.lblPlayerSongLength.TabIndex = 38
        Me.lblPlayerSongLength.Text = "00:00"
        Me.lblPlayerSongLength.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttHelp.SetToolTip(Me.lblPlayerSongLength, "Total Time")
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Let's go Digital", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(399, 55)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "TIME"
        '
        'lblMute
        '
        Me.lblMute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMute.ForeColor = System.Drawing.Color.Black
        Me.lblMute.ImageKey = "audio-card-right.png"
        Me.lblMute.ImageList = Me.ImageList2
        Me.lblMute.Location = New System.Drawing.Point(416, 16)
        Me.lblMute.Name = "lblMute"
        Me.lblMute.Padding = New System.Windows.Forms.Padding(16)
        Me.lblMute.Size = New System.Drawing.Size(32, 24)
        Me.lblMute.TabIndex = 40
        Me.lblMute.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ttHelp.SetToolTip(Me.lblMute, "Mute On/Off")
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.White
        Me.ImageList2.Images.SetKeyName(0, "arrowdown-2-SMALL.png")
        Me.ImageList2.Images.SetKeyName(1, "arrow-down-2-SMALL.png")
        Me.ImageList2.Images.SetKeyName(2, "arrow-left-2-SMALL.png")
        Me.ImageList2.Images.SetKeyName(3, "arrow-left-double-2-SMALL.png")
        Me.ImageList2.Images.SetKeyName(4, "arrowup-2-SMALL.png")
        Me.ImageList2.Images.SetKeyName(5, "arrow-up-2-SMALL.png")
        Me.ImageList2.Images.SetKeyName(6, "audio-card-2.png")
        Me.ImageList2.Images.SetKeyName(7, "audio-card-right.png")
        Me.ImageList2.Images.SetKeyName(8, "no-audio-card-right.png")
        Me.ImageList2.Images.SetKeyName(9, "audio-input-microphone-3.png")
        Me.ImageList2.Images.SetKeyName(10, "audio-input-microphone-4.png")
        Me.ImageList2.Images.SetKeyName(11, "audio-x-generic.png")
        Me.ImageList2.Images.SetKeyName(12, "audio-x-generic-2.png")
        Me.ImageList2.Images.SetKeyName(13, "db.png")
        Me.ImageList2.Images.SetKeyName(14, "db_add-2.png")
        Me.ImageList2.Images.SetKeyName(15, "drive-harddisk-6.png")
        Me.ImageList2.Images.SetKeyName(16, "edit-delete-2.png")
        Me.ImageList2.Images.SetKeyName(17, "edit-history.png")
        Me.ImageList2.Images.SetKeyName(18, "emblem-help.png")
        Me.ImageList2.Images.SetKeyName(19, "emblem-important-3.png")
        Me.ImageList2.Images.SetKeyName(20, "emblem-important-red.png")
        Me.ImageList2.Images.SetKeyName(21, "emblem-music.png")
        Me.ImageList2.Images.SetKeyName(22, "emblem-question.png")
        Me.ImageList2.Images.SetKeyName(23, "emblem-web-2.png")
        Me.ImageList2.Images.SetKeyName(24, "MagnifyingGlass.png")
        Me.ImageList2.Images.SetKeyName(25, "media-eject-2-large.png")
        Me.ImageList2.Images.SetKeyName(26, "media-eject-2-smaller.png")
        Me.ImageList2.Images.SetKeyName(27, "media-eject-7-largedown.png")
        Me.ImageList2.Images.SetKeyName(28, "media-eject-7-smallerdown.png")
        Me.ImageList2.Images.SetKeyName(29, "media-playback-pause-3-large.png")
        Me.ImageList2.Images.SetKeyName(30, "media-playback-pause-3-smaller.png")
        Me.ImageList2.Images.SetKeyName(31, "media-playback-pause-8-largedown.png")
        Me.ImageList2.Images.SetKeyName(32, "media-playback-pause-8-smallerdown.png")
        Me.ImageList2.Images.SetKeyName(33, "media-playback-start-3-large.png")
        Me.ImageList2.Images.SetKeyName(34, "media-playback-start-3-smaller.png")
        Me.ImageList2.Images.SetKeyName(35, "media-playback-start-8-largedown.png")
        Me.ImageList2.Images.SetKeyName(36, "media-playback-start-8-smallerdown.png")
        Me.ImageList2.Images.SetKeyName(37, "media-playback-stop-3-large.png")
        Me.ImageList2.Images.SetKeyName(38, "media-playback-stop-3-smaller.png")
        Me.ImageList2.Images.SetKeyName(39, "media-playback-stop-8-largedown.png")
        Me.ImageList2.Images.SetKeyName(40, "media-playback-stop-8-smallerdown.png")
        Me.ImageList2.Images.SetKeyName(41, "media-re-start-3-large.png")
        Me.ImageList2.Images.SetKeyName(42, "media-seek-backward-3.png")
        Me.ImageList2.Images.SetKeyName(43, "media-seek-forward-3.png")
        Me.ImageList2.Images.SetKeyName(44, "media-skip-backward-8-largedown.png")
        Me.ImageList2.Images.SetKeyName(45, "media-skip-backward-8-smallerdown.png")
        Me.ImageList2.Images.SetKeyName(46, "media-skip-forward-3-large.png")
        Me.ImageList2.Images.SetKeyName(47, "media-skip-forward-3-large - Copy.png")
        Me.ImageList2.Images.SetKeyName(48, "media-skip-forward-3-smaller.png")
        Me.ImageList2.Images.SetKeyName(49, "media-skip-forward-8-largedown.png")
        Me.ImageList2.Images.SetKeyName(50, "media-skip-forward-8-smallerdown.png")
        Me.ImageList2.Images.SetKeyName(51, "multimedia-player.png")
        Me.ImageList2.Images.SetKeyName(52, "network-globe2.png")
        Me.ImageList2.Images.SetKeyName(53, "player-time-2.png")
        Me.ImageList2.Images.SetKeyName(54, "printer.png")
        Me.ImageList2.Images.SetKeyName(55, "Random.png")
        Me.ImageList2.Images.SetKeyName(56, "system-run-5.png")
        Me.ImageList2.Images.SetKeyName(57, "system-run-6.png")
        Me.ImageList2.Images.SetKeyName(58, "trash-empty-3-LARGE.png")
        Me.ImageList2.Images.SetKeyName(59, "trash-empty-3-SMALL.png")
        Me.ImageList2.Images.SetKeyName(60, "user-trash-full-2.png")
        Me.ImageList2.Images.SetKeyName(61, "video-television-3.png")
        Me.ImageList2.Images.SetKeyName(62, "view-media-lyrics-large.png")
        Me.ImageList2.Images.SetKeyName(63, "view-media-lyrics-SMALL.png")
        Me.ImageList2.Images.SetKeyName(64, "view-media-playlist-2.png")
        Me.ImageList2.Images.SetKeyName(65, "view-refresh-5.png")
        Me.ImageList2.Images.SetKeyName(66, "view-remove-LARGE.png")
        Me.ImageList2.Images.SetKeyName(67, "view-remove-SMALL.png")
        Me.ImageList2.Images.SetKeyName(68, "window-close-2-LARGE.png")
        Me.ImageList2.Images.SetKeyName(69, "window-close-2-SMALL.png")
        Me.ImageList2.Images.SetKeyName(70, "divider.png")
        '
        'lblPlayerKeyDisplay
        '
        Me.lblPlayerKeyDisplay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlayerKeyDisplay.AutoSize = True
        Me.lblPlayerKeyDisplay.Font = New System.Drawing.Font("Let's go Digital", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayerKeyDisplay.Location = New System.Drawing.Point(391, 24)
        Me.lblPlayerKeyDisplay.Name = "lblPlayerKeyDisplay"
        Me.lblPlayerKeyDisplay.Size = New System.Drawing.Size(14, 13)
        Me.lblPlayerKeyDisplay.TabIndex = 44
        Me.lblPlayerKeyDisplay.Text = "0"
        Me.lblPlayerKeyDisplay.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImageKey = "audio-x-generic-2.png"
        Me.Label2.ImageList = Me.ImageList2
        Me.Label2.Location = New System.Drawing.Point(361, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(16)
        Me.Label2.Size = New System.Drawing.Size(32, 21)
        Me.Label2.TabIndex = 39
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Let's go Digital", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(367, 1)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "KEY"
        '
        'lblPlayerVolDisplay
        '
        Me.lblPlayerVolDisplay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlayerVolDisplay.AutoSize = True
        Me.lblPlayerVolDisplay.Font = New System.Drawing.Font("Let's go Digital", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayerVolDisplay.Location = New System.Drawing.Point(445, 24)
        Me.lblPlayerVolDisplay.Name = "lblPlayerVolDisplay"
        Me.lblPlayerVolDisplay.Size = New System.Drawing.Size(30, 13)
        Me.lblPlayerVolDisplay.TabIndex = 42
        Me.lblPlayerVolDisplay.Text = "%50"
        Me.lblPlayerVolDisplay.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Let's go Digital", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(417, 1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "VOLUME"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Let's go Digital", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(405, 66)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 16)
        Me.Label13.TabIndex = 50
        Me.Label13.Text = " / "
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pbDivider
        '
        Me.pbDivider.Image = My.Resources.Resources.divider
        Me.pbDivider.Location = New System.Drawing.Point(354, 2)
        Me.pbDivider.Name = "pbDivider"
        Me.pbDivider.Size = New System.Drawing.Size(121, 81)
        Me.pbDivider.TabIndex = 27
        Me.pbDivider.TabStop = False
        '
        'lblPlayerSingerName
        '
        Me.lblPlayerSingerName.AutoSize = True
        Me.lblPlayerSingerName.BackColor = System.Drawing.Color.Transparent
        Me.lblPlayerSingerName.Font = New System.Drawing.Font("Let's go Digital", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayerSingerName.Location = New System.Drawing.Point(5, 60)
        Me.lblPlayerSingerName.Name = "lblPlayerSingerName"
        Me.lblPlayerSingerName.Size = New System.Drawing.Size(0, 19)
        Me.lblPlayerSingerName.TabIndex = 22
        '
        'lblPlayerArtistName
        '
        Me.lblPlayerArtistName.AutoSize = True
        Me.lblPlayerArtistName.BackColor = System.Drawing.Color.Transparent
        Me.lblPlayerArtistName.Font = New System.Drawing.Font("Let's go Digital", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayerArtistName.Location = New System.Drawing.Point(3, 31)
        Me.lblPlayerArtistName.Name = "lblPlayerArtistName"
        Me.lblPlayerArtistName.Size = New System.Drawing.Size(0, 19)
        Me.lblPlayerArtistName.TabIndex = 21
        '
        'lblPlayerSongName
        '
        Me.lblPlayerSongName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlayerSongName.AutoSize = True
        Me.lblPlayerSongName.BackColor = System.Drawing.Color.Transparent
        Me.lblPlayerSongName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPlayerSongName.Font = New System.Drawing.Font("Let's go Digital", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayerSongName.Location = New System.Drawing.Point(1, 1)
        Me.lblPlayerSongName.Margin = New System.Windows.Forms.Padding(0)
        Me.lblPlayerSongName.Name = "lblPlayerSongName"
        Me.lblPlayerSongName.Size = New System.Drawing.Size(152, 21)
        Me.lblPlayerSongName.TabIndex = 20
        Me.lblPlayerSongName.Text = "No Song Loaded"
        Me.lblPlayerSongName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttHelp.SetToolTip(Me.lblPlayerSongName, "Track Name")
        Me.lblPlayerSongName.UseMnemonic = False
        '
        'cbPlaylistAuto
        '
        Me.cbPlaylistAuto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPlaylistAuto.AutoSize = True
        Me.cbPlaylistAuto.Checked = True
        Me.cbPlaylistAuto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbPlaylistAuto.Location = New System.Drawing.Point(9, 142)
        Me.cbPlaylistAuto.Name = "cbPlaylistAuto"
        Me.cbPlaylistAuto.Size = New System.Drawing.Size(124, 17)
        Me.cbPlaylistAuto.TabIndex = 8
        Me.cbPlaylistAuto.Text = "Auto Play Next Song"
        Me.ttHelp.SetToolTip(Me.cbPlaylistAuto, "Automatically Play Next Track In Playlist")
        Me.cbPlaylistAuto.UseVisualStyleBackColor = True
        '
        'pnlPlaylist
        '
        Me.pnlPlaylist.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlPlaylist.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pnlPlaylist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPlaylist.Controls.Add(Me.btnPlaylistHistory)
        Me.pnlPlaylist.Controls.Add(Me.btnPlaylistClear)
        Me.pnlPlaylist.Controls.Add(Me.btnPlaylistMoveToEnd)
        Me.pnlPlaylist.Controls.Add(Me.btnPlaylistMoveDown)
        Me.pnlPlaylist.Controls.Add(Me.btnPlaylistRemoveItem)
        Me.pnlPlaylist.Controls.Add(Me.btnPlaylistMoveUp)
        Me.pnlPlaylist.Controls.Add(Me.btnPlaylistMoveToTop)
        Me.pnlPlaylist.Controls.Add(Me.lvPlayList)
        Me.pnlPlaylist.Controls.Add(Me.lblPlaylist)
        Me.pnlPlaylist.Location = New System.Drawing.Point(2, 215)
        Me.pnlPlaylist.Name = "pnlPlaylist"
        Me.pnlPlaylist.Size = New System.Drawing.Size(503, 349)
        Me.pnlPlaylist.TabIndex = 6
        '
        'btnPlaylistHistory
        '
        Me.btnPlaylistHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPlaylistHistory.ImageKey = "edit-history.png"
        Me.btnPlaylistHistory.ImageList = Me.ImageList1
        Me.btnPlaylistHistory.Location = New System.Drawing.Point(8, 319)
        Me.btnPlaylistHistory.Name = "btnPlaylistHistory"
        Me.btnPlaylistHistory.Size = New System.Drawing.Size(75, 24)
        Me.btnPlaylistHistory.TabIndex = 9
        Me.btnPlaylistHistory.Text = "History"
        Me.btnPlaylistHistory.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ttHelp.SetToolTip(Me.btnPlaylistHistory, "Show Previously Played Tracks")
        Me.btnPlaylistHistory.UseVisualStyleBackColor = True
        '
        'btnPlaylistClear
        '
        Me.btnPlaylistClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlaylistClear.ImageKey = "trash-empty-3-SMALL.png"
        Me.btnPlaylistClear.ImageList = Me.ImageList1
        Me.btnPlaylistClear.Location = New System.Drawing.Point(476, 294)
        Me.btnPlaylistClear.Name = "btnPlaylistClear"
        Me.btnPlaylistClear.Size = New System.Drawing.Size(25, 22)
        Me.btnPlaylistClear.TabIndex = 7
        Me.ttHelp.SetToolTip(Me.btnPlaylistClear, "Clear The Playlist")
        Me.btnPlaylistClear.UseVisualStyleBackColor = True
        '
        'btnPlaylistMoveToEnd
        '
        Me.btnPlaylistMoveToEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlaylistMoveToEnd.ImageKey = "arrowdown-2-SMALL.png"
        Me.btnPlaylistMoveToEnd.ImageList = Me.ImageList1
        Me.btnPlaylistMoveToEnd.Location = New System.Drawing.Point(476, 127)
        Me.btnPlaylistMoveToEnd.Name = "btnPlaylistMoveToEnd"
        Me.btnPlaylistMoveToEnd.Size = New System.Drawing.Size(25, 22)
        Me.btnPlaylistMoveToEnd.TabIndex = 6
        Me.ttHelp.SetToolTip(Me.btnPlaylistMoveToEnd, "Move Selected Track To Last")
        Me.btnPlaylistMoveToEnd.UseVisualStyleBackColor = True
        '
        'btnPlaylistMoveDown
        '
        Me.btnPlaylistMoveDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlaylistMoveDown.ImageKey = "arrow-down-2-SMALL.png"
        Me.btnPlaylistMoveDown.ImageList = Me.ImageList1
        Me.btnPlaylistMoveDown.Location = New System.Drawing.Point(476, 100)
        Me.btnPlaylistMoveDown.Name = "btnPlaylistMoveDown"
        Me.btnPlaylistMoveDown.Size = New System.Drawing.Size(25, 22)
        Me.btnPlaylistMoveDown.TabIndex = 5
        Me.ttHelp.SetToolTip(Me.btnPlaylistMoveDown, "Move Selected Track Down One")
        Me.btnPlaylistMoveDown.UseVisualStyleBackColor = True
        '
        'btnPlaylistRemoveItem
        '
        Me.btnPlaylistRemoveItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlaylistRemoveItem.ImageKey = "window-close-2-LARGE.png"
        Me.btnPlaylistRemoveItem.ImageList = Me.ImageList1
        Me.btnPlaylistRemoveItem.Location = New System.Drawing.Point(476, 76)
        Me.btnPlaylistRemoveItem.Name = "btnPlaylistRemoveItem"
        Me.btnPlaylistRemoveItem.Size = New System.Drawing.Size(25, 22)
        Me.btnPlaylistRemoveItem.TabIndex = 4
        Me.ttHelp.SetToolTip(Me.btnPlaylistRemoveItem, "Remove Selected Track")
        Me.btnPlaylistRemoveItem.UseVisualStyleBackColor = True
        '
        'btnPlaylistMoveUp
        '
        Me.btnPlaylistMoveUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlaylistMoveUp.ImageKey = "arrow-up-2-SMALL.png"
        Me.btnPlaylistMoveUp.ImageList = Me.ImageList1
        Me.btnPlaylistMoveUp.Location = New System.Drawing.Point(476, 51)
        Me.btnPlaylistMoveUp.Name = "btnPlaylistMoveUp"
        Me.btnPlaylistMoveUp.Size = New System.Drawing.Size(25, 22)
        Me.btnPlaylistMoveUp.TabIndex = 3
        Me.ttHelp.SetToolTip(Me.btnPlaylistMoveUp, "Move Selected Track Up One")
        Me.btnPlaylistMoveUp.UseVisualStyleBackColor = True
        '
        'btnPlaylistMoveToTop
        '
        Me.btnPlaylistMoveToTop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlaylistMoveToTop.ImageKey = "arrowup-2-SMALL.png"
        Me.btnPlaylistMoveToTop.ImageList = Me.ImageList1
        Me.btnPlaylistMoveToTop.Location = New System.Drawing.Point(476, 26)
        Me.btnPlaylistMoveToTop.Name = "btnPlaylistMoveToTop"
        Me.btnPlaylistMoveToTop.Size = New System.Drawing.Size(25, 22)
        Me.btnPlaylistMoveToTop.TabIndex = 2
        Me.ttHelp.SetToolTip(Me.btnPlaylistMoveToTop, "Move Selected Track To First")
        Me.btnPlaylistMoveToTop.UseVisualStyleBackColor = True
        '
        'lvPlayList
        '
        Me.lvPlayList.AllowDrop = True
        Me.lvPlayList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvPlayList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvPlayList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colPLSinger, Me.colPLSongName, Me.colPLArtist, Me.colPLKey, Me.colPLFileLocation, Me.colPLSongType})
        Me.lvPlayList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvPlayList.FullRowSelect = True
        Me.lvPlayList.GridLines = True
        Me.lvPlayList.HideSelection = False
        Me.lvPlayList.Location = New System.Drawing.Point(4, 18)
        Me.lvPlayList.Name = "lvPlayList"
        Me.lvPlayList.ShowGroups = False
        Me.lvPlayList.Size = New System.Drawing.Size(471, 299)
        Me.lvPlayList.TabIndex = 1
        Me.lvPlayList.UseCompatibleStateImageBehavior = False
        Me.lvPlayList.View = System.Windows.Forms.View.Details
        '
        'colPLSinger
        '
        Me.colPLSinger.Text = "Singer"
        Me.colPLSinger.Width = 100
        '
        'colPLSongName
        '
        Me.colPLSongName.Text = "Song Name"
        Me.colPLSongName.Width = 200
        '
        'colPLArtist
        '
        Me.colPLArtist.Text = "Artist"
        Me.colPLArtist.Width = 100
        '
        'colPLKey
        '
        Me.colPLKey.Text = "Key"
        Me.colPLKey.Width = 40
        '
        'colPLFileLocation
        '
        Me.colPLFileLocation.Text = "File Location"
        Me.colPLFileLocation.Width = 0
        '
        'colPLSongType
        '
        Me.colPLSongType.Width = 0
        '
        'lblPlaylist
        '
        Me.lblPlaylist.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblPlaylist.AutoSize = True
        Me.lblPlaylist.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPlaylist.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlaylist.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPlaylist.ImageKey = "view-media-playlist-2.png"
        Me.lblPlaylist.Location = New System.Drawing.Point(221, 0)
        Me.lblPlaylist.Name = "lblPlaylist"
        Me.lblPlaylist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPlaylist.Size = New System.Drawing.Size(60, 17)
        Me.lblPlaylist.TabIndex = 0
        Me.lblPlaylist.Text = "Playlist"
        Me.lblPlaylist.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlSoundboard
        '
        Me.pnlSoundboard.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pnlSoundboard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSoundboard.Controls.Add(Me.btnSB20)
        Me.pnlSoundboard.Controls.Add(Me.btnSB16)
        Me.pnlSoundboard.Controls.Add(Me.btnSB12)
        Me.pnlSoundboard.Controls.Add(Me.btnSB8)
        Me.pnlSoundboard.Controls.Add(Me.btnSB4)
        Me.pnlSoundboard.Controls.Add(Me.btnSB19)
        Me.pnlSoundboard.Controls.Add(Me.btnSB15)
        Me.pnlSoundboard.Controls.Add(Me.btnSB11)
        Me.pnlSoundboard.Controls.Add(Me.btnSB7)
        Me.pnlSoundboard.Controls.Add(Me.btnSB3)
        Me.pnlSoundboard.Controls.Add(Me.btnSB18)
        Me.pnlSoundboard.Controls.Add(Me.btnSB14)
        Me.pnlSoundboard.Controls.Add(Me.btnSB10)
        Me.pnlSoundboard.Controls.Add(Me.btnSB6)
        Me.pnlSoundboard.Controls.Add(Me.btnSB2)
        Me.pnlSoundboard.Controls.Add(Me.btnSB17)
        Me.pnlSoundboard.Controls.Add(Me.btnSB13)
        Me.pnlSoundboard.Controls.Add(Me.btnSB9)
        Me.pnlSoundboard.Controls.Add(Me.btnSB5)
        Me.pnlSoundboard.Controls.Add(Me.btnSB1)
        Me.pnlSoundboard.Controls.Add(Me.lblSoundboard)
        Me.pnlSoundboard.Location = New System.Drawing.Point(506, 32)
        Me.pnlSoundboard.Name = "pnlSoundboard"
        Me.pnlSoundboard.Size = New System.Drawing.Size(211, 141)
        Me.pnlSoundboard.TabIndex = 7
        '
        'btnSB20
        '
        Me.btnSB20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSB20.Location = New System.Drawing.Point(156, 91)
        Me.btnSB20.Name = "btnSB20"
        Me.btnSB20.Size = New System.Drawing.Size(36, 25)
        Me.btnSB20.TabIndex = 30
        Me.btnSB20.Text = "20"
        Me.btnSB20.UseVisualStyleBackColor = True
        '
        'btnSB16
        '
        Me.btnSB16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSB16.Location = New System.Drawing.Point(120, 91)
        Me.btnSB16.Name = "btnSB16"
        Me.btnSB16.Size = New System.Drawing.Size(36, 25)
        Me.btnSB16.TabIndex = 29
        Me.btnSB16.Text = "16"
        Me.btnSB16.UseVisualStyleBackColor = True
        '
        'btnSB12
        '
        Me.btnSB12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSB12.Location = New System.Drawing.Point(84, 91)
        Me.btnSB12.Name = "btnSB12"
        Me.btnSB12.Size = New System.Drawing.Size(36, 25)
        Me.btnSB12.TabIndex = 28
        Me.btnSB12.Text = "12"
        Me.btnSB12.UseVisualStyleBackColor = True
        '
        'btnSB8
        '
        Me.btnSB8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSB8.Location = New System.Drawing.Point(48, 91)
        Me.btnSB8.Name = "btnSB8"
        Me.btnSB8.Size = New System.Drawing.Size(36, 25)
        Me.btnSB8.TabIndex = 27
        Me.btnSB8.Text = "8"
        Me.btnSB8.UseVisualStyleBackColor = True
        '
        'btnSB4
        '
        Me.btnSB4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSB4.Location = New System.Drawing.Point(12, 91)
        Me.btnSB4.Name = "btnSB4"
        Me.btnSB4.Size = New System.Drawing.Size(36, 25)
        Me.btnSB4.TabIndex = 26
        Me.btnSB4.Text = "4"
        Me.btnSB4.UseVisualStyleBackColor = True
        '
        'btnSB19
        '
        Me.btnSB19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSB19.Location = New System.Drawing.Point(156, 67)
        Me.btnSB19.Name = "btnSB19"
        Me.btnSB19.Size = New System.Drawing.Size(36, 25)
        Me.btnSB19.TabIndex = 22
        Me.btnSB19.Text = "19"
        Me.btnSB19.UseVisualStyleBackColor = True
        '
        'btnSB15
        '
        Me.btnSB15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSB15.Location = New System.Drawing.Point(120, 67)
        Me.btnSB15.Name = "btnSB15"
        Me.btnSB15.Size = New System.Drawing.Size(36, 25)
        Me.btnSB15.TabIndex = 21
        Me.btnSB15.Text = "15"
        Me.btnSB15.UseVisualStyleBackColor = True
        '
        'btnSB11
        '
        Me.btnSB11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSB11.Location = New System.Drawing.Point(84, 67)
        Me.btnSB11.Name = "btnSB11"
        Me.btnSB11.Size = New System.Drawing.Size(36, 25)
        Me.btnSB11.TabIndex = 20
        Me.btnSB11.Text = "11"
        Me.btnSB11.UseVisualStyleBackColor = True
        '
        'btnSB7
        '
        Me.btnSB7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSB7.Location = New System.Drawing.Point(48, 67)
        Me.btnSB7.Name = "btnSB7"
        Me.btnSB7.Size = New System.Drawing.Size(36, 25)
        Me.btnSB7.TabIndex = 19
        Me.btnSB7.Text = "7"
        Me.btnSB7.UseVisualStyleBackColor = True
        '
        'btnSB3
        '
        Me.btnSB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSB3.Location = New System.Drawing.Point(12, 67)
        Me.btnSB3.Name = "btnSB3"
        Me.btnSB3.Size = New System.Drawing.Size(36, 25)
        Me.btnSB3.TabIndex = 18
        Me.btnSB3.Text = "3"
        Me.btnSB3.UseVisualStyleBackColor = True
        '
        'btnSB18
        '
        Me.btnSB18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSB18.Location = New System.Drawing.Point(156, 43)
        Me.btnSB18.Name = "btnSB18"
        Me.btnSB18.Size = New System.Drawing.Size(36, 25)
        Me.btnSB18.TabIndex = 14
        Me.btnSB18.Text = "18"
        Me.btnSB18.UseVisualStyleBackColor = True
        '
        'btnSB14
        '
        Me.btnSB14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSB14.Location = New System.Drawing.Point(120, 43)
        Me.btnSB14.Name = "btnSB14"
        Me.btnSB14.Size = New System.Drawing.Size(36, 25)
        Me.btnSB14.TabIndex = 13
        Me.btnSB14.Text = "14"
        Me.btnSB14.UseVisualStyleBackColor = True
        '
        'btnSB10
        '
        Me.btnSB10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSB10.Location = New System.Drawing.Point(84, 43)
        Me.btnSB10.Name = "btnSB10"
        Me.btnSB10.Size = New System.Drawing.Size(36, 25)
        Me.btnSB10.TabIndex = 12
        Me.btnSB10.Text = "10"
        Me.btnSB10.UseVisualStyleBackColor = True
        '
        'btnSB6
        '
        Me.btnSB6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSB6.Location = New System.Drawing.Point(48, 43)
        Me.btnSB6.Name = "btnSB6"
        Me.btnSB6.Size = New System.Drawing.Size(36, 25)
        Me.btnSB6.TabIndex = 11
        Me.btnSB6.Text = "6"
        Me.btnSB6.UseVisualStyleBackColor = True
        '
        'btnSB2
        '
        Me.btnSB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSB2.Location = New System.Drawing.Point(12, 43)
        Me.btnSB2.Name = "btnSB2"
        Me.btnSB2.Size = New System.Drawing.Size(36, 25)
        Me.btnSB2.TabIndex = 10
        Me.btnSB2.Text = "2"
        Me.btnSB2.UseVisualStyleBackColor = True
        '
        'btnSB17
        '
        Me.btnSB17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSB17.Location = New System.Drawing.Point(156, 19)
        Me.btnSB17.Name = "btnSB17"
        Me.btnSB17.Size = New System.Drawing.Size(36, 25)
        Me.btnSB17.TabIndex = 6
        Me.btnSB17.Text = "17"
        Me.btnSB17.UseVisualStyleBackColor = True
        '
        'btnSB13
        '
        Me.btnSB13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSB13.Location = New System.Drawing.Point(120, 19)
        Me.btnSB13.Name = "btnSB13"
        Me.btnSB13.Size = New System.Drawing.Size(36, 25)
        Me.btnSB13.TabIndex = 5
        Me.btnSB13.Text = "13"
        Me.btnSB13.UseVisualStyleBackColor = True
        '
        'btnSB9
        '
        Me.btnSB9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSB9.Location = New System.Drawing.Point(84, 19)
        Me.btnSB9.Name = "btnSB9"
        Me.btnSB9.Size = New System.Drawing.Size(36, 25)
        Me.btnSB9.TabIndex = 4
        Me.btnSB9.Text = "9"
        Me.btnSB9.UseVisualStyleBackColor = True
        '
        'btnSB5
        '
        Me.btnSB5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSB5.Location = New System.Drawing.Point(48, 19)
        Me.btnSB5.Name = "btnSB5"
        Me.btnSB5.Size = New System.Drawing.Size(36, 25)
        Me.btnSB5.TabIndex = 3
        Me.btnSB5.Text = "5"
        Me.btnSB5.UseVisualStyleBackColor = True
        '
        'btnSB1
        '
        Me.btnSB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSB1.Location = New System.Drawing.Point(12, 19)
        Me.btnSB1.Name = "btnSB1"
        Me.btnSB1.Size = New System.Drawing.Size(36, 25)
        Me.btnSB1.TabIndex = 2
        Me.btnSB1.Text = "1"
        Me.btnSB1.UseVisualStyleBackColor = True
        '
        'lblSoundboard
        '
        Me.lblSoundboard.AutoSize = True
        Me.lblSoundboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundboard.Location = New System.Drawing.Point(58, 1)
        Me.lblSoundboard.Name = "lblSoundboard"
        Me.lblSoundboard.Size = New System.Drawing.Size(85, 15)
        Me.lblSoundboard.TabIndex = 1
        Me.lblSoundboard.Text = "Soundboard"
        Me.lblSoundboard.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlPreview
        '
        Me.pnlPreview.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlPreview.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pnlPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPreview.Controls.Add(Me.lblFrameRate)
        Me.pnlPreview.Controls.Add(Me.lblPreviewTitle)
        Me.pnlPreview.Controls.Add(Me.pbPreview)
        Me.pnlPreview.Location = New System.Drawing.Point(733, 32)
        Me.pnlPreview.Name = "pnlPreview"
        Me.pnlPreview.Size = New System.Drawing.Size(228, 141)
        Me.pnlPreview.TabIndex = 8
        '
        'lblFrameRate
        '
        Me.lblFrameRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFrameRate.AutoSize = True
        Me.lblFrameRate.Location = New System.Drawing.Point(171, 123)
        Me.lblFrameRate.Name = "lblFrameRate"
        Me.lblFrameRate.Size = New System.Drawing.Size(45, 13)
        Me.lblFrameRate.TabIndex = 3
        Me.lblFrameRate.Text = "FPS: 10"
        Me.lblFrameRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblFrameRate.Visible = False
        '
        'lblPreviewTitle
        '
        Me.lblPreviewTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPreviewTitle.AutoSize = True
        Me.lblPreviewTitle.Location = New System.Drawing.Point(88, 4)
        Me.lblPreviewTitle.Name = "lblPreviewTitle"
        Me.lblPreviewTitle.Size = New System.Drawing.Size(56, 13)
        Me.lblPreviewTitle.TabIndex = 2
        Me.lblPreviewTitle.Text = "CDG View"
        '
        'pbPreview
        '
        Me.pbPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbPreview.BackColor = System.Drawing.Color.Black
        Me.pbPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pbPreview.ContextMenuStrip = Me.cmPreview
        Me.pbPreview.Location = New System.Drawing.Point(-1, -1)
        Me.pbPreview.Name = "pbPreview"
        Me.pbPreview.Size = New System.Drawing.Size(227, 141)
        Me.pbPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbPreview.TabIndex = 1
        Me.pbPreview.TabStop = False
        '
        'cmPreview
        '
        Me.cmPreview.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiShowCDGView, Me.tsmiFrameRate})
        Me.cmPreview.Name = "cmPreview"
        Me.cmPreview.Size = New System.Drawing.Size(175, 70)
        '
        'tsmiShowCDGView
        '
        Me.tsmiShowCDGView.Name = "tsmiShowCDGView"
        Me.tsmiShowCDGView.Size = New System.Drawing.Size(174, 22)
        Me.tsmiShowCDGView.Text = "Show CDG Preview"
        '
        'tsmiFrameRate
        '
        Me.tsmiFrameRate.Name = "tsmiFrameRate"
        Me.tsmiFrameRate.Size = New System.Drawing.Size(174, 22)
        Me.tsmiFrameRate.Text = "Show Frame Rate"
        '
        'pnlConfigure
        '
        Me.pnlConfigure.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlConfigure.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pnlConfigure.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlConfigure.Controls.Add(Me.lblSiteLink)
        Me.pnlConfigure.Controls.Add(Me.btnAbout)
        Me.pnlConfigure.Controls.Add(Me.btnHelp)
        Me.pnlConfigure.Controls.Add(Me.btnConfigure)
        Me.pnlConfigure.Location = New System.Drawing.Point(506, 2)
        Me.pnlConfigure.Name = "pnlConfigure"
        Me.pnlConfigure.Size = New System.Drawing.Size(475, 29)
        Me.pnlConfigure.TabIndex = 9
        '
        'lblSiteLink
        '
        Me.lblSiteLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSiteLink.AutoSize = True
        Me.lblSiteLink.Location = New System.Drawing.Point(307, 7)
        Me.lblSiteLink.Name = "lblSiteLink"
        Me.lblSiteLink.Size = New System.Drawing.Size(149, 13)
        Me.lblSiteLink.TabIndex = 12
        Me.lblSiteLink.TabStop = True
        Me.lblSiteLink.Text = "product-homepage.example"
        Me.ttHelp.SetToolTip(Me.lblSiteLink, "Product Homepage")
        '
        'btnAbout
        '
        Me.btnAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAbout.ImageKey = "emblem-help.png"
        Me.btnAbout.ImageList = Me.ImageList1
        Me.btnAbout.Location = New System.Drawing.Point(170, 2)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(67, 23)
        Me.btnAbout.TabIndex = 11
        Me.btnAbout.Text = "About"
        Me.btnAbout.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAbout.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.ImageKey = "emblem-question.png"
        Me.btnHelp.ImageList = Me.ImageList1
        Me.btnHelp.Location = New System.Drawing.Point(92, 2)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(67, 23)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.Text = "Help"
        Me.btnHelp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnConfigure
        '
        Me.btnConfigure.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnConfigure.ImageKey = "system-run-6.png"
        Me.btnConfigure.ImageList = Me.ImageList1
        Me.btnConfigure.Location = New System.Drawing.Point(14, 2)
        Me.btnConfigure.Name = "btnConfigure"
        Me.btnConfigure.Size = New System.Drawing.Size(67, 23)
        Me.btnConfigure.TabIndex = 9
        Me.btnConfigure.Text = "Options"
        Me.btnConfigure.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConfigure.UseVisualStyleBackColor = True
        '
        'ttSoundBoard
        '
        Me.ttSoundBoard.AutomaticDelay = 100
        '
        'Timer1
        '
        Me.Timer1.Interval = 600000
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(984, 566)
        Me.Controls.Add(Me.pnlConfigure)
        Me.Controls.Add(Me.pnlPreview)
        Me.Controls.Add(Me.pnlSoundboard)
        Me.Controls.Add(Me.pnlPlaylist)
        Me.Controls.Add(Me.pnlPlayer)
        Me.Controls.Add(Me.pnlSearch)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1000, 602)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SimpleKaraoke Player"
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlSearch.PerformLayout()
        Me.pnlPlayer.ResumeLayout(False)
        Me.pnlPlayer.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.tbrPlayerSongPosition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPlayerScreen.ResumeLayout(False)
        Me.pnlPlayerScreen.PerformLayout()
        CType(Me.pbVolDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbKeyDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbVolUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbKeyUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDivider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPlaylist.ResumeLayout(False)
        Me.pnlPlaylist.PerformLayout()
        Me.pnlSoundboard.ResumeLayout(False)
        Me.pnlSoundboard.PerformLayout()
        Me.pnlPreview.ResumeLayout(False)
        Me.pnlPreview.PerformLayout()
        CType(Me.pbPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmPreview.ResumeLayout(False)
        Me.pnlConfigure.ResumeLayout(False)
        Me.pnlConfigure.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
