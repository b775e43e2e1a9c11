<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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

    Friend WithEvents txtSearchDatabase As System.Windows.Forms.TextBox
    Friend WithEvents btnSearchFiles As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tmrPlayer As System.Windows.Forms.Timer
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents pnlPlayer As System.Windows.Forms.Panel
    Friend WithEvents pnlPlaylist As System.Windows.Forms.Panel
    Friend WithEvents lblPlaylist As System.Windows.Forms.Label
    Friend WithEvents lvSearchDatabase As System.Windows.Forms.ListView
    Friend WithEvents lblSearchDatabase As System.Windows.Forms.Label
    Friend WithEvents btnSearchYouTube As System.Windows.Forms.Button
    Friend WithEvents btnSearchDatabase As System.Windows.Forms.Button
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents lvPlayList As System.Windows.Forms.ListView
    Friend WithEvents colSongName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colArtist As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAlbum As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDiskName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDiskNum As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnSearchImport As System.Windows.Forms.Button
    Friend WithEvents btnSearchRandom As System.Windows.Forms.Button
    Friend WithEvents btnSearchClear As System.Windows.Forms.Button
    Friend WithEvents pnlSoundboard As System.Windows.Forms.Panel
    Friend WithEvents lblSoundboard As System.Windows.Forms.Label
    Friend WithEvents pnlPreview As System.Windows.Forms.Panel
    Friend WithEvents pnlConfigure As System.Windows.Forms.Panel
    Friend WithEvents btnConfigure As System.Windows.Forms.Button
    Friend WithEvents btnPlaylistClear As System.Windows.Forms.Button
    Friend WithEvents btnPlaylistMoveToEnd As System.Windows.Forms.Button
    Friend WithEvents btnPlaylistMoveDown As System.Windows.Forms.Button
    Friend WithEvents btnPlaylistRemoveItem As System.Windows.Forms.Button
    Friend WithEvents btnPlaylistMoveUp As System.Windows.Forms.Button
    Friend WithEvents btnPlaylistMoveToTop As System.Windows.Forms.Button
    Friend WithEvents colPLSinger As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPLSongName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPLArtist As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPLKey As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnSB20 As System.Windows.Forms.Button
    Friend WithEvents btnSB16 As System.Windows.Forms.Button
    Friend WithEvents btnSB12 As System.Windows.Forms.Button
    Friend WithEvents btnSB8 As System.Windows.Forms.Button
    Friend WithEvents btnSB4 As System.Windows.Forms.Button
    Friend WithEvents btnSB19 As System.Windows.Forms.Button
    Friend WithEvents btnSB15 As System.Windows.Forms.Button
    Friend WithEvents btnSB11 As System.Windows.Forms.Button
    Friend WithEvents btnSB7 As System.Windows.Forms.Button
    Friend WithEvents btnSB3 As System.Windows.Forms.Button
    Friend WithEvents btnSB18 As System.Windows.Forms.Button
    Friend WithEvents btnSB14 As System.Windows.Forms.Button
    Friend WithEvents btnSB10 As System.Windows.Forms.Button
    Friend WithEvents btnSB6 As System.Windows.Forms.Button
    Friend WithEvents btnSB2 As System.Windows.Forms.Button
    Friend WithEvents btnSB17 As System.Windows.Forms.Button
    Friend WithEvents btnSB13 As System.Windows.Forms.Button
    Friend WithEvents btnSB9 As System.Windows.Forms.Button
    Friend WithEvents btnSB5 As System.Windows.Forms.Button
    Friend WithEvents btnSB1 As System.Windows.Forms.Button
    Friend WithEvents pbPreview As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnPlayerNext As System.Windows.Forms.Button
    Friend WithEvents btnPlayerPrevious As System.Windows.Forms.Button
    Friend WithEvents btnPlayerRestart As System.Windows.Forms.Button
    Friend WithEvents btnPlayerPause As System.Windows.Forms.Button
    Friend WithEvents btnPlayerStop As System.Windows.Forms.Button
    Friend WithEvents btnPlayerPlay As System.Windows.Forms.Button
    Friend WithEvents tbrPlayerSongPosition As System.Windows.Forms.TrackBar
    Friend WithEvents lblSiteLink As System.Windows.Forms.LinkLabel
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents lblPreviewTitle As System.Windows.Forms.Label
    Friend WithEvents colFileLocation As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPLFileLocation As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSongType As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPLSongType As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmPreview As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiShowCDGView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPlaylistInterval As System.Windows.Forms.DomainUpDown
    Friend WithEvents btnPlaylistHistory As System.Windows.Forms.Button
    Friend WithEvents cbPlaylistAuto As System.Windows.Forms.CheckBox
    Friend WithEvents lblFrameRate As System.Windows.Forms.Label
    Friend WithEvents tsmiFrameRate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnPlayerClear As System.Windows.Forms.Button
    Friend WithEvents lblMute As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents tmrPlayerDisplay As System.Windows.Forms.Timer
    Friend WithEvents pnlPlayerScreen As System.Windows.Forms.Panel
    Friend WithEvents lblPlayerSingerName As System.Windows.Forms.Label
    Friend WithEvents lblPlayerArtistName As System.Windows.Forms.Label
    Friend WithEvents lblPlayerSongName As System.Windows.Forms.Label
    Friend WithEvents lblPlayerCurrentPosition As System.Windows.Forms.Label
    Friend WithEvents lblPlayerSongLength As System.Windows.Forms.Label
    Friend WithEvents lblPlayerKeyDisplay As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblPlayerVolDisplay As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents pbVolDown As System.Windows.Forms.PictureBox
    Friend WithEvents pbKeyDown As System.Windows.Forms.PictureBox
    Friend WithEvents pbVolUp As System.Windows.Forms.PictureBox
    Friend WithEvents pbKeyUp As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents pbDivider As System.Windows.Forms.PictureBox
    Friend WithEvents lblSearchResultsCount As System.Windows.Forms.Label
    Friend WithEvents ttSoundBoard As System.Windows.Forms.ToolTip
    Friend WithEvents ttHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
