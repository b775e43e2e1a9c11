''' <summary>
''' State shared by the main window, the CDG window's thread and the dialogs.
''' </summary>
Public Module GlobalVariables

    'PLAYER STATE
    ''' <summary>
    ''' Starts from the level that AdjustVolume saved last, 50 when none is saved.
    ''' </summary>
    Public intPlayerVolumeLevel As Integer = CInt(GetSetting(Application.ProductName, "PlayerSettings", "Volume", "50"))
    Public Mute_Active As Boolean
    Public mStop As Boolean
    Public mPaused As Boolean
    ''' <summary>
    ''' The BASS handle of the playing tempo stream, 0 when none.
    ''' </summary>
    Public mMP3Stream As Integer
    ''' <summary>
    ''' The playing position in milliseconds, kept up to date by the CDG window's loop.
    ''' </summary>
    Public currentpos As Double
    Public mCDGFile As CDGNet.CDGFile
    Public mCDGFileName As String = ""
    Public mMP3FileName As String = ""
    Public mFrameCount As Long

    'WINDOW STATE
    Public bMainFormIsRunning As Boolean
    Public bCDGFormIsRunning As Boolean
    Public bCDGSettingsChanged As Boolean
    ''' <summary>
    ''' True at start, so the CDG loop's first pass loads the intermission fonts and file lists.
    ''' </summary>
    Public bIntermissionSettingsChanged As Boolean = True
    Public bResetCDGScreenPos As Boolean
    ''' <summary>
    ''' "Playing" or "Intermission".
    ''' </summary>
    Public strCDGScreenMode As String = ""
    Public bCDGPreviewEnabled As Boolean

    'INTERMISSION SCREEN
    Public NextSongName As String = ""
    Public NextSingerName As String = ""
    Public CurrentIntermissionSong As String = ""
    Public CustomMessage As String = ""
    Public NextSongFont As Font
    Public NextSingerFont As Font
    Public CustomMessageFont As Font
    Public IntermissionBGFiles(24) As String
    Public IntermissionMusicFiles(199) As String

    'PROGRAM
    Public DEMO_ONLY As Boolean
    ''' <summary>
    ''' The same file as the Data Source of frmMain's connection string.
    ''' </summary>
    Public DatabasePath As String = IO.Path.GetFullPath("SongRepository.accdb")

    ''' <summary>
    ''' Reads a song's details from its file name in the usual karaoke naming,
    ''' "DiskName-DiskNum - Artist - SongName", "Artist - SongName" or a bare "SongName". For example
    ''' "SC8125-05 - Abba - Waterloo.zip" gives DiskName SC8125, DiskNum 05, ArtistName Abba and
    ''' SongName Waterloo. A key that the name does not give is "".
    ''' </summary>
    Public Function GetSongInfoFromFileName(ByVal fileName As String) As Collection
        Dim colSongInfo As New Collection
        Dim strParts() As String = IO.Path.GetFileNameWithoutExtension(fileName).Split(New String() {" - "}, StringSplitOptions.None)
        Dim strSongName As String = ""
        Dim strArtistName As String = ""
        Dim strDisk As String = ""
        Dim strDiskName As String = ""
        Dim strDiskNum As String = ""

        Select Case strParts.Length
            Case 1
                strSongName = strParts(0)
            Case 2
                strArtistName = strParts(0)
                strSongName = strParts(1)
            Case Else
                ' A song name that holds " - " itself keeps all of its parts.
                strDisk = strParts(0)
                strArtistName = strParts(1)
                strSongName = String.Join(" - ", strParts, 2, strParts.Length - 2)
        End Select

        If strDisk.Contains("-") Then
            strDiskName = strDisk.Substring(0, strDisk.LastIndexOf("-"))
            strDiskNum = strDisk.Substring(strDisk.LastIndexOf("-") + 1)
        Else
            strDiskName = strDisk
        End If

        colSongInfo.Add(strSongName.Trim, "SongName")
        colSongInfo.Add(strArtistName.Trim, "ArtistName")
        colSongInfo.Add(strDiskName.Trim, "DiskName")
        colSongInfo.Add(strDiskNum.Trim, "DiskNum")
        colSongInfo.Add("", "AlbumName")
        Return colSongInfo
    End Function

End Module
