Imports Un4seen.Bass

''' <summary>
''' The player's jobs from the main window, with real .mp3/.cdg pairs of a few seconds.
''' </summary>
<Collection("App")>
Public Class PlaybackTests

    ''' <summary>
    ''' Each test gets a new instance, so each one writes its songs into its own folder named with a
    ''' fresh GUID in "N" form (32 hex digits, no dashes), and no test sees another's files.
    ''' </summary>
    Private ReadOnly strFolder As String = Path.Combine(App.Folder, "songs-" & Guid.NewGuid.ToString("N"))

    ''' <summary>
    ''' Resets the shared app before every test: the player is stopped and then cleared, the
    ''' playlist and history are emptied, and auto-play is switched off so no song starts by itself.
    ''' </summary>
    Public Sub New()
        ' Tests that assert App.Messages.Single depend on this, so the list holds only their own
        ' dialog.
        App.Messages.Clear()
        App.Run(Sub()
                    App.Main.btnPlayerStop.PerformClick()
                    App.Main.btnPlayerClear.PerformClick()
                    App.Main.lvPlayList.Items.Clear()
                    App.History.lvPlayListHistory.Items.Clear()
                    App.Main.cbPlaylistAuto.Checked = False
                End Sub)
    End Sub

    ''' <summary>
    ''' Joins the second column (SubItems(1)) of every row with "|". The list view is passed as a
    ''' function so it is looked up inside the App.Get call. For example, rows One and Two give
    ''' "One|Two", and an empty list gives "".
    ''' </summary>
    Private Shared Function Titles(ByVal lv As Func(Of ListView)) As String
        Return App.Get(Function() String.Join("|", lv().Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text)))
    End Function

    ''' <summary>
    ''' Waits until the player is empty after the last song, and then until the end's handling, which
    ''' lets this wait in while it pumps messages, has finished.
    ''' </summary>
    Private Shared Sub WaitForTheEnd()
        App.WaitFor(Function() mStop AndAlso App.Main.strPlayerCurrentSongName = "", "the song's end")
        ' No flag shows when that handling is done, so a fixed 300 ms sleep gives it time to
        ' finish.
        Threading.Thread.Sleep(300)
    End Sub

    ''' <summary>
    ''' Paused, stopped or stalled channels all count as not playing, because BASS must report the
    ''' mp3 stream as actively playing and the app's stop flag must be clear.
    ''' </summary>
    Private Shared Function Playing() As Boolean
        Return Not mStop AndAlso Bass.BASS_ChannelIsActive(mMP3Stream) = BASSActive.BASS_ACTIVE_PLAYING
    End Function

    <Fact>
    Public Sub PlaysPausesResumesSeeksStopsAndRestarts()
        App.Queue(WriteSong(strFolder, "One", 3))
        ' A new song is started with Post and then awaited with WaitFor, rather than waiting for
        ' the click to finish.
        App.Post(Sub() App.Main.btnPlayerPlay.PerformClick())
        ' Progress is proven three ways: the channel plays, the position is past 300, and the
        ' position trackbar has moved off 0.
        App.WaitFor(Function() Playing() AndAlso currentpos > 300 AndAlso App.Main.tbrPlayerSongPosition.Value > 0, "the position to move")
        ' The label shows "00:03" for the 3-second file, and the playlist is already empty because
        ' the loaded song left it.
        Assert.Equal({"One", "00:03", ""}, App.Get(Function() {App.Main.lblPlayerSongName.Text, App.Main.lblPlayerSongLength.Text, Titles(Function() App.Main.lvPlayList)}))

        App.Run(Sub() App.Main.btnPlayerPause.PerformClick())
        ' The position is captured right after the pause. After 400 ms it may lie at most 1 below
        ' or 100 above that value, so it has effectively stopped.
        Dim dblPaused As Double = currentpos
        Threading.Thread.Sleep(400)
        Assert.True(mPaused)
        Assert.Equal(BASSActive.BASS_ACTIVE_PAUSED, Bass.BASS_ChannelIsActive(mMP3Stream))
        Assert.InRange(currentpos, dblPaused - 1, dblPaused + 100)
        ' Pressing Play while paused resumes playback. Playing must then pass the paused position
        ' by 200.
        App.Run(Sub() App.Main.btnPlayerPlay.PerformClick())
        App.WaitFor(Function() Playing() AndAlso currentpos > dblPaused + 200, "playing to go on")

        ' Setting Value in code does not raise the TrackBar's Scroll event, so OnScroll is raised
        ' by hand. The value 2000 fits inside the 3-second song in currentpos units.
        App.Run(Sub()
                    App.Main.tbrPlayerSongPosition.Value = 2000
                    App.Raise(App.Main.tbrPlayerSongPosition, "OnScroll", EventArgs.Empty)
                End Sub)
        App.WaitFor(Function() currentpos >= 2000, "the seek")

        ' Stop keeps the song loaded: the name stays "One", so Restart has something to replay.
        App.Run(Sub() App.Main.btnPlayerStop.PerformClick())
        Assert.True(mStop)
        Assert.Equal(BASSActive.BASS_ACTIVE_STOPPED, Bass.BASS_ChannelIsActive(mMP3Stream))
        Assert.Equal("One", App.Get(Function() App.Main.strPlayerCurrentSongName))

        App.Post(Sub() App.Main.btnPlayerRestart.PerformClick())
        App.WaitFor(Function() Playing() AndAlso currentpos > 0, "the restart")
        ' A restart begins near the start, well below the 2000 seek point.
        Assert.InRange(currentpos, 0, 1500)
        WaitForTheEnd()
        ' The song reaches the history only after it has played to its natural end.
        Assert.Equal("One", Titles(Function() App.History.lvPlayListHistory))
    End Sub

    <Fact>
    Public Sub AtTheEndTheNextRowIsLoadedAndAutoPlayStartsItAfterTheInterval()
        App.Queue(WriteSong(strFolder, "One", 1), WriteSong(strFolder, "Two", 1))
        App.Run(Sub()
                    App.Main.cbPlaylistAuto.Checked = True
                    App.Main.txtPlaylistInterval.Text = "1s"
                End Sub)
        App.Post(Sub() App.Main.btnPlayerPlay.PerformClick())
        ' An enabled tmrPlayer marks the auto-play countdown. At that moment One is in the
        ' history, Two is loaded but stopped, and the playlist is empty.
        App.WaitFor(Function() App.Main.tmrPlayer.Enabled, "the interval countdown")
        Assert.Equal({"One", "Two", "", "True"}, App.Get(Function() {Titles(Function() App.History.lvPlayListHistory), App.Main.strPlayerCurrentSongName, Titles(Function() App.Main.lvPlayList), mStop.ToString}))
        ' When the interval runs out, Two starts without any click.
        App.WaitFor(Function() Playing() AndAlso App.Main.strPlayerCurrentSongName = "Two", "the next song to start")
        WaitForTheEnd()
        Assert.Equal("One|Two", Titles(Function() App.History.lvPlayListHistory))

        App.Run(Sub() App.Main.cbPlaylistAuto.Checked = False)
        App.Queue(WriteSong(strFolder, "Three", 1), WriteSong(strFolder, "Four", 1))
        App.Post(Sub() App.Main.btnPlayerPlay.PerformClick())
        App.WaitFor(Function() Titles(Function() App.History.lvPlayListHistory) = "One|Two|Three", "the first song's end")
        ' The interval text is still "1s", so a 1.5 s wait is long enough for an auto-start to
        ' happen. With auto-play off, Four must instead stay loaded and stopped, with the timer
        ' off.
        Threading.Thread.Sleep(1500)
        Assert.Equal({"Four", "True", "False"}, App.Get(Function() {App.Main.strPlayerCurrentSongName, mStop.ToString, App.Main.tmrPlayer.Enabled.ToString}))
    End Sub

    <Fact>
    Public Sub NextPreviousAndClearMoveSongsBetweenThePlaylistThePlayerAndTheHistory()
        App.Queue(WriteSong(strFolder, "One", 1), WriteSong(strFolder, "Two", 1), WriteSong(strFolder, "Three", 1))
        ' Each state reads "current/playlist/history".
        Dim player As Func(Of String) = Function() App.Main.strPlayerCurrentSongName & "/" & Titles(Function() App.Main.lvPlayList) & "/" & Titles(Function() App.History.lvPlayListHistory)
        Dim lstStates As New List(Of String)
        ' Trace: the first Next loads One. The second Next moves One to the history and loads Two.
        ' Previous brings One back and puts Two first in the playlist again. Clear empties the
        ' player and sends One to the history.
        For Each btn As Func(Of Button) In {Function() App.Main.btnPlayerNext, Function() App.Main.btnPlayerNext, Function() App.Main.btnPlayerPrevious, Function() App.Main.btnPlayerClear}
            App.Run(Sub() btn().PerformClick())
            lstStates.Add(App.Get(player))
        Next
        Assert.Equal({"One/Two|Three/", "Two/Three/One", "One/Two|Three/", "/Two|Three/One"}, lstStates)
    End Sub

    <Fact>
    Public Sub AZipSongPlaysFromItsExtractedPairWhichIsRemovedAfterIt()
        Dim strCdg As String = WriteSong(strFolder, "Zipped", 1)
        ' The zip name follows the "disk-track - artist - title" pattern and uses an upper-case
        ' extension.
        Dim strZip As String = Path.Combine(strFolder, "SC1-01 - Band - Zipped.ZIP")
        WriteZip(strZip, strCdg, Path.ChangeExtension(strCdg, ".mp3"))
        App.Queue(strZip)
        App.Post(Sub() App.Main.btnPlayerPlay.PerformClick())
        App.WaitFor(Function() Playing(), "the song to play")
        ' The pair plays from a separate folder holding the extracted files, named after the inner
        ' files, not the zip.
        Dim strExtracted As String = Path.GetDirectoryName(mCDGFileName)
        Assert.NotEqual(strFolder, strExtracted)
        Assert.True(File.Exists(Path.Combine(strExtracted, "Zipped.mp3")))

        ' A stop followed by Play still works, so the extracted folder survives a stop. Only the
        ' natural end removes it.
        App.Run(Sub() App.Main.btnPlayerStop.PerformClick())
        App.Post(Sub() App.Main.btnPlayerPlay.PerformClick())
        App.WaitFor(Function() Playing(), "the song to play again")
        WaitForTheEnd()
        Assert.False(Directory.Exists(strExtracted))
    End Sub

    <Fact>
    Public Sub ARowWithoutACdgAndMp3PairGivesItsMessage()
        Dim strLonely As String = Path.Combine(strFolder, "Lonely.cdg")
        App.Queue(WriteSong(strFolder, "Played", 1), strLonely)
        ' The cdg exists but has no mp3 beside it. The first Next loads Played, and the second
        ' reaches Lonely, whose message OK dismisses, leaving no CDG loaded.
        File.WriteAllBytes(strLonely, {})
        App.Run(Sub() App.Main.btnPlayerNext.PerformClick())
        App.Run(Sub() App.Main.btnPlayerNext.PerformClick(), App.Click("OK"))
        Assert.Equal("Cannot find a CDG and MP3 file to play together.", App.Messages.Single)
        Assert.Equal("", mCDGFileName)
    End Sub

    <Fact>
    Public Sub KeyAndVolumeStayInTheirRangesAndMuteToggles()
        App.Queue(WriteSong(strFolder, "One", 1))
        App.Run(Sub() App.Main.btnPlayerNext.PerformClick())
        ' PictureBoxes have no PerformClick, so OnClick is raised the given number of times. The
        ' result reads "key/volume".
        Dim press = Function(pb As Func(Of PictureBox), times As Integer)
                        App.Run(Sub()
                                    For i As Integer = 1 To times
                                        App.Raise(pb(), "OnClick", EventArgs.Empty)
                                    Next
                                End Sub)
                        Return App.Get(Function() App.Main.lblPlayerKeyDisplay.Text & "/" & App.Main.lblPlayerVolDisplay.Text)
                    End Function
        Dim strStartVolume As String = App.Get(Function() App.Main.lblPlayerVolDisplay.Text)

        ' Key clamps at 8 after 9 ups. Then 17 downs reach -8, one more than 16 steps need, so the
        ' floor is tested. Key presses leave the volume unchanged.
        Assert.Equal("8/" & strStartVolume, press(Function() App.Main.pbKeyUp, 9))
        Assert.Equal("-8/" & strStartVolume, press(Function() App.Main.pbKeyDown, 17))
        ' From any start, 21 steps reach both limits. One step up from 0% gives 5%, so the step is
        ' 5, and the setting stores "5".
        Assert.Equal("-8/100%", press(Function() App.Main.pbVolUp, 21))
        Assert.Equal("-8/0%", press(Function() App.Main.pbVolDown, 21))
        Assert.Equal("-8/5%", press(Function() App.Main.pbVolUp, 1))
        Assert.Equal("5", GetSetting(App.Product, "PlayerSettings", "Volume", ""))

        ' Each click on the mute label flips Mute_Active.
        App.Run(Sub() App.Raise(App.Main.lblMute, "OnClick", EventArgs.Empty))
        Assert.True(Mute_Active)
        App.Run(Sub() App.Raise(App.Main.lblMute, "OnClick", EventArgs.Empty))
        Assert.False(Mute_Active)
    End Sub

    <Fact>
    Public Sub ThePlaylistMovesRemovesClearsAndADoubleClickedRowPlaysOn()
        App.Queue("A.cdg", "B.cdg", "C.cdg", "D.cdg")
        Dim lstOrders As New List(Of String)
        ' Trace from A|B|C|D: C moves up to give A|C|B|D. C goes to the top: C|A|B|D. A moves
        ' down: C|B|A|D. A goes to the end: C|B|D|A. B is removed: C|D|A.
        For Each stp In {Tuple.Create(2, App.Main.btnPlaylistMoveUp), Tuple.Create(1, App.Main.btnPlaylistMoveToTop), Tuple.Create(1, App.Main.btnPlaylistMoveDown),
                         Tuple.Create(2, App.Main.btnPlaylistMoveToEnd), Tuple.Create(1, App.Main.btnPlaylistRemoveItem)}
            App.Run(Sub()
                        App.Main.lvPlayList.SelectedItems.Clear()
                        App.Main.lvPlayList.Items(stp.Item1).Selected = True
                        stp.Item2.PerformClick()
                    End Sub)
            lstOrders.Add(Titles(Function() App.Main.lvPlayList))
        Next
        Assert.Equal({"A|C|B|D", "C|A|B|D", "C|B|A|D", "C|B|D|A", "C|D|A"}, lstOrders)
        ' The bare names are never played, and clearing the playlist asks for an OK.
        App.Run(Sub() App.Main.btnPlaylistClear.PerformClick(), App.Click("OK"))
        Assert.Equal("", Titles(Function() App.Main.lvPlayList))

        App.Queue(WriteSong(strFolder, "One", 3), WriteSong(strFolder, "Two", 1))
        App.Post(Sub() App.Main.btnPlayerPlay.PerformClick())
        App.WaitFor(Function() Playing(), "the first song")
        ' Row 0 holds Two while One plays. Double-clicking it starts Two and sends the unfinished
        ' One to the history.
        App.Post(Sub()
                     App.Main.lvPlayList.Items(0).Selected = True
                     App.Raise(App.Main.lvPlayList, "OnDoubleClick", EventArgs.Empty)
                 End Sub)
        App.WaitFor(Function() Playing() AndAlso App.Main.strPlayerCurrentSongName = "Two", "the double-clicked song")
        Assert.Equal("One", Titles(Function() App.History.lvPlayListHistory))
    End Sub

    <Fact>
    Public Sub HistoryAddsTheSelectedSongToThePlaylistThroughTheSingerDialog()
        App.Queue(WriteSong(strFolder, "One", 1))
        ' Next followed by Clear sends One to the history, so it can be selected there.
        App.Run(Sub()
                    App.Main.btnPlayerNext.PerformClick()
                    App.Main.btnPlayerClear.PerformClick()
                    App.Main.btnPlaylistHistory.PerformClick()
                    App.History.lvPlayListHistory.Items(0).Selected = True
                End Sub)
        ' The singer dialog is filled with "Bob" before OK is pressed.
        App.Run(Sub() App.History.btnAddToPlaylist.PerformClick(), App.Click("OK", Sub(f) CType(f, frmSingerSelect).cbSinger.Text = "Bob"))
        App.Run(Sub() App.History.btnClose.PerformClick())
        ' The new row's columns are singer, title, artist, "0", full cdg path and "File".
        Assert.Equal("Bob|One|Band|0|" & Path.Combine(strFolder, "One.cdg") & "|File",
                     App.Get(Function() String.Join("|", App.Main.lvPlayList.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))))
    End Sub

    <Fact>
    Public Sub TheDemoReminderPausesPlaybackAndShowsItsMessage()
        App.Queue(WriteSong(strFolder, "One", 3))
        App.Post(Sub() App.Main.btnPlayerPlay.PerformClick())
        App.WaitFor(Function() Playing(), "the song to play")
        ' Raising Timer1's Tick while a song plays shows the demo reminder and pauses the channel.
        App.Run(Sub() App.Raise(App.Main.Timer1, "OnTick", EventArgs.Empty), App.Click("OK"))
        Assert.StartsWith("You are using the DEMO version of ", App.Messages.Single)
        Assert.True(mPaused)
        Assert.Equal(BASSActive.BASS_ACTIVE_PAUSED, Bass.BASS_ChannelIsActive(mMP3Stream))
    End Sub

End Class
