Imports System.Drawing.Imaging
Imports System.Threading
Imports Un4seen.Bass
Imports System.Data.OleDb
Imports Microsoft.Win32


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public WithEvents mCDGWindow As frmCDGWindow

#Region "Form Loading and Closing Functions"

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblPlayerVolDisplay.Text = intPlayerVolumeLevel.ToString
        txtPlaylistInterval.Text = GetSetting(Application.ProductName, "PlayerSettings", "IntervalTime", "20s")

        AdjustVolume(0)

        ' A stored 0 turns the preview flag on; with no stored value the default of 1 leaves it
        ' off.
        If GetSetting(Application.ProductName, "PlayerSettings", "CDGPreviewEnabled", 1) = 0 Then
            bCDGPreviewEnabled = True
        Else
            bCDGPreviewEnabled = False
        End If
        ' With no stored value the default of 0 leaves the frame rate item checked.
        If GetSetting(Application.ProductName, "PlayerSettings", "ShowFrameRate", 0) = 0 Then
            tsmiFrameRate.Checked = True
        Else
            tsmiFrameRate.Checked = False
        End If
        ' These handlers run after both values are read from the registry, so they act on the
        ' loaded state.
        tsmiShowCDGView_Click(sender, e)
        tsmiFrameRate_Click(sender, e)

        LoadSoundBoard()

        ' Registration is done before any BASS call is made.
        BassNet.Registration("karaoke.user@example.com", "YOUR-BASS-REGISTRATION-KEY")

        Try
            ' The player starts stopped and unpaused whether or not the audio setup succeeds.
            mStop = True
            mPaused = False
            ' Skips BASS.NET's check that the native bass.dll version matches.
            BassNet.OmitCheckVersion = True
            ' Default output device (-1) at 44100 Hz, tied to this form's window handle. A failure
            ' comes back as False, and goes to the message below.
            If Not Bass.BASS_Init(-1, _
                           44100, _
                           Un4seen.Bass.BASSInit.BASS_DEVICE_DEFAULT, _
                           Me.Handle) Then Throw New Exception(Bass.BASS_ErrorGetCode.ToString)
            mBassInitialized = True
        Catch ex As Exception
            MsgBox("Unable to initialize the audio playback system.")
        End Try

        bMainFormIsRunning = True

        ' The player screen song text starts at X=100, Y=3 with a zero size.
        posPlayerScreenSong.X = 100
        posPlayerScreenSong.Y = 3
        szPlayerScreenSong.Width = 0
        szPlayerScreenSong.Height = 0
        ' If this font is not installed, GDI+ substitutes a default font rather than failing.
        fntPlayerScreenSong = New Font("Let's go Digital", 16, FontStyle.Bold Or FontStyle.Italic)
        tmrPlayerDisplay.Enabled = True
        CustomMessage = GetSetting(Application.ProductName, "IntermissionScreen", "CustomMessage", "")

        'INITIALIZE THE DATABASE CONNECTION AND OPEN IT
        Try
            ' The connection string is the fixed prefix plus the value returned by Checker.GDBP.
            connSongDB = New OleDbConnection(DATABASE_CONN_STRING & Checker.GDBP("oYirJybvza6TkmGvOBkcuAY9gW7OUfWgfLb325UJBVQ="))
            connSongDB.Open()

        Catch ex As Exception
            If System.IO.File.Exists(DatabasePath) Then
                'ah ha.  the file exists, so it probably tossed this error because the database engine is not able to handle it...
                If MessageBox.Show("There was an error accessing the driver needed for the database connection.  This may be beause the required database driver files are not present on this computer.  Click yes to install the Microsoft Access Database Engine Driver 2010, required for " & Application.ProductName & ".  Click No to exit the program.", _
                                    Application.ProductName & " - Error Accessing Database Driver", _
                                    MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    ' The installer is looked for beside the program, and Shell waits until it
                    ' exits before the restart.
                    Shell("""" & Application.StartupPath & "\AccessDatabaseEngine.exe""", AppWinStyle.NormalFocus, True)
                    MessageBox.Show("The driver installer has completed.  " & Application.ProductName & " will now restart.", "Application Restarting")
                    Application.Restart()
                Else
                    ' Application.Exit does not end this method, so the steps below still run
                    ' after it.
                    Application.Exit()
                End If

            Else
                'no stinking file here.  Completely display error and quit
                MessageBox.Show(ex.Message, "Error Opening Database")
                Application.Exit()
            End If
        End Try

        Timer1.Enabled = True

        Try
            ' The licence check uses the song database connection, so it must come after the
            ' connection is opened.
            If Not Checker.Check(connSongDB) Then
                DEMO_ONLY = True
                Me.Text += " - DEMO Version (Not Registered)"
            Else
                DEMO_ONLY = False
                Me.Text += " - Registered To [" & Checker.RegisteredUserName & "]"
            End If
        Catch exx As Exception
            MessageBox.Show(exx.Message, "Error In Validation")
            Application.Exit()

        End Try

        CDGWindowStartup()

    End Sub
    ''' <summary>
    ''' The running flag is cleared first so code that checks it sees the form closing before
    ''' playback and the database are shut down.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        bMainFormIsRunning = False

        StopPlayback()
        CleanUp()
        ' The connection is closed before the CDG window is shut down.
        connSongDB.Close()
        CDGWindowShutdown()

    End Sub


#End Region

#Region "Pre-Songboard Searching Buttons"
    Private Sub btnSearchImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchImport.Click
        frmImport.ShowDialog()

    End Sub
    Private Sub btnSearchFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchFiles.Click
        frmFileSelect.ShowDialog()
    End Sub
    Private Sub btnSearchYouTube_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Each click opens a new web player window.
        mWebPlayer = New frmWebPlayer
        mWebPlayer.Show()
        mWebPlayer.PlayFlash()

    End Sub


#End Region
  
#Region "Tool Bar Buttons"

    Private Sub btnConfigure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfigure.Click
        'lets display the config dialog here
        If frmOptions.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            LoadSoundBoard()
        End If

    End Sub
    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        frmAbout.ShowDialog()


    End Sub

#End Region

#Region "Player Buttons"

    Private Sub btnPlayerNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlayerNext.Click
        'REQUIREMENTS
        '#1: advance player to next song
        '#2: stop playing current song
        '#3: load next song in player
        '#4 resume playing if we were playing prior to button click.

        If lvPlayList.Items.Count = 0 Then
            Exit Sub
        End If
        'make sure the auto player isn't going to destroy the playlist by advancing while we're selecting the next one
        StopIntervalTimer()
        Dim bWasPlaying As Boolean = False

        If Not mStop Then
            bWasPlaying = True
            StopPlayback()
        End If

        'now that everything's stopped, load the next song, but only if there is one in the playlist!
        If lvPlayList.Items.Count > 0 Then


            ' The current song goes to history before the player is cleared, otherwise it would be
            ' lost.
            AddCurrentSongToHistory()
            ClearSongFromPlayer()

            LoadSong(lvPlayList.Items(0))
            ' The item is removed only after LoadSong has read it.
            lvPlayList.Items.Remove(lvPlayList.Items(0))

            ' Playback resumes only if a song was playing before the click.
            If bWasPlaying Then btnPlayerPlay_Click(sender, e)

        End If
    End Sub
    Private Sub btnPlayerPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlayerPrevious.Click
        ' History works as a stack, so the newest entry, the last item, is the one brought back.
        If frmHistory.lvPlayListHistory.Items.Count <= 0 Then Exit Sub
        StopIntervalTimer()

        'same steps as next button, but in reverse order for the playlist history tag on frmhistory :)

        Dim bWasPlaying As Boolean = False

        If Not mStop Then
            bWasPlaying = True
            StopPlayback()
        End If

        'now that everything's stopped, load the next song, but only if there is one in the playlisthistory!
        If frmHistory.lvPlayListHistory.Items.Count > 0 Then


            ' The current song is returned to the playlist before the previous one is loaded.
            AddCurrentSongToPlaylist()
            ClearSongFromPlayer()

            LoadPreviousSong(frmHistory.lvPlayListHistory.Items(frmHistory.lvPlayListHistory.Items.Count - 1))
            frmHistory.lvPlayListHistory.Items.Remove(frmHistory.lvPlayListHistory.Items(frmHistory.lvPlayListHistory.Items.Count - 1))

            If bWasPlaying Then btnPlayerPlay_Click(sender, e)

        End If

        


    End Sub
    Private Sub btnPlayerPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlayerPlay.Click

        If mPaused = True Then
            Pause()
            Exit Sub
        End If

        ' A running interval countdown also counts as ready to start, so Play cuts the countdown
        ' short.
        If mStop = True Or tmrPlayer.Enabled Then
            'make sure the auto player isn't going to destroy the playlist by advancing while we're selecting the next one
            StopIntervalTimer()


            ' An item is taken from the playlist only when no file is loaded, so a loaded song is
            ' never replaced here.
            If strPlayerCurrentFile = "" And lvPlayList.Items.Count > 0 Then
                'ok, first lets see if playlist has items in it.  If so, and a song selected, play it.

                LoadSong(lvPlayList.Items(0))
                lvPlayList.Items.Remove(lvPlayList.Items(0))


            End If

            UpdateNextSong()
            ' With an empty playlist and no loaded file, nothing plays.
            If strPlayerCurrentFile <> "" Then Play()


        End If

    End Sub
    Private Sub btnPlayerPause_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlayerPause.Click
        ' Pause only acts while playing and not already paused, so this button never resumes.
        If Not mStop And Not mPaused Then
            Pause()

        End If
    End Sub
    Public Sub btnPlayerStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlayerStop.Click
        StopIntervalTimer()
        If Not mStop Then
            StopPlayback()

        End If
    End Sub
    Private Sub btnPlayerRestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlayerRestart.Click
        StopIntervalTimer()

        If Not mStop Then
            'if currently playing, stop it before restarting
            StopPlayback()

        End If

        'jump to the start of the file and play

        If strPlayerCurrentSongName = "" Then
            'if no song loaded in player, do nothing.
            Exit Sub
        End If

        Play()
    End Sub

    ''' <summary>
    ''' The bar's value is treated as milliseconds and divided by 1000 for the seconds overload of
    ''' BASS_ChannelSetPosition, so a value of 90500 seeks to 90.5 seconds.
    ''' </summary>
    Private Sub tbrPlayerSongPosition_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrPlayerSongPosition.Scroll
        Bass.BASS_ChannelSetPosition(mMP3Stream, tbrPlayerSongPosition.Value / 1000)


    End Sub
    Private Sub tbrPlayerSongPosition_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbrPlayerSongPosition.MouseDown

        ' The flag stays set from mouse down until mouse up on the position bar.
        bUserIsAdjustingSongPos = True

    End Sub
    Private Sub tbrPlayerSongPosition_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbrPlayerSongPosition.MouseUp
        bUserIsAdjustingSongPos = False


    End Sub
    Private Sub btnPlayerPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not mPaused Then
            Pause()

        End If


    End Sub
    ''' <summary>
    ''' mPaused is flipped first, but the channel's own state decides whether to resume or pause.
    ''' </summary>
    Private Sub Pause()
        'Here the Pause  is toggled, if the current song is paused, play it,
        'If not currently paused, then pause it!
        mPaused = Not mPaused


        'Pause the Music Using Bass.BASS_ChannelPause()
        If Not mMP3Stream = Nothing Then
            ' Any state other than playing, such as paused or stalled, resumes the channel, and
            ' passing False continues from the current position instead of restarting.
            If Bass.BASS_ChannelIsActive(mMP3Stream) <> BASSActive.BASS_ACTIVE_PLAYING Then
                Bass.BASS_ChannelPlay(mMP3Stream, False)

            Else
                Bass.BASS_ChannelPause(mMP3Stream)
            End If

        End If
    End Sub

#End Region


End Class
