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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.tcTabs = New System.Windows.Forms.TabControl
        Me.tpDatabase = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnDBRestore = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnDBBackup = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnDBExport = New System.Windows.Forms.Button
        Me.btnDBPurge = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.tpSoundboard = New System.Windows.Forms.TabPage
        Me.btnSBAdd = New System.Windows.Forms.Button
        Me.btnSBRemove = New System.Windows.Forms.Button
        Me.cbSBEnable = New System.Windows.Forms.CheckBox
        Me.btnSBEdit = New System.Windows.Forms.Button
        Me.lvSoundList = New System.Windows.Forms.ListView
        Me.colSBNum = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colSBDescription = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.colSBFile = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Label2 = New System.Windows.Forms.Label
        Me.tpPartyScreen = New System.Windows.Forms.TabPage
        Me.btnRemoveBG = New System.Windows.Forms.Button
        Me.btnAddBG = New System.Windows.Forms.Button
        Me.btnRemoveMusic = New System.Windows.Forms.Button
        Me.btnAddMusic = New System.Windows.Forms.Button
        Me.btnMsgColor = New System.Windows.Forms.Button
        Me.btnSongColor = New System.Windows.Forms.Button
        Me.btnSingerColor = New System.Windows.Forms.Button
        Me.btnMsgFont = New System.Windows.Forms.Button
        Me.btnSongFont = New System.Windows.Forms.Button
        Me.btnSingerFont = New System.Windows.Forms.Button
        Me.cbIntermissionRandomMusic = New System.Windows.Forms.CheckBox
        Me.cbIntermissionRandomImage = New System.Windows.Forms.CheckBox
        Me.cbIntermissionPlayMusic = New System.Windows.Forms.CheckBox
        Me.cbIntermissionDisplayMsg = New System.Windows.Forms.CheckBox
        Me.cbIntermissionShowBG = New System.Windows.Forms.CheckBox
        Me.txtIntermissionDisplayMsg = New System.Windows.Forms.TextBox
        Me.lvIntermissionBG = New System.Windows.Forms.ListView
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.cbIntermissionShowSong = New System.Windows.Forms.CheckBox
        Me.cbIntermissionShowSinger = New System.Windows.Forms.CheckBox
        Me.cbShowIntermission = New System.Windows.Forms.CheckBox
        Me.lvIntermissionMusic = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.tpPlayer = New System.Windows.Forms.TabPage
        Me.cbCDGFullScreen = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbCDGDefaultScreen = New System.Windows.Forms.ComboBox
        Me.cbCDGOnTop = New System.Windows.Forms.CheckBox
        Me.cbResetCDGWindow = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.fdgFontSelect = New System.Windows.Forms.FontDialog
        Me.cdgColorSelect = New System.Windows.Forms.ColorDialog
        Me.dlgSelectSoundFile = New System.Windows.Forms.OpenFileDialog
        Me.dlgSelectBGImage = New System.Windows.Forms.OpenFileDialog
        Me.dlgSaveDB = New System.Windows.Forms.SaveFileDialog
        Me.dlgSaveCSV = New System.Windows.Forms.SaveFileDialog
        Me.dlgRestore = New System.Windows.Forms.OpenFileDialog
        Me.tcTabs.SuspendLayout()
        Me.tpDatabase.SuspendLayout()
        Me.tpSoundboard.SuspendLayout()
        Me.tpPartyScreen.SuspendLayout()
        Me.tpPlayer.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcTabs
        '
        Me.tcTabs.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tcTabs.Controls.Add(Me.tpDatabase)
        Me.tcTabs.Controls.Add(Me.tpSoundboard)
        Me.tcTabs.Controls.Add(Me.tpPartyScreen)
        Me.tcTabs.Controls.Add(Me.tpPlayer)
        Me.tcTabs.Location = New System.Drawing.Point(2, 6)
        Me.tcTabs.Name = "tcTabs"
        Me.tcTabs.SelectedIndex = 0
        Me.tcTabs.Size = New System.Drawing.Size(670, 476)
        Me.tcTabs.TabIndex = 1
        '
        'tpDatabase
        '
        Me.tpDatabase.Controls.Add(Me.Label5)
        Me.tpDatabase.Controls.Add(Me.btnDBRestore)
        Me.tpDatabase.Controls.Add(Me.Label3)
        Me.tpDatabase.Controls.Add(Me.btnDBBackup)
        Me.tpDatabase.Controls.Add(Me.Label1)
        Me.tpDatabase.Controls.Add(Me.btnDBExport)
        Me.tpDatabase.Controls.Add(Me.btnDBPurge)
        Me.tpDatabase.Controls.Add(Me.Label4)
        Me.tpDatabase.Location = New System.Drawing.Point(4, 25)
        Me.tpDatabase.Name = "tpDatabase"
        Me.tpDatabase.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDatabase.Size = New System.Drawing.Size(662, 447)
        Me.tpDatabase.TabIndex = 1
        Me.tpDatabase.Text = "Database"
        Me.tpDatabase.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(40, 193)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(159, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Restore Database From Backup"
        '
        'btnDBRestore
        '
        Me.btnDBRestore.Location = New System.Drawing.Point(203, 188)
        Me.btnDBRestore.Name = "btnDBRestore"
        Me.btnDBRestore.Size = New System.Drawing.Size(75, 23)
        Me.btnDBRestore.TabIndex = 6
        Me.btnDBRestore.Text = "Restore"
        Me.btnDBRestore.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(40, 121)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Backup Database"
        '
        'btnDBBackup
        '
        Me.btnDBBackup.Location = New System.Drawing.Point(203, 116)
        Me.btnDBBackup.Name = "btnDBBackup"
        Me.btnDBBackup.Size = New System.Drawing.Size(75, 23)
        Me.btnDBBackup.TabIndex = 4
        Me.btnDBBackup.Text = "Backup"
        Me.btnDBBackup.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(40, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Export Song List To CSV"
        '
        'btnDBExport
        '
        Me.btnDBExport.Location = New System.Drawing.Point(203, 47)
        Me.btnDBExport.Name = "btnDBExport"
        Me.btnDBExport.Size = New System.Drawing.Size(75, 23)
        Me.btnDBExport.TabIndex = 2
        Me.btnDBExport.Text = "Export"
        Me.btnDBExport.UseVisualStyleBackColor = True
        '
        'btnDBPurge
        '
        Me.btnDBPurge.Location = New System.Drawing.Point(203, 259)
        Me.btnDBPurge.Name = "btnDBPurge"
        Me.btnDBPurge.Size = New System.Drawing.Size(75, 23)
        Me.btnDBPurge.TabIndex = 1
        Me.btnDBPurge.Text = "Clear"
        Me.btnDBPurge.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(40, 264)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Clear All Imported Songs: "
        '
        'tpSoundboard
        '
        Me.tpSoundboard.Controls.Add(Me.btnSBAdd)
        Me.tpSoundboard.Controls.Add(Me.btnSBRemove)
        Me.tpSoundboard.Controls.Add(Me.cbSBEnable)
        Me.tpSoundboard.Controls.Add(Me.btnSBEdit)
        Me.tpSoundboard.Controls.Add(Me.lvSoundList)
        Me.tpSoundboard.Controls.Add(Me.Label2)
        Me.tpSoundboard.Location = New System.Drawing.Point(4, 25)
        Me.tpSoundboard.Name = "tpSoundboard"
        Me.tpSoundboard.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSoundboard.Size = New System.Drawing.Size(662, 447)
        Me.tpSoundboard.TabIndex = 2
        Me.tpSoundboard.Text = "Soundboard"
        Me.tpSoundboard.UseVisualStyleBackColor = True
        '
        'btnSBAdd
        '
        Me.btnSBAdd.Location = New System.Drawing.Point(485, 407)
        Me.btnSBAdd.Name = "btnSBAdd"
        Me.btnSBAdd.Size = New System.Drawing.Size(53, 23)
        Me.btnSBAdd.TabIndex = 6
        Me.btnSBAdd.Text = "Add"
        Me.btnSBAdd.UseVisualStyleBackColor = True
        '
        'btnSBRemove
        '
        Me.btnSBRemove.Location = New System.Drawing.Point(603, 407)
        Me.btnSBRemove.Name = "btnSBRemove"
        Me.btnSBRemove.Size = New System.Drawing.Size(53, 23)
        Me.btnSBRemove.TabIndex = 5
        Me.btnSBRemove.Text = "Delete"
        Me.btnSBRemove.UseVisualStyleBackColor = True
        '
        'cbSBEnable
        '
        Me.cbSBEnable.AutoSize = True
        Me.cbSBEnable.Location = New System.Drawing.Point(24, 12)
        Me.cbSBEnable.Name = "cbSBEnable"
        Me.cbSBEnable.Size = New System.Drawing.Size(120, 17)
        Me.cbSBEnable.TabIndex = 4
        Me.cbSBEnable.Text = "Enable Soundboard"
        Me.cbSBEnable.UseVisualStyleBackColor = True
        '
        'btnSBEdit
        '
        Me.btnSBEdit.Location = New System.Drawing.Point(544, 407)
        Me.btnSBEdit.Name = "btnSBEdit"
        Me.btnSBEdit.Size = New System.Drawing.Size(53, 23)
        Me.btnSBEdit.TabIndex = 3
        Me.btnSBEdit.Text = "Edit"
        Me.btnSBEdit.UseVisualStyleBackColor = True
        '
        'lvSoundList
        '
        Me.lvSoundList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvSoundList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvSoundList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colSBNum, Me.colSBDescription, Me.colSBFile})
        Me.lvSoundList.FullRowSelect = True
        Me.lvSoundList.GridLines = True
        Me.lvSoundList.HideSelection = False
        Me.lvSoundList.Location = New System.Drawing.Point(24, 66)
        Me.lvSoundList.Name = "lvSoundList"
        Me.lvSoundList.ShowGroups = False
        Me.lvSoundList.Size = New System.Drawing.Size(632, 335)
        Me.lvSoundList.TabIndex = 2
        Me.lvSoundList.UseCompatibleStateImageBehavior = False
        Me.lvSoundList.View = System.Windows.Forms.View.Details
        '
        'colSBNum
        '
        Me.colSBNum.Text = "Number"
        Me.colSBNum.Width = 70
        '
        'colSBDescription
        '
        Me.colSBDescription.Text = "Description"
        Me.colSBDescription.Width = 200
        '
        'colSBFile
        '
        Me.colSBFile.Text = "File To Play"
        Me.colSBFile.Width = 220
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(21, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(154, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Soundboard Configuration"
        '
        'tpPartyScreen
        '
        Me.tpPartyScreen.Controls.Add(Me.btnRemoveBG)
        Me.tpPartyScreen.Controls.Add(Me.btnAddBG)
        Me.tpPartyScreen.Controls.Add(Me.btnRemoveMusic)
        Me.tpPartyScreen.Controls.Add(Me.btnAddMusic)
        Me.tpPartyScreen.Controls.Add(Me.btnMsgColor)
        Me.tpPartyScreen.Controls.Add(Me.btnSongColor)
        Me.tpPartyScreen.Controls.Add(Me.btnSingerColor)
        Me.tpPartyScreen.Controls.Add(Me.btnMsgFont)
        Me.tpPartyScreen.Controls.Add(Me.btnSongFont)
        Me.tpPartyScreen.Controls.Add(Me.btnSingerFont)
        Me.tpPartyScreen.Controls.Add(Me.cbIntermissionRandomMusic)
        Me.tpPartyScreen.Controls.Add(Me.cbIntermissionRandomImage)
        Me.tpPartyScreen.Controls.Add(Me.cbIntermissionPlayMusic)
        Me.tpPartyScreen.Controls.Add(Me.cbIntermissionDisplayMsg)
        Me.tpPartyScreen.Controls.Add(Me.cbIntermissionShowBG)
        Me.tpPartyScreen.Controls.Add(Me.txtIntermissionDisplayMsg)
        Me.tpPartyScreen.Controls.Add(Me.lvIntermissionBG)
        Me.tpPartyScreen.Controls.Add(Me.cbIntermissionShowSong)
        Me.tpPartyScreen.Controls.Add(Me.cbIntermissionShowSinger)
        Me.tpPartyScreen.Controls.Add(Me.cbShowIntermission)
        Me.tpPartyScreen.Controls.Add(Me.lvIntermissionMusic)
        Me.tpPartyScreen.Location = New System.Drawing.Point(4, 25)
        Me.tpPartyScreen.Name = "tpPartyScreen"
        Me.tpPartyScreen.Padding = New System.Windows.Forms.Padding(3)
        Me.tpPartyScreen.Size = New System.Drawing.Size(662, 447)
        Me.tpPartyScreen.TabIndex = 3
        Me.tpPartyScreen.Text = "Intermission"
        Me.tpPartyScreen.UseVisualStyleBackColor = True
        '
        'btnRemoveBG
        '
        Me.btnRemoveBG.Location = New System.Drawing.Point(595, 424)
        Me.btnRemoveBG.Name = "btnRemoveBG"
        Me.btnRemoveBG.Size = New System.Drawing.Size(55, 20)
        Me.btnRemoveBG.TabIndex = 31
        Me.btnRemoveBG.Text = "Remove"
        Me.btnRemoveBG.UseVisualStyleBackColor = True
        '
        'btnAddBG
        '
        Me.btnAddBG.Location = New System.Drawing.Point(540, 424)
        Me.btnAddBG.Name = "btnAddBG"
        Me.btnAddBG.Size = New System.Drawing.Size(55, 20)
        Me.btnAddBG.TabIndex = 30
        Me.btnAddBG.Text = "Add"
        Me.btnAddBG.UseVisualStyleBackColor = True
        '
        'btnRemoveMusic
        '
        Me.btnRemoveMusic.Location = New System.Drawing.Point(270, 424)
        Me.btnRemoveMusic.Name = "btnRemoveMusic"
        Me.btnRemoveMusic.Size = New System.Drawing.Size(55, 20)
        Me.btnRemoveMusic.TabIndex = 29
        Me.btnRemoveMusic.Text = "Remove"
        Me.btnRemoveMusic.UseVisualStyleBackColor = True
        '
        'btnAddMusic
        '
        Me.btnAddMusic.Location = New System.Drawing.Point(215, 424)
        Me.btnAddMusic.Name = "btnAddMusic"
        Me.btnAddMusic.Size = New System.Drawing.Size(55, 20)
        Me.btnAddMusic.TabIndex = 28
        Me.btnAddMusic.Text = "Add"
        Me.btnAddMusic.UseVisualStyleBackColor = True
        '
        'btnMsgColor
        '
        Me.btnMsgColor.Location = New System.Drawing.Point(241, 54)
        Me.btnMsgColor.Name = "btnMsgColor"
        Me.btnMsgColor.Size = New System.Drawing.Size(39, 21)
        Me.btnMsgColor.TabIndex = 27
        Me.btnMsgColor.Text = "Color"
        Me.btnMsgColor.UseVisualStyleBackColor = True
        '
        'btnSongColor
        '
        Me.btnSongColor.Location = New System.Drawing.Point(70, 98)
        Me.btnSongColor.Name = "btnSongColor"
        Me.btnSongColor.Size = New System.Drawing.Size(39, 21)
        Me.btnSongColor.TabIndex = 26
        Me.btnSongColor.Text = "Color"
        Me.btnSongColor.UseVisualStyleBackColor = True
        '
        'btnSingerColor
        '
        Me.btnSingerColor.Location = New System.Drawing.Point(70, 54)
        Me.btnSingerColor.Name = "btnSingerColor"
        Me.btnSingerColor.Size = New System.Drawing.Size(39, 21)
        Me.btnSingerColor.TabIndex = 25
        Me.btnSingerColor.Text = "Color"
        Me.btnSingerColor.UseVisualStyleBackColor = True
        '
        'btnMsgFont
        '
        Me.btnMsgFont.Location = New System.Drawing.Point(201, 54)
        Me.btnMsgFont.Name = "btnMsgFont"
        Me.btnMsgFont.Size = New System.Drawing.Size(36, 21)
        Me.btnMsgFont.TabIndex = 24
        Me.btnMsgFont.Text = "Font"
        Me.btnMsgFont.UseVisualStyleBackColor = True
        '
        'btnSongFont
        '
        Me.btnSongFont.Location = New System.Drawing.Point(30, 98)
        Me.btnSongFont.Name = "btnSongFont"
        Me.btnSongFont.Size = New System.Drawing.Size(36, 21)
        Me.btnSongFont.TabIndex = 23
        Me.btnSongFont.Text = "Font"
        Me.btnSongFont.UseVisualStyleBackColor = True
        '
        'btnSingerFont
        '
        Me.btnSingerFont.Location = New System.Drawing.Point(30, 54)
        Me.btnSingerFont.Name = "btnSingerFont"
        Me.btnSingerFont.Size = New System.Drawing.Size(36, 21)
        Me.btnSingerFont.TabIndex = 22
        Me.btnSingerFont.Text = "Font"
        Me.btnSingerFont.UseVisualStyleBackColor = True
        '
        'cbIntermissionRandomMusic
        '
        Me.cbIntermissionRandomMusic.AutoSize = True
        Me.cbIntermissionRandomMusic.Location = New System.Drawing.Point(19, 424)
        Me.cbIntermissionRandomMusic.Name = "cbIntermissionRandomMusic"
        Me.cbIntermissionRandomMusic.Size = New System.Drawing.Size(110, 17)
        Me.cbIntermissionRandomMusic.TabIndex = 21
        Me.cbIntermissionRandomMusic.Text = "Randomize Music"
        Me.cbIntermissionRandomMusic.UseVisualStyleBackColor = True
        '
        'cbIntermissionRandomImage
        '
        Me.cbIntermissionRandomImage.AutoSize = True
        Me.cbIntermissionRandomImage.Location = New System.Drawing.Point(347, 424)
        Me.cbIntermissionRandomImage.Name = "cbIntermissionRandomImage"
        Me.cbIntermissionRandomImage.Size = New System.Drawing.Size(116, 17)
        Me.cbIntermissionRandomImage.TabIndex = 20
        Me.cbIntermissionRandomImage.Text = "Randomize Images"
        Me.cbIntermissionRandomImage.UseVisualStyleBackColor = True
        '
        'cbIntermissionPlayMusic
        '
        Me.cbIntermissionPlayMusic.AutoSize = True
        Me.cbIntermissionPlayMusic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbIntermissionPlayMusic.Location = New System.Drawing.Point(15, 148)
        Me.cbIntermissionPlayMusic.Name = "cbIntermissionPlayMusic"
        Me.cbIntermissionPlayMusic.Size = New System.Drawing.Size(135, 17)
        Me.cbIntermissionPlayMusic.TabIndex = 19
        Me.cbIntermissionPlayMusic.Text = "Play Intermission Music"
        Me.cbIntermissionPlayMusic.UseVisualStyleBackColor = True
        '
        'cbIntermissionDisplayMsg
        '
        Me.cbIntermissionDisplayMsg.AutoSize = True
        Me.cbIntermissionDisplayMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbIntermissionDisplayMsg.Location = New System.Drawing.Point(182, 38)
        Me.cbIntermissionDisplayMsg.Name = "cbIntermissionDisplayMsg"
        Me.cbIntermissionDisplayMsg.Size = New System.Drawing.Size(137, 17)
        Me.cbIntermissionDisplayMsg.TabIndex = 18
        Me.cbIntermissionDisplayMsg.Text = "Show Custom Message"
        Me.cbIntermissionDisplayMsg.UseVisualStyleBackColor = True
        '
        'cbIntermissionShowBG
        '
        Me.cbIntermissionShowBG.AutoSize = True
        Me.cbIntermissionShowBG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbIntermissionShowBG.Location = New System.Drawing.Point(343, 148)
        Me.cbIntermissionShowBG.Name = "cbIntermissionShowBG"
        Me.cbIntermissionShowBG.Size = New System.Drawing.Size(209, 17)
        Me.cbIntermissionShowBG.TabIndex = 17
        Me.cbIntermissionShowBG.Text = "Show Intermission Background Images"
        Me.cbIntermissionShowBG.UseVisualStyleBackColor = True
        '
        'txtIntermissionDisplayMsg
        '
        Me.txtIntermissionDisplayMsg.Location = New System.Drawing.Point(325, 36)
        Me.txtIntermissionDisplayMsg.Multiline = True
        Me.txtIntermissionDisplayMsg.Name = "txtIntermissionDisplayMsg"
        Me.txtIntermissionDisplayMsg.Size = New System.Drawing.Size(328, 81)
        Me.txtIntermissionDisplayMsg.TabIndex = 16
        '
        'lvIntermissionBG
        '
        Me.lvIntermissionBG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvIntermissionBG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvIntermissionBG.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader6})
        Me.lvIntermissionBG.FullRowSelect = True
        Me.lvIntermissionBG.GridLines = True
        Me.lvIntermissionBG.HideSelection = False
        Me.lvIntermissionBG.Location = New System.Drawing.Point(343, 171)
        Me.lvIntermissionBG.Name = "lvIntermissionBG"
        Me.lvIntermissionBG.ShowGroups = False
        Me.lvIntermissionBG.Size = New System.Drawing.Size(310, 251)
        Me.lvIntermissionBG.TabIndex = 13
        Me.lvIntermissionBG.UseCompatibleStateImageBehavior = False
        Me.lvIntermissionBG.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Number"
        Me.ColumnHeader4.Width = 70
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Image File"
        Me.ColumnHeader6.Width = 220
        '
        'cbIntermissionShowSong
        '
        Me.cbIntermissionShowSong.AutoSize = True
        Me.cbIntermissionShowSong.Location = New System.Drawing.Point(10, 81)
        Me.cbIntermissionShowSong.Name = "cbIntermissionShowSong"
        Me.cbIntermissionShowSong.Size = New System.Drawing.Size(106, 17)
        Me.cbIntermissionShowSong.TabIndex = 12
        Me.cbIntermissionShowSong.Text = "Show Next Song"
        Me.cbIntermissionShowSong.UseVisualStyleBackColor = True
        '
        'cbIntermissionShowSinger
        '
        Me.cbIntermissionShowSinger.AutoSize = True
        Me.cbIntermissionShowSinger.Location = New System.Drawing.Point(10, 38)
        Me.cbIntermissionShowSinger.Name = "cbIntermissionShowSinger"
        Me.cbIntermissionShowSinger.Size = New System.Drawing.Size(111, 17)
        Me.cbIntermissionShowSinger.TabIndex = 11
        Me.cbIntermissionShowSinger.Text = "Show Next Singer"
        Me.cbIntermissionShowSinger.UseVisualStyleBackColor = True
        '
        'cbShowIntermission
        '
        Me.cbShowIntermission.AutoSize = True
        Me.cbShowIntermission.Location = New System.Drawing.Point(10, 6)
        Me.cbShowIntermission.Name = "cbShowIntermission"
        Me.cbShowIntermission.Size = New System.Drawing.Size(159, 17)
        Me.cbShowIntermission.TabIndex = 8
        Me.cbShowIntermission.Text = "Enable Intermission Window"
        Me.cbShowIntermission.UseVisualStyleBackColor = True
        '
        'lvIntermissionMusic
        '
        Me.lvIntermissionMusic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvIntermissionMusic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvIntermissionMusic.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3})
        Me.lvIntermissionMusic.FullRowSelect = True
        Me.lvIntermissionMusic.GridLines = True
        Me.lvIntermissionMusic.HideSelection = False
        Me.lvIntermissionMusic.Location = New System.Drawing.Point(15, 171)
        Me.lvIntermissionMusic.Name = "lvIntermissionMusic"
        Me.lvIntermissionMusic.ShowGroups = False
        Me.lvIntermissionMusic.Size = New System.Drawing.Size(312, 251)
        Me.lvIntermissionMusic.TabIndex = 6
        Me.lvIntermissionMusic.UseCompatibleStateImageBehavior = False
        Me.lvIntermissionMusic.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Number"
        Me.ColumnHeader1.Width = 70
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "File To Play"
        Me.ColumnHeader3.Width = 220
        '
        'tpPlayer
        '
        Me.tpPlayer.Controls.Add(Me.cbCDGFullScreen)
        Me.tpPlayer.Controls.Add(Me.Label6)
        Me.tpPlayer.Controls.Add(Me.cmbCDGDefaultScreen)
        Me.tpPlayer.Controls.Add(Me.cbCDGOnTop)
        Me.tpPlayer.Controls.Add(Me.cbResetCDGWindow)
        Me.tpPlayer.Location = New System.Drawing.Point(4, 25)
        Me.tpPlayer.Name = "tpPlayer"
        Me.tpPlayer.Size = New System.Drawing.Size(662, 447)
        Me.tpPlayer.TabIndex = 4
        Me.tpPlayer.Text = "CDG Window"
        Me.tpPlayer.UseVisualStyleBackColor = True
        '
        'cbCDGFullScreen
        '
        Me.cbCDGFullScreen.AutoSize = True
        Me.cbCDGFullScreen.Location = New System.Drawing.Point(33, 74)
        Me.cbCDGFullScreen.Name = "cbCDGFullScreen"
        Me.cbCDGFullScreen.Size = New System.Drawing.Size(140, 17)
        Me.cbCDGFullScreen.TabIndex = 6
        Me.cbCDGFullScreen.Text = "Always Start Full Screen"
        Me.cbCDGFullScreen.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(30, 169)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Default Screen"
        '
        'cmbCDGDefaultScreen
        '
        Me.cmbCDGDefaultScreen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCDGDefaultScreen.FormattingEnabled = True
        Me.cmbCDGDefaultScreen.Location = New System.Drawing.Point(123, 166)
        Me.cmbCDGDefaultScreen.Name = "cmbCDGDefaultScreen"
        Me.cmbCDGDefaultScreen.Size = New System.Drawing.Size(310, 21)
        Me.cmbCDGDefaultScreen.TabIndex = 4
        '
        'cbCDGOnTop
        '
        Me.cbCDGOnTop.AutoSize = True
        Me.cbCDGOnTop.Location = New System.Drawing.Point(33, 30)
        Me.cbCDGOnTop.Name = "cbCDGOnTop"
        Me.cbCDGOnTop.Size = New System.Drawing.Size(98, 17)
        Me.cbCDGOnTop.TabIndex = 3
        Me.cbCDGOnTop.Text = "Always On Top"
        Me.cbCDGOnTop.UseVisualStyleBackColor = True
        '
        'cbResetCDGWindow
        '
        Me.cbResetCDGWindow.AutoSize = True
        Me.cbResetCDGWindow.Location = New System.Drawing.Point(33, 122)
        Me.cbResetCDGWindow.Name = "cbResetCDGWindow"
        Me.cbResetCDGWindow.Size = New System.Drawing.Size(400, 17)
        Me.cbResetCDGWindow.TabIndex = 2
        Me.cbResetCDGWindow.Text = "Reset CDG Window Position (Useful if you can no longer see the CDG window)"
        Me.cbResetCDGWindow.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(588, 488)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(507, 488)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'fdgFontSelect
        '
        Me.fdgFontSelect.Color = System.Drawing.SystemColors.ControlText
        '
        'dlgSelectSoundFile
        '
        Me.dlgSelectSoundFile.Filter = "Sound Files|*.mp3;*.wma;*.wav;*.mid"
        Me.dlgSelectSoundFile.Multiselect = True
        '
        'dlgSelectBGImage
        '
        Me.dlgSelectBGImage.Filter = "Image Files|*.BMP;*.JPG;*.GIF"
        Me.dlgSelectBGImage.Multiselect = True
        '
        'dlgSaveDB
        '
        Me.dlgSaveDB.Filter = "Database File|*.accdb"
        Me.dlgSaveDB.RestoreDirectory = True
        Me.dlgSaveDB.Title = "Select A Backup Location And File Name"
        '
        'dlgSaveCSV
        '
        Me.dlgSaveCSV.Filter = "CSV File|*.csv"
        Me.dlgSaveCSV.RestoreDirectory = True
        Me.dlgSaveCSV.Title = "Select A Location And File Name For The Export"
        '
        'dlgRestore
        '
        Me.dlgRestore.Filter = "Database File|*.accdb"
        Me.dlgRestore.Multiselect = True
        Me.dlgRestore.RestoreDirectory = True
        Me.dlgRestore.Title = "Select A Database Backup To Restore"
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(675, 517)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.tcTabs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Program Options"
        Me.tcTabs.ResumeLayout(False)
        Me.tpDatabase.ResumeLayout(False)
        Me.tpDatabase.PerformLayout()
        Me.tpSoundboard.ResumeLayout(False)
        Me.tpSoundboard.PerformLayout()
        Me.tpPartyScreen.ResumeLayout(False)
        Me.tpPartyScreen.PerformLayout()
        Me.tpPlayer.ResumeLayout(False)
        Me.tpPlayer.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tcTabs As System.Windows.Forms.TabControl
    Friend WithEvents tpDatabase As System.Windows.Forms.TabPage
    Friend WithEvents tpSoundboard As System.Windows.Forms.TabPage
    Friend WithEvents tpPartyScreen As System.Windows.Forms.TabPage
    Friend WithEvents tpPlayer As System.Windows.Forms.TabPage
    Friend WithEvents cbResetCDGWindow As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSBEdit As System.Windows.Forms.Button
    Friend WithEvents lvSoundList As System.Windows.Forms.ListView
    Friend WithEvents colSBNum As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSBDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSBFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnDBPurge As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbCDGOnTop As System.Windows.Forms.CheckBox
    Friend WithEvents cbIntermissionPlayMusic As System.Windows.Forms.CheckBox
    Friend WithEvents cbIntermissionDisplayMsg As System.Windows.Forms.CheckBox
    Friend WithEvents cbIntermissionShowBG As System.Windows.Forms.CheckBox
    Friend WithEvents txtIntermissionDisplayMsg As System.Windows.Forms.TextBox
    Friend WithEvents lvIntermissionBG As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cbIntermissionShowSong As System.Windows.Forms.CheckBox
    Friend WithEvents cbIntermissionShowSinger As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowIntermission As System.Windows.Forms.CheckBox
    Friend WithEvents lvIntermissionMusic As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cbSBEnable As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnDBRestore As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnDBBackup As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnDBExport As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbCDGDefaultScreen As System.Windows.Forms.ComboBox
    Friend WithEvents cbCDGFullScreen As System.Windows.Forms.CheckBox
    Friend WithEvents fdgFontSelect As System.Windows.Forms.FontDialog
    Friend WithEvents cbIntermissionRandomMusic As System.Windows.Forms.CheckBox
    Friend WithEvents cbIntermissionRandomImage As System.Windows.Forms.CheckBox
    Friend WithEvents btnMsgColor As System.Windows.Forms.Button
    Friend WithEvents btnSongColor As System.Windows.Forms.Button
    Friend WithEvents btnSingerColor As System.Windows.Forms.Button
    Friend WithEvents btnMsgFont As System.Windows.Forms.Button
    Friend WithEvents btnSongFont As System.Windows.Forms.Button
    Friend WithEvents btnSingerFont As System.Windows.Forms.Button
    Friend WithEvents cdgColorSelect As System.Windows.Forms.ColorDialog
    Friend WithEvents dlgSelectSoundFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSelectBGImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnRemoveBG As System.Windows.Forms.Button
    Friend WithEvents btnAddBG As System.Windows.Forms.Button
    Friend WithEvents btnRemoveMusic As System.Windows.Forms.Button
    Friend WithEvents btnAddMusic As System.Windows.Forms.Button
    Friend WithEvents btnSBAdd As System.Windows.Forms.Button
    Friend WithEvents btnSBRemove As System.Windows.Forms.Button
    Friend WithEvents dlgSaveDB As System.Windows.Forms.SaveFileDialog
    Friend WithEvents dlgSaveCSV As System.Windows.Forms.SaveFileDialog
    Friend WithEvents dlgRestore As System.Windows.Forms.OpenFileDialog
End Class
