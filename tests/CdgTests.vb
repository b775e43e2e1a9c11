Imports Un4seen.Bass

''' <summary>
''' The karaoke graphics: the CDG window and the main window's preview while a song plays, the CDG
''' window's menu, and the intermission screen between songs.
''' </summary>
<Collection("App")>
Public Class CdgTests

    ''' <summary>
    ''' Each test gets a new instance under xUnit, so each has its own folder, and fixed names such
    ''' as Tiles.cdg never meet another test's files.
    ''' </summary>
    Private ReadOnly strFolder As String = Path.Combine(App.Folder, "cdg-" & Guid.NewGuid.ToString("N"))
    ''' <summary>
    ''' These are ARGB values with full alpha, the form that App.MiddleColour returns.
    ''' </summary>
    Private Shared ReadOnly RED As Integer = Color.FromArgb(255, 0, 0).ToArgb
    Private Shared ReadOnly BLUE As Integer = Color.FromArgb(0, 0, 255).ToArgb

    ''' <summary>
    ''' Runs before each test, so each one starts stopped, with an empty playlist and no automatic
    ''' play; since no answers are given, any dialog that opens here fails the test.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(strFolder)
        App.Messages.Clear()
        App.Run(Sub()
                    App.Main.btnPlayerStop.PerformClick()
                    App.Main.btnPlayerClear.PerformClick()
                    App.Main.lvPlayList.Items.Clear()
                    App.Main.cbPlaylistAuto.Checked = False
                End Sub)
    End Sub

    ''' <summary>
    ''' A song of 3 seconds whose screen is red, with four blue tiles in its middle from 2 seconds on.
    ''' </summary>
    Private Function WriteTileSong() As String
        ' These are CD+G packets: instruction 30 loads colour entries 0 to 2 as black, red and
        ' blue, 15 being the top of a 4-bit channel, and instruction 1 fills the screen with entry
        ' 1.
        Dim lstPackets As New List(Of Byte())
        lstPackets.Add(Packet(30, Colour(0, 0, 0).Concat(Colour(15, 0, 0)).Concat(Colour(0, 0, 15)).ToArray))
        lstPackets.Add(Packet(1, 1))
        ' Empty packets keep time: 2 packets plus 598 make 600, which at 300 packets a second puts
        ' the tiles at 2 seconds.
        lstPackets.AddRange(Enumerable.Repeat(Of Byte())(Nothing, 598))
        For Each intTile As Integer In {0, 1, 2, 3}
            ' Instruction 6 draws a 6 by 12 tile in entries 1 and 2, and each 3F row sets all six
            ' pixels to entry 2; tile 3, for example, goes to row 8 + 1 = 9 and column 24 + 1 =
            ' 25, by the screen's middle.
            lstPackets.Add(Packet(6, {1, 2, 8 + intTile \ 2, 24 + intTile Mod 2}.Concat(Enumerable.Repeat(&H3F, 12)).ToArray))
        Next
        Dim strCdg As String = Path.Combine(strFolder, "Tiles.cdg")
        WriteCdg(strCdg, lstPackets)
        WriteMp3(Path.ChangeExtension(strCdg, ".mp3"), 3)
        Return strCdg
    End Function

    <Fact>
    Public Sub TheCdgWindowAndThePreviewShowTheDecodedScreenInStepWithTheSong()
        App.Queue(WriteTileSong())
        ' The menu item toggles, so it is clicked only when the preview is off.
        If Not App.Get(Function() bCDGPreviewEnabled) Then App.Run(Sub() App.Main.tsmiShowCDGView.PerformClick())
        ' Posted, as App prescribes for a handler that plays a song, so this thread stays free to
        ' poll.
        App.Post(Sub() App.Main.btnPlayerPlay.PerformClick())
        ' At 300 the song is well before the tiles at 2000, so both views should still be red.
        App.WaitFor(Function() Not mStop AndAlso currentpos > 300, "the song to play")
        Threading.Thread.Sleep(200)
        Assert.Equal({"Playing", "True", RED.ToString}, App.Cdg(Function(w) {strCDGScreenMode, w.Visible.ToString, App.MiddleColour(w.pbCDGScreen).ToString}))
        Assert.Equal(RED, App.Get(Function() App.MiddleColour(App.Main.pbPreview)))
        ' The preview fills its own box wherever the box sits in its panel.
        Dim ptPreview As Point = App.Get(Function() App.Main.pbPreview.Location)
        ' The box's top-left moves past half its size plus 10, so its middle stays red only if the
        ' picture is drawn relative to the box; the next Run puts the box back.
        Assert.Equal(RED, App.Get(Function()
                                      App.Main.pbPreview.Location = New Point(App.Main.pbPreview.Width \ 2 + 10, App.Main.pbPreview.Height \ 2 + 10)
                                      Return App.MiddleColour(App.Main.pbPreview)
                                  End Function))
        App.Run(Sub() App.Main.pbPreview.Location = ptPreview)

        ' 2100 is 100 past the tiles at 2000.
        App.WaitFor(Function() currentpos > 2100, "the tile's time")
        Threading.Thread.Sleep(200)
        Assert.Equal(BLUE, App.Cdg(Function(w) App.MiddleColour(w.pbCDGScreen)))
        Assert.Equal(BLUE, App.Get(Function() App.MiddleColour(App.Main.pbPreview)))

        App.Run(Sub()
                    App.Main.tbrPlayerSongPosition.Value = 500
                    ' Setting Value does not raise Scroll in Windows Forms, so OnScroll is raised
                    ' here to seek as a drag would.
                    App.Raise(App.Main.tbrPlayerSongPosition, "OnScroll", EventArgs.Empty)
                End Sub)
        Threading.Thread.Sleep(300)
        ' The seek lands before the tiles, so the screen must show red again, not the blue tiles
        ' drawn before the seek.
        Assert.InRange(currentpos, 500, 1500)
        Assert.Equal(RED, App.Cdg(Function(w) App.MiddleColour(w.pbCDGScreen)))
        App.Run(Sub() App.Main.btnPlayerStop.PerformClick())
    End Sub

    <Fact>
    Public Sub ThePreviewMenuTogglesThePreviewAndTheFrameRate()
        Dim toggles As Func(Of ToolStripMenuItem, String) =
            Function(tsmi)
                App.Run(Sub() tsmi.PerformClick())
                ' After one click, reads the preview flag, the frame rate check and both saved
                ' settings, joined by slashes.
                Return App.Get(Function() bCDGPreviewEnabled & "/" & App.Main.tsmiFrameRate.Checked & "/" & GetSetting(App.Product, "PlayerSettings", "CDGPreviewEnabled", "") & "/" & GetSetting(App.Product, "PlayerSettings", "ShowFrameRate", ""))
            End Function
        ' Both start off, since each click toggles.
        If App.Get(Function() bCDGPreviewEnabled) Then App.Run(Sub() App.Main.tsmiShowCDGView.PerformClick())
        If App.Get(Function() App.Main.tsmiFrameRate.Checked) Then App.Run(Sub() App.Main.tsmiFrameRate.PerformClick())

        Assert.Equal("True/False/1/0", toggles(App.Main.tsmiShowCDGView))
        Assert.Equal("False/False/0/0", toggles(App.Main.tsmiShowCDGView))
        ' Turning the frame rate on also turns the preview flag on, and turning it off turns the
        ' flag off, while the saved preview setting stays 0.
        Assert.Equal("True/True/0/1", toggles(App.Main.tsmiFrameRate))
        Assert.Equal("False/False/0/0", toggles(App.Main.tsmiFrameRate))
    End Sub

    <Fact>
    Public Sub TheCdgWindowsMenuTogglesFullScreenAndOnTopAndItsPlaceComesBack()
        WriteMp3(Path.Combine(strFolder, "Long.mp3"), 6)
        ' The six-second song outlasts the window steps; the CDG file holds only a preset of the
        ' screen to entry 0.
        WriteCdg(Path.Combine(strFolder, "Long.cdg"), {Packet(1, 0)})
        App.Queue(Path.Combine(strFolder, "Long.cdg"))
        App.Post(Sub() App.Main.btnPlayerPlay.PerformClick())
        App.WaitForCdg(Function(w) Not mStop AndAlso w.Visible, "the CDG window to show")
        ' Wraps a step as a function for App.Cdg, so it runs on the CDG thread and this thread
        ' waits for it.
        Dim run As Action(Of Action(Of frmCDGWindow)) = Sub(act) App.Cdg(Function(w)
                                                                              act(w)
                                                                              Return True
                                                                          End Function)
        Try
            ' The window's place and size are saved, and the next start reads them back. Mono's X11
            ' driver later replays the sizes in between from whichever thread pumps events, so the
            ' main window's thread waits, and the place is read as the load leaves it.
            Dim rectLoaded As Rectangle = App.Get(Function() App.Cdg(Function(w)
                                                                         ' The window is moved elsewhere between save and
                                                                         ' load, so the bounds returned can only come from
                                                                         ' the saved settings.
                                                                         w.Bounds = New Rectangle(110, 90, 420, 330)
                                                                         w.SaveCDGSettings()
                                                                         w.Bounds = New Rectangle(10, 10, 200, 200)
                                                                         w.LoadCDGWindowSettings()
                                                                         Return w.Bounds
                                                                     End Function))
            Assert.Equal(New Rectangle(110, 90, 420, 330), rectLoaded)

            run(Sub(w)
                    ' The window is moved off the origin first, so the first screen's item is seen
                    ' to move it.
                    w.Location = New Point(40, 30)
                    w.Screen1ToolStripMenuItem.PerformClick()
                End Sub)
            Assert.Equal(New Point(0, 0), App.Cdg(Function(w) w.Location))

            ' Mono reports no maximized state under X11, so a toggle shows as the full screen flag
            ' and the border that it takes away.
            Dim toggle As Func(Of Action(Of frmCDGWindow), String) =
                Function(act)
                    run(act)
                    Dim strState As String = App.Cdg(Function(w) w.bIsFullScreen & "/" & w.FormBorderStyle.ToString & "/" & w.bAlwaysOnTop)
                    ' Each toggle then quits full screen, so the next one starts windowed.
                    run(Sub(w)
                            w.bIsFullScreen = False
                            w.QuitCDGWindowFullScreen()
                        End Sub)
                    Return strState
                End Function
            ' The on-top item flips the current state, so the expected strings are built from it.
            Dim bOnTop As Boolean = App.Cdg(Function(w) w.bAlwaysOnTop)
            Assert.Equal("True/None/" & bOnTop, toggle(Sub(w) w.tsmiFullScreenToggle.PerformClick()))
            Assert.Equal("True/None/" & bOnTop, toggle(Sub(w) App.Raise(w.pbCDGScreen, "OnDoubleClick", EventArgs.Empty)))
            ' The on-top item alone leaves full screen off, and the sizable tool border shows that
            ' the earlier quit restored it.
            Assert.Equal("False/SizableToolWindow/" & Not bOnTop, toggle(Sub(w) w.AlwaysOnTopToolStripMenuItem.PerformClick()))
            Assert.Equal(If(bOnTop, "0", "1"), GetSetting(App.Product, "CDGWindow", "AlwaysOnTop", ""))
        Finally
            ' Stops the song even when an assert fails, so it does not run into the next test.
            App.Run(Sub() App.Main.btnPlayerStop.PerformClick())
        End Try
    End Sub

    <Fact>
    Public Sub TheIntermissionShowsTheNextSongAndSingerTheMessageTheBackgroundsInTurnAndPlaysMusic()
        Dim strBackgrounds() As String = WriteIntermissionFiles(strFolder)
        Dim strMusic As String = Path.Combine(strFolder, "Interlude.mp3")
        For Each strKey As String In {"ShowIntermission", "ShowNextSong", "ShowNextSinger", "ShowCustomMessage", "ShowBackgroundImages", "PlayMusic"}
            SaveSetting(App.Product, "IntermissionScreen", strKey, "1")
        Next
        ' Showing images in turn, not at random, makes the next intermission show the other file.
        SaveSetting(App.Product, "IntermissionScreen", "RandomizeImages", "0")
        SaveSetting(App.Product, "IntermissionScreenBackground", "File1", strBackgrounds(0))
        SaveSetting(App.Product, "IntermissionScreenBackground", "File2", strBackgrounds(1))
        SaveSetting(App.Product, "IntermissionScreenMusic", "File1", strMusic)
        SaveSetting(App.Product, "IntermissionFont", "SongFontSize", "20")
        ' Style 1 is FontStyle.Bold; the colour is stored in Win32 form.
        SaveSetting(App.Product, "IntermissionFont", "SongFontStyle", "1")
        SaveSetting(App.Product, "IntermissionFont", "SongFontColor", ColorTranslator.ToWin32(Color.Red).ToString)
        Dim strSong As String = WriteSong(strFolder, "One", 1)
        ' The singer dialog opens; the answer types Ann and clicks OK, which gives the row its
        ' singer.
        App.Run(Sub() App.Main.AddSongToPlayList(New ListViewItem({"One", "Band", "", "", "", strSong, "File"})),
                App.Click("OK", Sub(f) CType(f, frmSingerSelect).cbSinger.Text = "Ann"))
        Try
            CustomMessage = "Welcome"
            bIntermissionSettingsChanged = True
            App.WaitForCdg(Function(w) w.Visible AndAlso w.pbIntermission.Visible AndAlso w.lblNextSong.Visible, "the intermission screen")
            ' Kept so the next intermission can be shown to differ.
            Dim strFirst As String = App.Cdg(Function(w) w.pbIntermission.ImageLocation)
            Assert.Equal({"Next Song: One", "Next Singer: Ann", "Welcome", "20", "Bold", Color.Red.ToArgb.ToString},
                         App.Cdg(Function(w) {w.lblNextSong.Text, w.lblNextSinger.Text, w.lblCustomMessage.Text,
                                              w.lblNextSong.Font.Size.ToString, w.lblNextSong.Font.Style.ToString, w.lblNextSong.ForeColor.ToArgb.ToString}))
            ' The music counts as playing once the artist label reads Interlude, its file's name.
            App.WaitFor(Function() App.Main.lblPlayerArtistName.Text = "Interlude", "the intermission music's title")

            App.Post(Sub() App.Main.btnPlayerPlay.PerformClick())
            App.WaitForCdg(Function(w) strCDGScreenMode = "Playing" AndAlso Not w.pbIntermission.Visible, "the song to replace the intermission")
            ' The one-second song stops quickly, and then the intermission must come back.
            App.WaitForCdg(Function(w) mStop AndAlso w.pbIntermission.Visible, "the next intermission")
            ' Except drops the first image, and Single requires exactly one to be left.
            Assert.Equal(strBackgrounds.Except({strFirst}).Single, App.Cdg(Function(w) w.pbIntermission.ImageLocation))
        Finally
            ' Turned off even on failure, so later tests play without it; the other saved settings
            ' remain.
            SaveSetting(App.Product, "IntermissionScreen", "ShowIntermission", "0")
            bIntermissionSettingsChanged = True
        End Try
    End Sub

End Class
