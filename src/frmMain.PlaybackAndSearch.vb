Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn
Imports Un4seen.Bass.AddOn.Fx
Imports WMPLib
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.IO
Imports System.Text.RegularExpressions
Imports CDGNet

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form



    'Initializes the Bass MP3 Player.  It will play an MP3 file specified passed by name
    Private Sub PlayMP3Bass(ByVal mp3FileName As String)

        ' StopPlaybackBass frees BASS after every track, so BASS has to be initialised again here
        ' before a stream can be created. The -1 selects the default output device, at 44100 Hz.
        If mBassInitialized = True Or Bass.BASS_Init(-1, 44100, BASSInit.BASS_DEVICE_DEFAULT, Me.Handle) Then
            ' Flush stream handle
            mMP3Stream = 0

            ' we could play FX enabled with the flag: BASS_STREAM_DECODE Or BASS_FX_FREESOURCE
            ' and apply the tempo FX later after loading (therefore would need to call BassFx.BASS_FX_TempoGetSource)
            mMP3Stream = Bass.BASS_StreamCreateFile(mp3FileName, 0, 0, BASSFlag.BASS_STREAM_DECODE Or BASSFlag.BASS_MUSIC_PRESCAN Or BASSFlag.BASS_SAMPLE_FLOAT)

            'Here's where we tell Bass to create a tempo FX stream out of the straight MP3 stream
            mMP3Stream = BassFx.BASS_FX_TempoCreate(mMP3Stream, BASSFlag.BASS_FX_FREESOURCE Or BASSFlag.BASS_SAMPLE_FLOAT Or BASSFlag.BASS_SAMPLE_LOOP)

            ' A failed file open returns 0, and the tempo call on handle 0 also returns 0, so this
            ' one test covers both steps.
            If Not (mMP3Stream = 0) Then

                'Next 2 lines used to reset the Pitch to 0 for every song and the volume to whatever the user set it to earlier
                AdjustPitch(0)
                AdjustVolume(0)

                'Start playing the thing!
                Bass.BASS_ChannelPlay(mMP3Stream, False)
            Else
                Throw New Exception(String.Format("Stream error: {0}", Bass.BASS_ErrorGetCode))
            End If
        End If
    End Sub

    'Simple procedure for cleaning up a playing stream in Bass.  
    'This stops the playback of a Bass MP3 stream.  It must be called for every track it plays or the system locks up.  
    'Otherwise, re - calling play terminates the lockup.
    Private Sub StopPlaybackBass()
        Bass.BASS_Stop()
        ' The tempo stream was created with BASS_FX_FREESOURCE, so freeing it also frees the
        ' decoding stream under it.
        Bass.BASS_StreamFree(mMP3Stream)
        Bass.BASS_Free()
        mMP3Stream = 0
        ' Play works out the remaining time from currentpos, so it must start from zero again for
        ' the next song.
        currentpos = 0
        mBassInitialized = False
    End Sub

    'This procedure handles the graceful shutdown of the program and cleanup of the program.
    Private Sub StopPlayback()

        ' mStop is set first so the loop in Play leaves on its next pass.
        mStop = True
        mPaused = False
        lblPlayerCurrentPosition.Text = "0:00"
        tbrPlayerSongPosition.Value = 0
        StopPlaybackBass()
        pbPreview.Image = Nothing
        pbPreview.BackColor = Color.Black
    End Sub

    Public Function LoadPreviousSong(ByVal itmSong As ListViewItem)

        If mStop = False Then
            StopPlayback()
        End If

        ' Inserting at index 0 puts the song that was playing back at the head of the queue.
        AddCurrentSongToPlaylist()

        ' Player item layout is 0 singer, 1 song, 2 artist, 3 key, 4 file path, 5 type. The key
        ' must be integer text because AdjustPitch parses it with Convert.ToInt32.
        strPlayerCurrentSinger = itmSong.SubItems(0).Text
        strPlayerCurrentSongName = itmSong.SubItems(1).Text
        strPlayerCurrentArtist = itmSong.SubItems(2).Text
        strPlayerCurrentKey = itmSong.SubItems(3).Text
        strPlayerCurrentFile = itmSong.SubItems(4).Text
        strPlayerCurrentSongType = itmSong.SubItems(5).Text

        'Update the Player Display sections
        tmrPlayerDisplay_Tick(Me, New EventArgs)

        Application.DoEvents()

        LoadFileToPlay()

        Return 0
    End Function

    'Allows a song be added to the Singer layer and telling MP3Gear to start playing it
    Public Function LoadSong(ByVal itmSong As ListViewItem)
        'Call the Stop Playback cleanup routine to free up resources
        If mStop = False Then
            StopPlayback()
        End If

        '***The line below will add whatever media that is playing to the playlist history***
        AddCurrentSongToHistory()

        ' The history entry is built from the current fields, so it has to be added before these
        ' lines overwrite them.
        strPlayerCurrentSinger = itmSong.SubItems(0).Text
        strPlayerCurrentSongName = itmSong.SubItems(1).Text
        strPlayerCurrentArtist = itmSong.SubItems(2).Text
        strPlayerCurrentKey = itmSong.SubItems(3).Text
        strPlayerCurrentFile = itmSong.SubItems(4).Text
        strPlayerCurrentSongType = itmSong.SubItems(5).Text

        'Update the Player Display sections
        tmrPlayerDisplay_Tick(Me, New EventArgs)

        Application.DoEvents()
        UpdateNextSong()
        LoadFileToPlay()

        Return 0
    End Function

    'If user presses the clear button next to Singer in songlist, the current playing song is "cleared".
    Public Function ClearSongFromPlayer()
        strPlayerCurrentSinger = ""
        strPlayerCurrentSongName = ""
        strPlayerCurrentArtist = ""
        ' The key is "0" rather than "" because AdjustPitch converts it with Convert.ToInt32, and
        ' an empty string throws.
        strPlayerCurrentKey = "0"
        strPlayerCurrentFile = ""
        strPlayerCurrentSongType = ""

        AdjustPitch(0)

        lblPlayerSingerName.Text = strPlayerCurrentSinger
        lblPlayerSongName.Text = strPlayerCurrentSongName
        lblPlayerArtistName.Text = strPlayerCurrentArtist
        lblPlayerSongLength.Text = "0:00"
        lblPlayerCurrentPosition.Text = "0:00"
        StopPlayback()

        If Not mCDGFile Is Nothing Then
            mCDGFile.Dispose()
        End If
        ' The song's files extracted from a .zip are kept while it stays loaded, for Play after
        ' Stop or Restart, and removed here when it leaves the player.
        CleanUp()

        UpdateNextSong()

        tmrPlayerDisplay_Tick(Me, New EventArgs)

        Application.DoEvents()

        Return 0
    End Function

    Public Sub AddCurrentSongToPlaylist()
        ' An empty file path means nothing is loaded, so nothing is queued.
        If strPlayerCurrentFile <> "" Then
            Dim currentSongFile As New ListViewItem

            currentSongFile.Text = strPlayerCurrentSinger
            currentSongFile.SubItems.Add(strPlayerCurrentSongName)
            currentSongFile.SubItems.Add(strPlayerCurrentArtist)
            currentSongFile.SubItems.Add(strPlayerCurrentKey)
            currentSongFile.SubItems.Add(strPlayerCurrentFile)
            ' The type column is always written as "File", whatever type the song had.
            currentSongFile.SubItems.Add("File")

            'lvPlaylist
            lvPlayList.Items.Insert(0, currentSongFile)
        End If
    End Sub

    Public Sub AddCurrentSongToHistory()
        If strPlayerCurrentFile <> "" Then
            ' New entries are appended at the end, so index 0 is the oldest. The list holds at
            ' most 1000 entries.
            If frmHistory.lvPlayListHistory.Items.Count >= 1000 Then
                frmHistory.lvPlayListHistory.Items(0).Remove()
            End If

            Dim currentSongFile As New ListViewItem

            currentSongFile.Text = strPlayerCurrentSinger
            currentSongFile.SubItems.Add(strPlayerCurrentSongName)
            currentSongFile.SubItems.Add(strPlayerCurrentArtist)
            currentSongFile.SubItems.Add(strPlayerCurrentKey)
            currentSongFile.SubItems.Add(strPlayerCurrentFile)
            currentSongFile.SubItems.Add("File")

            'lvPlaylist
            frmHistory.lvPlayListHistory.Items.Add(currentSongFile)

        End If
    End Sub

    'Determines what file [type] we have to load and then loads it and starts it playing
    Public Sub LoadFileToPlay()

        Try
            'Changes the mouse cursor to a wait cursor so the user knows there is a delay in loading
            Cursor.Current = Cursors.WaitCursor

            If mStop = False Then
                StopPlayback()
            End If

            ' This only fills mCDGFileName and mMP3FileName. Playback itself starts in Play.
            PreProcessFiles()

            ' If either name is still empty, no CDG and MP3 pair is available.
            If mCDGFileName = "" Or mMP3FileName = "" Then
                MsgBox("Cannot find a CDG and MP3 file to play together.")
                StopPlayback()
                Return
            End If

            AdjustVolume(0)
            AdjustPitch(0)

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub Play()
        If mMP3Stream <> 0 AndAlso Bass.BASS_ChannelIsActive(mMP3Stream) = BASSActive.BASS_ACTIVE_PLAYING Then
            StopPlayback()
        End If
        GlobalVariables.mFrameCount = 0

        If Not mCDGFile Is Nothing Then
            mCDGFile.Dispose()
        End If

        mCDGFile = New CDGFile(mCDGFileName)
        mPaused = False
        mStop = False

        PlayMP3Bass(mMP3FileName)

        ' Length in milliseconds. For example, 213.5 seconds becomes 213500.
        Dim total As Long = Bass.BASS_ChannelBytes2Seconds(mMP3Stream, Bass.BASS_ChannelGetLength(mMP3Stream)) * 1000
        Dim timeremaining As Long = total
        Dim timecur As String = ""

        'Prints the song length on the screen
        lblPlayerSongLength.Text = Convert.ToInt32(Int(total / 1000 / 60)).ToString.PadLeft(2, "0") + ":" + Convert.ToInt32(Int((total / 1000) Mod 60)).ToString.PadLeft(2, "0")
        ' 213500 ms prints as "03:33". Every "1" then gets a space in front, so "03:31" becomes
        ' "03:3 1".
        lblPlayerSongLength.Text = lblPlayerSongLength.Text.Replace("1", " 1")
        lblPlayerCurrentPosition.Text = "00:00"

        'Reset anything Song Position
        tbrPlayerSongPosition.Value = 0
        ' The slider works in milliseconds, the same unit as currentpos.
        tbrPlayerSongPosition.Maximum = Int(total)
        tbrPlayerSongPosition.TickFrequency = 1

        'Below should be checking the status of the Bass Stream go false
        If (Bass.BASS_ChannelFlags(mMP3Stream, 0, 0) And BASSFlag.BASS_MUSIC_LOOP) = BASSFlag.BASS_MUSIC_LOOP Then
            ' If it is on, turn it off
            Bass.BASS_ChannelFlags(mMP3Stream, 0, BASSFlag.BASS_MUSIC_LOOP)
        End If

        'Next 2 lines used to reset the Pitch to 0 for every song and the volume to whatever the user set it to earlier
        AdjustPitch(0)
        AdjustVolume(0)
        Dim intFrameRateCount As Integer

        intFrameRateCount = 0

        If tsmiFrameRate.Checked = True Then
            lblFrameRate.Visible = True
        End If

        ' Only less than 3 ms remaining, or mStop, ends this loop. Nothing inside the loop
        ' advances currentpos.
        While timeremaining > 3
            If mStop = True Then
                Exit While
            End If

            timeremaining = total - currentpos

            timecur = Convert.ToInt32(Int(currentpos / 1000 / 60)).ToString.PadLeft(2, "0") + ":" + Convert.ToInt32(Int((currentpos / 1000) Mod 60)).ToString.PadLeft(2, "0")
            timecur = timecur.Replace("1", " 1")

            'Prevents duplicate player time updates
            If Not lblPlayerCurrentPosition.Text = timecur Then
                lblPlayerCurrentPosition.Text = timecur

                If Not bUserIsAdjustingSongPos Then
                    ' Setting TrackBar.Value outside Minimum..Maximum throws. Positions past the
                    ' end are clamped, and zero or negative ones leave the slider as it is.
                    If Int(currentpos) > tbrPlayerSongPosition.Maximum Then
                        tbrPlayerSongPosition.Value = tbrPlayerSongPosition.Maximum
                    ElseIf Int(currentpos) > 0 Then
                        tbrPlayerSongPosition.Value = Int(currentpos)
                    End If
                End If
            End If

            ' While paused, the loop spins here calling DoEvents, so the form still handles resume
            ' and stop while Play stays on the call stack.
            While mPaused = True
                Application.DoEvents()
            End While

            ' The preview is repainted on every second pass only.
            If (bCDGPreviewEnabled) And intFrameRateCount Mod 2 = 0 Then
                pbPreview.Invalidate()
            End If

            intFrameRateCount += 1

            ' Frames per second of elapsed play. For example, 1200 frames at 60000 ms gives 20.0.
            Dim fps As Single = Math.Round(GlobalVariables.mFrameCount / (currentpos / 1000), 1)
            lblFrameRate.Text = "FPS: " + fps.ToString
            ' Any integer Mod 1 is 0, so DoEvents runs on every pass.
            If intFrameRateCount Mod 1 = 0 Then
                Application.DoEvents()
            End If
        End While

        lblFrameRate.Visible = False

        ' mStop is still False only when the song ran to its end. A user stop goes to the Else
        ' branch.
        If mStop = False Then
            ' History has to be written before ClearSongFromPlayer empties the current fields.
            AddCurrentSongToHistory()
            ClearSongFromPlayer()
            'Natty bit.  The lvPlayList was designed to be a snake queue with the next song to arrive at position 0 and the newest most recent song at nCount+1.
            'This code will follow that model.  This below code will grab the song at position 0 and load it as the current and next song to be played.
            If lvPlayList.Items.Count > 0 Then
                ' LoadSong reads the item before it is removed. The player fields were just
                ' cleared, so LoadSong adds no second history entry.
                LoadSong(lvPlayList.Items(0))
                lvPlayList.Items.Remove(lvPlayList.Items(0))

                'Since a song load was requested and the record exists, checkbox autoload at requests end is being ignored and
                'the song is automatically being loaded into the player but not playing.
                If cbPlaylistAuto.Checked = True Then
                    ' With auto play on, the interval countdown starts and tmrPlayer_Tick starts the
                    ' song when it runs out. Otherwise the song waits, loaded but stopped.
                    StartIntervalTimer()
                Else
                    StopPlayback()
                End If

            Else
                AddCurrentSongToHistory()
                ClearSongFromPlayer()
                StopPlayback()
            End If
        Else
            StopPlayback()
        End If

    End Sub

    'Used to adjust the pitch of the current player by the increment sent from the Pitch Up/Down buttons
    'If the user tries to go past the min/max allowed pitch (+/- 8) it won't increment any further.
    Private Sub AdjustPitch(ByVal AdjustKey As Integer)
        ' A step that would leave -8..8 is dropped rather than clamped. For example, key 7 with +2
        ' stays 7.
        If ((Convert.ToInt32(strPlayerCurrentKey) + AdjustKey) >= -8 And (Convert.ToInt32(strPlayerCurrentKey) + AdjustKey) <= 8) Then
            strPlayerCurrentKey = Convert.ToInt32(strPlayerCurrentKey) + AdjustKey
        End If

        If Not mMP3Stream = 0 Then
            ' Tempo pitch is applied in semitones from the stored key.
            Bass.BASS_ChannelSetAttribute(mMP3Stream, BASSAttribute.BASS_ATTRIB_TEMPO_PITCH, Convert.ToInt32(strPlayerCurrentKey))
        End If

        lblPlayerKeyDisplay.Text = strPlayerCurrentKey
    End Sub

    'Used to adjust the volume of the current player by the increment sent from the Volume Up/Down buttons
    'If the user tries to go past the min/max allowed volume (0 to 100) it won't increment any further.
    Private Sub AdjustVolume(ByVal AdjustVol As Integer)
        ' Same rule as for pitch: a step outside 0..100 is ignored, and only an accepted change is
        ' saved.
        If ((intPlayerVolumeLevel + AdjustVol) <= 100 And (intPlayerVolumeLevel + AdjustVol) >= 0) Then
            intPlayerVolumeLevel = intPlayerVolumeLevel + AdjustVol
            SaveSetting(Application.ProductName, "PlayerSettings", "Volume", intPlayerVolumeLevel)
        End If

        If Not mMP3Stream = 0 Then
            If Mute_Active Then
                Bass.BASS_ChannelSetAttribute(mMP3Stream, BASSAttribute.BASS_ATTRIB_VOL, 0)
            Else
                ' BASS volume runs from 0 to 1, so 75 becomes 0.75. Mute sets 0 without changing
                ' the stored level.
                Bass.BASS_ChannelSetAttribute(mMP3Stream, BASSAttribute.BASS_ATTRIB_VOL, intPlayerVolumeLevel / 100)
            End If

        End If

        ' The media player takes the same 0..100 value directly.
        SBPlayer.settings.volume = intPlayerVolumeLevel

        If Mute_Active Then
            SBPlayer.settings.mute = True
        Else
            SBPlayer.settings.mute = False
        End If

        lblPlayerVolDisplay.Text = intPlayerVolumeLevel.ToString + "%"
    End Sub

    'The timer that controls the interval play section
    Private Sub tmrPlayer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrPlayer.Tick
        ' For example, with a 250 ms timer and "30s" in the box, the song starts on the 120th
        ' tick, at 30000 ms.
        intTimerCount += tmrPlayer.Interval

        'Condition is here because Strings don't compare to <, >, or = numbers.  If string is changed to integer then the s must be removed.
        If intTimerCount / 1000 >= Convert.ToInt32(txtPlaylistInterval.Text.Replace("s", "")) Then
            btnPlayerPlay_Click(sender, e)
        Else
            tbrPlayerSongPosition.Maximum = Convert.ToInt32(txtPlaylistInterval.Text.Replace("s", ""))
            If intTimerCount / 1000 <= tbrPlayerSongPosition.Maximum Then tbrPlayerSongPosition.Value = intTimerCount \ 1000
            ' Convert.ToInt32 rounds to the nearest value with ties to even, so 1500 ms shows 0:02
            ' and 2500 ms also shows 0:02.
            lblPlayerCurrentPosition.Text = "0:" + Convert.ToInt32(intTimerCount / 1000).ToString.PadLeft(2, "0")
        End If
    End Sub

    Public Sub StartIntervalTimer()
        intTimerCount = 0
        lblPlayerCurrentPosition.Text = "0:00"
        lblPlayerSongLength.Text = "0:" + txtPlaylistInterval.Text.Replace("s", "").PadLeft(2, "0")
        tbrPlayerSongPosition.TickFrequency = 1
        tbrPlayerSongPosition.Value = intTimerCount
        ' The slider is disabled during the countdown so it cannot be dragged. StopIntervalTimer
        ' enables it again.
        tbrPlayerSongPosition.Enabled = False
        tmrPlayer.Enabled = True
        tmrPlayerDisplay_Tick(Me, New EventArgs)
        Application.DoEvents()
    End Sub

    Public Sub StopIntervalTimer()
        intTimerCount = 0
        tmrPlayer.Enabled = False
        tbrPlayerSongPosition.Enabled = True
    End Sub


    'Preprocess the file to play. If the file is a zip file, extract to temporary directory first to find the 
    'MP3 and CDG file to play
    Private Sub PreProcessFiles()
        Dim cdgFileName As String = ""
        Dim mp3FileName As String
        Dim tempSubDir As String

        ' The names of the last song are cleared, so a song without a pair is never played as it.
        mCDGFileName = ""
        mMP3FileName = ""

        ' The extension tests ignore case. Any other file falls through to Exit Sub and leaves no
        ' file names to play.
        If Regex.IsMatch(strPlayerCurrentFile, "\.zip$", RegexOptions.IgnoreCase) Then
            ' Each archive gets its own random subfolder, so extractions from different songs stay
            ' apart.
            tempSubDir = System.IO.Path.GetTempPath() + System.IO.Path.GetRandomFileName
            System.IO.Directory.CreateDirectory(tempSubDir)
            mTempDir = tempSubDir
            cdgFileName = Unzip.UnzipMP3GFiles(strPlayerCurrentFile, tempSubDir)

        ElseIf Regex.IsMatch(strPlayerCurrentFile, "\.cdg$", RegexOptions.IgnoreCase) Then
            cdgFileName = strPlayerCurrentFile
        Else
            Exit Sub
        End If

        ' For example, "song.cdg" becomes "song.mp3". The MP3 must sit beside the CDG with the
        ' same base name.
        mp3FileName = Regex.Replace(cdgFileName, "\.cdg$", ".mp3", RegexOptions.IgnoreCase)

        ' Without a matching MP3, both stored names stay empty.
        If File.Exists(mp3FileName) Then
            mMP3FileName = mp3FileName
            mCDGFileName = cdgFileName
        End If
    End Sub

    Private Sub CleanUp()
        If mTempDir <> "" Then
            Try
                ' The delete is recursive. Any failure, such as a file still in use, is ignored so
                ' the rest of the clean-up carries on.
                System.IO.Directory.Delete(mTempDir, True)
            Catch ex As Exception
                'Just go on cleaning up the other things.
            End Try
        End If
        mTempDir = ""
    End Sub

    Private Sub ShowCDGWindow()
        If Not mCDGWindow Is Nothing Then
            mCDGWindow.Hide()
            mCDGWindow.Close()
            mCDGWindow = Nothing
        End If
        mCDGWindow = New frmCDGWindow
        ' Application.Run gives the window its own message loop on this thread and blocks until
        ' the window closes.
        Application.Run(mCDGWindow)
    End Sub

    Private Sub HideCDGWindow()
        If Not mCDGWindow Is Nothing Then
            mCDGWindow.Hide()
            mCDGWindow.Close()
            mCDGWindow = Nothing
        End If
    End Sub

    Private Sub CDGWindowStartup()
        ' The CDG window gets a thread of its own, with a message loop separate from this form's.
        thrCDGWindow = New Threading.Thread(AddressOf ShowCDGWindow)
        thrCDGWindow.Priority = Threading.ThreadPriority.Highest
        thrCDGWindow.Start()
    End Sub

    'Could make the lvPlayerWindow public in each form and then just load this common class with no parameters
    Private Sub CDGWindowShutdown()
        Threading.Thread.Sleep(500)
        If Not thrCDGWindow Is Nothing Then
            ' Abort raises ThreadAbortException on that thread to end its message loop.
            thrCDGWindow.Abort()
        End If
        thrCDGWindow = Nothing
    End Sub

    Public Sub SearchDatabaseForSong()
        Const mSearchLimit As Integer = 1000000
        ' The array has room for 1,000,001 rows. More rows would run past its end.
        Dim itmSearchResult(mSearchLimit) As ListViewItem
        Dim currentSearchResultItem As New ListViewItem

        Dim queryCommand As New OleDbCommand
        queryCommand.Connection = connSongDB
        queryCommand.CommandType = CommandType.Text

        lvSearchDatabase.Items.Clear()

        'Build search query
        If txtSearchDatabase.Text <> "" Then
            ' OleDb binds "?" by position, so the four parameters below must stay in this order.
            ' Their names are ignored.
            queryCommand.CommandText = "SELECT * FROM SongList WHERE SongName like '%' + ? + '%' OR Artist like '%' + ? + '%' OR Album like '%' + ? + '%' OR Disk like '%' + ? + '%'"
            queryCommand.Parameters.AddWithValue("@song", txtSearchDatabase.Text)
            queryCommand.Parameters.AddWithValue("@artistname", txtSearchDatabase.Text)
            queryCommand.Parameters.AddWithValue("@albumname", txtSearchDatabase.Text)
            queryCommand.Parameters.AddWithValue("@disk", txtSearchDatabase.Text)
        Else
            ' Empty search text lists the whole table.
            queryCommand.CommandText = "SELECT * FROM SongList"
        End If

        Dim queryResult As OleDbDataReader = queryCommand.ExecuteReader()

        'Go through the recordset and add items to the listview
        Dim rsCount As Integer = 0
        Do While queryResult.Read()
            'DEMO_ONLY flag limits the number of search results due to the size of SongList
            If DEMO_ONLY = True And rsCount >= 5 Then
                MessageBox.Show("This is a demo version.  The search results are limited to 5 results.  Please purchase the product to remove limitations.", "Demo Version Limitation")
                Exit Do
            End If

            currentSearchResultItem = New ListViewItem
            ' Search item layout is 0 song name, 1 artist, 2 album, 3 disk, 4 disk number, 5
            ' location, 6 song type. AddSongToPlayList reads items by these indexes.
            currentSearchResultItem.SubItems(0).Text = queryResult("SongName").ToString
            currentSearchResultItem.SubItems.Add(queryResult("Artist").ToString)
            currentSearchResultItem.SubItems.Add(queryResult("Album").ToString)
            currentSearchResultItem.SubItems.Add(queryResult("Disk").ToString)
            currentSearchResultItem.SubItems.Add(queryResult("DiskNumber").ToString)
            currentSearchResultItem.SubItems.Add(queryResult("Location").ToString)
            currentSearchResultItem.SubItems.Add(queryResult("SongType").ToString)

            itmSearchResult(rsCount) = currentSearchResultItem

            rsCount = rsCount + 1

            ' Calling DoEvents every 5 rows keeps the form responsive during long reads.
            If rsCount Mod 5 = 0 Then
                Application.DoEvents()
            End If

        Loop
        queryResult.Close()
        queryCommand.Dispose()

        lvSearchDatabase.BeginUpdate()

        'take all the records in itmSearchResult(mSearchLimit) anc reactivate them back to the resultes rsCount value to remove 
        'empty array values which throws listview exception
        Array.Resize(itmSearchResult, rsCount)

        'add the results from itmSearchResult(mSearchLimit) to the listview
        lvSearchDatabase.Items.AddRange(itmSearchResult)

        lvSearchDatabase.EndUpdate()
    End Sub

    Private Sub btnSearchDatabase_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearchDatabase.Click
        Me.UseWaitCursor = True
        SearchDatabaseForSong()
        Me.UseWaitCursor = False
        System.Media.SystemSounds.Beep.Play()

        ' Counts above 1000 are shown only as "1000+".
        If lvSearchDatabase.Items.Count > 1000 Then
            lblSearchResultsCount.Text = "1000+ Results"
        Else
            lblSearchResultsCount.Text = lvSearchDatabase.Items.Count.ToString + " Results"
        End If

        If lvSearchDatabase.Items.Count > 0 Then
            lblSearchResultsCount.ForeColor = Color.Green
        Else
            lblSearchResultsCount.ForeColor = Color.Red
        End If

        lblSearchResultsCount.Visible = True
    End Sub

    Private Sub txtSearchDatabase_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtSearchDatabase.KeyPress
        ' Pressing Enter takes the same path as clicking Search.
        If e.KeyChar = ChrW(Keys.Enter) Then
            btnSearchDatabase.PerformClick()
        End If
    End Sub

    Private Sub txtSearchDatabase_TextChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub btnSearchClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearchClear.Click
        lblSearchResultsCount.Visible = False
        lvSearchDatabase.Items.Clear()
    End Sub

    Private Sub btnSearchRandom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearchRandom.Click
        LoadRandomSong()
    End Sub

    Private Sub LoadRandomSong()
        Dim outSong As New ListViewItem

        Dim queryCommand As New OleDbCommand
        queryCommand.Connection = connSongDB
        queryCommand.CommandType = CommandType.Text

        'Build source query to determine how many rows can be chosen from to randomize
        queryCommand.CommandText = "SELECT count(*) as theCount FROM SongList WHERE Randomize = 'Y'"
        Dim totalSongCount As Integer = queryCommand.ExecuteScalar

        'If there are no songs to pick a random listing from then display the error message and 
        'exit the function. No point in trying to randomize an empty search.
        If totalSongCount <= 0 Then
            MessageBox.Show("No entries found in the database.  You must add songs to the database before doing this action.", "No Songs Found")
            Exit Sub
        End If

        'Rebuild main search for records due to source query being run
        queryCommand.CommandText = "SELECT SongID FROM SongList WHERE Randomize = 'Y'"
        Dim queryResult As OleDbDataReader = queryCommand.ExecuteReader()

        'Load a random player between 0 and total songs available
        Dim rnd As New Random
        ' Next excludes its upper bound, so 10 songs give 0..9. The loop below then reads 1 to 10
        ' rows to land on that index.
        Dim intRandomSelect As Integer = rnd.Next(0, totalSongCount)
        Dim intSongID As Integer

        For i As Integer = 0 To intRandomSelect
            queryResult.Read()
            intSongID = queryResult("SongID").ToString
        Next
        queryResult.Close()

        ' The command's parameter list is still empty at this point, so this is the only bound
        ' value.
        queryCommand.CommandText = "SELECT * FROM SongList WHERE SongID = ?"
        queryCommand.Parameters.AddWithValue("@SongID", intSongID)

        queryResult = queryCommand.ExecuteReader()
        queryResult.Read()
        outSong = New ListViewItem
        outSong.SubItems(0).Text = queryResult("SongName").ToString
        outSong.SubItems.Add(queryResult("Artist").ToString)
        outSong.SubItems.Add(queryResult("Album").ToString)
        outSong.SubItems.Add(queryResult("Disk").ToString)
        outSong.SubItems.Add(queryResult("DiskNumber").ToString)
        outSong.SubItems.Add(queryResult("Location").ToString)
        outSong.SubItems.Add(queryResult("SongType").ToString)

        AddSongToPlayList(outSong)

        queryResult.Close()
        queryCommand.Dispose()

    End Sub

    Private Sub cmPreview_Opening(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cmPreview.Opening
        If bCDGPreviewEnabled Then
            tsmiShowCDGView.Checked = True
        Else
            tsmiShowCDGView.Checked = False
        End If

    End Sub

    Private Sub tsmiShowCDGView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiShowCDGView.Click
        If bCDGPreviewEnabled = True Then
            bCDGPreviewEnabled = False
            pbPreview.Image = Nothing
            pbPreview.BackColor = Color.Black
            SaveSetting(Application.ProductName, "PlayerSettings", "CDGPreviewEnabled", 0)
        Else
            bCDGPreviewEnabled = True
            SaveSetting(Application.ProductName, "PlayerSettings", "CDGPreviewEnabled", 1)
        End If
    End Sub

    Private Sub tsmiFrameRate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiFrameRate.Click
        If tsmiFrameRate.Checked = True Then
            tsmiFrameRate.Checked = False
            lblFrameRate.Visible = False
            ' Turning the frame rate display off also turns the preview off, and turning it on
            ' turns the preview on.
            bCDGPreviewEnabled = False
            SaveSetting(Application.ProductName, "PlayerSettings", "ShowFrameRate", 0)
        Else
            tsmiFrameRate.Checked = True
            If mStop = False Then
                lblFrameRate.Visible = True
            End If
            bCDGPreviewEnabled = True
            SaveSetting(Application.ProductName, "PlayerSettings", "ShowFrameRate", 1)
        End If
    End Sub

    Private Sub pbPreview_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles pbPreview.Paint
        With e.Graphics
            If mStop = False Then
                .SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                .InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
                .PixelOffsetMode = Drawing2D.PixelOffsetMode.HighSpeed
                .CompositingMode = Drawing2D.CompositingMode.SourceOver
                .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

                Dim UpperRightCorner As New Point(pbPreview.Width, 0)
                Dim LowerLeftCorner As New Point(0, pbPreview.Height)
                Dim destPoints As Point() = {Point.Empty, UpperRightCorner, LowerLeftCorner}
                ' The three points are upper-left, upper-right and lower-left, and GDI+ derives
                ' the fourth corner. mCDGFile must be set whenever mStop is False.
                .DrawImage(mCDGFile.RGBImage, destPoints)
            End If
        End With
    End Sub

    Private Sub btnPlaylistClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlaylistClear.Click
        If lvPlayList.Items.Count > 0 Then
            If (MessageBox.Show("Are you sure you want to remove all songs from the playlist?", "Clear Playlist", MessageBoxButtons.OKCancel) = DialogResult.OK) Then
                lvPlayList.Items.Clear()
                UpdateNextSong()
            End If
        End If
    End Sub

    Private Sub btnPlaylistRemoveItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlaylistRemoveItem.Click
        If lvPlayList.SelectedItems.Count > 0 Then
            lvPlayList.Items.Remove(lvPlayList.SelectedItems(0))
            UpdateNextSong()
        End If
    End Sub

    Private Sub btnPlaylistHistory_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlaylistHistory.Click
        frmHistory.Show(Me)
    End Sub

    Private Sub lvSearchDatabase_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lvSearchDatabase.DoubleClick
        If lvSearchDatabase.SelectedItems.Count > 0 Then
            AddSongToPlayList(lvSearchDatabase.SelectedItems(0))
        End If
    End Sub

    Public Sub AddSongToPlayList(ByVal songItem As ListViewItem)
        ' Setting the public stuff here just so I can access it from frmSingerSelect
        frmSingerSelect.strSelectedArtistName = songItem.SubItems(1).Text
        frmSingerSelect.strSelectedSongName = songItem.Text
        frmSingerSelect.strSelectedFileName = songItem.SubItems(5).Text
        frmSingerSelect.strSelectedSongType = songItem.SubItems(6).Text

        ' The dialog is modal, so UpdateNextSong runs only after the singer dialog closes.
        frmSingerSelect.ShowDialog()

        UpdateNextSong()

    End Sub
End Class
