' Holds shared state for the main window: the current song's details and on-screen text placement,
' soundboard buttons paired with file paths and their own media player, the song database
' connection, and playback and thread flags.
Imports System.Data.OleDb
Imports System.Threading
Imports WMPLib

Partial Public Class frmMain
    'This part of the form class should handle most of the tasks related to the window drawing itself 

    Private mWebPlayer As frmWebPlayer

    'GLOBAL VARIABLES
    Public strPlayerCurrentSinger As String = ""
    Public strPlayerCurrentSongName As String = ""
    Public strPlayerCurrentArtist As String = ""
    Public strPlayerCurrentKey As String = "0"
    Public strPlayerCurrentFile As String = ""
    Public strPlayerCurrentSongType As String = ""
    Public strPlayerScreenSongName As String = ""
    Public posPlayerScreenSong As Point
    Public szPlayerScreenSong As SizeF
    Private fntPlayerScreenSong As Font
    ''' <summary>
    ''' Despite the str prefix, this and the next field are Single values starting at 100.0.
    ''' </summary>
    Public strPlayerScreenArtist As Single = 100.0
    Public strPlayerScreenSinger As Single = 100.0
    Public intTimerCount As Integer = 0

    Public connSongDB As OleDbConnection

    'soundboard elements
    Dim SoundBoardButtons(20) As Button
    ''' <summary>
    ''' An upper bound of 20 gives indices 0 to 20, so each soundboard array has 21 slots.
    ''' </summary>
    Dim SoundBoardFiles(20) As String
    Dim SBPlayer As New WMPLib.WindowsMediaPlayer

    Dim mSemitones As Integer = 0
    Dim mFrameCount As Long = 0
    Dim mTempDir As String

    Dim mBassInitialized As Boolean = False

    Dim bUserIsAdjustingSongPos As Boolean = False

    Dim thrCDGWindow As Thread

    'CONSTANTS
    Private Const DATABASE_CONN_STRING As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=.\SongRepository.accdb;Jet OLEDB:Database Password="

    ''' <summary>
    ''' Builds the designer-defined controls; the fields above are set by their initialisers.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
