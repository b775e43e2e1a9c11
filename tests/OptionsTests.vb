Imports WMPLib

''' <summary>
''' The Options dialog's CDG window, intermission and soundboard settings, from the Configure button.
''' </summary>
<Collection("App")>
Public Class OptionsTests

    ''' <summary>
    ''' One folder per test instance, named with a new GUID.
    ''' </summary>
    Private ReadOnly strFolder As String = Path.Combine(App.Folder, "options-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(strFolder)
        App.Messages.Clear()
    End Sub

    ''' <summary>
    ''' Reads the stored value through GetSetting under App.Product, and returns "(none)" when the
    ''' key does not exist.
    ''' </summary>
    Private Shared Function Setting(ByVal section As String, ByVal key As String) As String
        Return GetSetting(App.Product, section, key, "(none)")
    End Function

    <Fact>
    Public Sub CancelKeepsTheSavedSettings()
        SaveSetting(App.Product, "IntermissionScreen", "CustomMessage", "Kept")
        Dim strEnable As String = Setting("Soundboard", "Enable")
        ' Values changed in the dialog and then left with False leave the stored settings and the
        ' soundboard panel as they were.
        App.InOptions(Sub(fo)
                          fo.tcTabs.SelectedTab = fo.tpPartyScreen
                          fo.txtIntermissionDisplayMsg.Text = "Changed"
                          fo.cbSBEnable.Checked = False
                      End Sub, False)
        Assert.Equal({"Kept", strEnable}, {Setting("IntermissionScreen", "CustomMessage"), Setting("Soundboard", "Enable")})
        Assert.True(App.Get(Function() App.Main.pnlSoundboard.Enabled))
    End Sub

    <Fact>
    Public Sub IntermissionOptionsAreSavedAndTheIntermissionScreenReloadsThem()
        ' Writes bg1.png, bg2.png and Interlude.mp3 into the folder.
        Dim strImages() As String = WriteIntermissionFiles(strFolder)
        Dim strMusic As String = Path.Combine(strFolder, "Interlude.mp3")
        Dim strNumbers As String = ""
        Dim intColour As Integer

        Try
            App.InOptions(Sub(fo)
                              fo.tcTabs.SelectedTab = fo.tpPartyScreen
                              fo.cbShowIntermission.Checked = True
                              fo.cbIntermissionShowSong.Checked = False
                              fo.cbIntermissionShowSinger.Checked = True
                              fo.cbIntermissionDisplayMsg.Checked = True
                              fo.txtIntermissionDisplayMsg.Text = "Hello"
                              fo.cbIntermissionShowBG.Checked = True
                              fo.cbIntermissionPlayMusic.Checked = True
                              fo.cbIntermissionRandomImage.Checked = True
                              fo.cbIntermissionRandomMusic.Checked = False
                              ' The open dialog is answered with both images quoted in one string,
                              ' so both are added. Removing the first renumbers bg2.png to 1, and
                              ' File2 becomes "NONE".
                              fo.btnAddBG.PerformClick()
                              fo.lvIntermissionBG.Items(0).Selected = True
                              fo.btnRemoveBG.PerformClick()
                              strNumbers = String.Join("|", fo.lvIntermissionBG.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "=" & Path.GetFileName(i.SubItems(1).Text)))
                              fo.btnAddMusic.PerformClick()
                              ' The font dialog's answer picks "10" from its rightmost ListBox.
                              ' The colour dialog's answer clicks the first SmallColorControl
                              ' swatch.
                              fo.btnSongFont.PerformClick()
                              fo.btnSongColor.PerformClick()
                              intColour = ColorTranslator.ToWin32(fo.cdgColorSelect.Color)
                              ' The colour is already stored, as a Win32 colour number, while
                              ' Options is still open.
                              Assert.Equal(intColour.ToString, Setting("IntermissionFont", "SongFontColor"))
                          End Sub, True,
                          App.ChooseFile("""" & strImages(0) & """ """ & strImages(1) & """", "Open"),
                          App.ChooseFile(strMusic, "Open"),
                          App.Click("OK", Sub(f)
                                              Dim lbSizes As ListBox = App.FindControls(Of ListBox)(f).OrderBy(Function(l) l.Left).Last
                                              lbSizes.SelectedItem = lbSizes.Items.Cast(Of Object).First(Function(o) o.ToString = "10")
                                          End Sub),
                          App.Click("OK", Sub(f) App.Raise(App.FindControls(Of Control)(f).First(Function(c) c.GetType.Name = "SmallColorControl"), "OnClick", EventArgs.Empty)))

            Assert.Equal("1=bg2.png", strNumbers)
            Assert.Equal({"1", "0", "1", "1", "Hello", "1", "1", "1", "0"},
                         {"ShowIntermission", "ShowNextSong", "ShowNextSinger", "ShowCustomMessage", "CustomMessage", "ShowBackgroundImages", "PlayMusic", "RandomizeImages", "RandomizeMusic"}.Select(Function(k) Setting("IntermissionScreen", k)))
            Assert.Equal({strImages(1), "NONE", strMusic, "10"},
                         {Setting("IntermissionScreenBackground", "File1"), Setting("IntermissionScreenBackground", "File2"),
                          Setting("IntermissionScreenMusic", "File1"), Setting("IntermissionFont", "SongFontSize")})
            ' Waits until the CDG window's intermission labels and image show the saved font size,
            ' colour, message and remaining background.
            App.WaitForCdg(Function(w) w.lblNextSong.Font.Size = 10 AndAlso w.lblNextSong.ForeColor = ColorTranslator.FromWin32(intColour) AndAlso
                                        w.lblCustomMessage.Text = "Hello" AndAlso w.pbIntermission.ImageLocation = strImages(1), "the intermission screen to reload")
        Finally
            ' Turns the intermission back off and raises bIntermissionSettingsChanged, so that the
            ' intermission does not carry over into later tests.
            SaveSetting(App.Product, "IntermissionScreen", "ShowIntermission", "0")
            bIntermissionSettingsChanged = True
        End Try
    End Sub

    <Fact>
    Public Sub SoundboardEntriesAreAddedEditedAndRemovedAndTheSoundboardReloads()
        Try
            ' DeleteSetting raises an error when the section does not exist, which the empty Catch
            ' ignores, so the soundboard always starts with no entries.
            DeleteSetting(App.Product, "SoundboardFiles")
        Catch
        End Try
        Dim strHorn As String = Path.Combine(strFolder, "horn.wav")
        Dim strBell As String = Path.Combine(strFolder, "bell.wav")
        File.WriteAllBytes(strHorn, {})
        File.WriteAllBytes(strBell, {})
        Dim lstSeen As New List(Of String)
        ' The returned answer records the numbers offered in the drop-down, then picks the given
        ' number and clicks OK.
        Dim choose As Func(Of String, Action(Of Form)) =
            Function(number) Sub(f)
                                 Dim ss As frmSoundSelect = CType(f, frmSoundSelect)
                                 lstSeen.Add(String.Join(",", ss.cbNumber.Items.Cast(Of String)))
                                 ss.cbNumber.SelectedItem = number
                                 ss.btnOK.PerformClick()
                             End Sub

        App.InOptions(Sub(fo)
                          fo.tcTabs.SelectedTab = fo.tpSoundboard
                          fo.btnSBAdd.PerformClick()
                          fo.btnSBAdd.PerformClick()
                          ' Editing the first entry offers its own number 3 again but not 5, which
                          ' bell already holds. Picking 7 moves horn there, and removing "5"
                          ' clears bell.
                          fo.lvSoundList.Items(0).Selected = True
                          fo.btnSBEdit.PerformClick()
                          fo.lvSoundList.SelectedItems.Clear()
                          fo.lvSoundList.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "5").Selected = True
                          fo.btnSBRemove.PerformClick()
                      End Sub, True,
                      App.Drive(Sub(f)
                                    Dim ss As frmSoundSelect = CType(f, frmSoundSelect)
                                    ' OK with no file, then OK with a file that does not exist,
                                    ' each give "You must select a valid file." Browse chooses
                                    ' horn.wav and fills the description "horn". OK without a
                                    ' number is refused before 3 is picked.
                                    ss.btnOK.PerformClick()
                                    ss.txtFileName.Text = Path.Combine(strFolder, "missing.wav")
                                    ss.btnOK.PerformClick()
                                    ss.btnBrowse.PerformClick()
                                    lstSeen.Add(ss.txtDescription.Text)
                                    ss.btnOK.PerformClick()
                                    choose("3")(f)
                                End Sub),
                      App.Click("OK"), App.Click("OK"), App.ChooseFile(strHorn, "Open"), App.Click("OK"),
                      App.Drive(Sub(f)
                                    CType(f, frmSoundSelect).txtFileName.Text = strBell
                                    choose("5")(f)
                                End Sub),
                      App.Drive(choose("7")))

        Assert.Equal({"You must select a valid file.", "You must select a valid file.", "You must select a valid number assignment."}, App.Messages.Skip(2).Where(Function(m) m.StartsWith("You must")))
        Assert.Equal("horn", lstSeen(0))
        Assert.DoesNotContain("3", lstSeen(2).Split(","c))
        Assert.Contains("3", lstSeen(3).Split(","c))
        Assert.DoesNotContain("5", lstSeen(3).Split(","c))
        Assert.Equal({strHorn, "horn", "(none)", "(none)"}, {Setting("SoundboardFiles", "FileName7"), Setting("SoundboardFiles", "FileDescription7"), Setting("SoundboardFiles", "FileName3"), Setting("SoundboardFiles", "FileName5")})

        ' SBPlayer is private, so it is read by reflection to check what the soundboard is
        ' playing.
        Dim wmpBoard As WindowsMediaPlayer = CType(GetType(frmMain).GetField("SBPlayer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(App.Main), WindowsMediaPlayer)
        App.Run(Sub() App.Main.btnSB7.PerformClick())
        Assert.Equal({strHorn, WMPPlayState.wmppsPlaying.ToString, "horn"}, App.Get(Function() {wmpBoard.URL, wmpBoard.playState.ToString, App.Main.ttSoundBoard.GetToolTip(App.Main.btnSB7)}))
        ' Slot 3 is now empty. Its button stops the player and leaves the last URL in place.
        App.Run(Sub() App.Main.btnSB3.PerformClick())
        Assert.Equal({strHorn, WMPPlayState.wmppsStopped.ToString}, App.Get(Function() {wmpBoard.URL, wmpBoard.playState.ToString}))

        ' Saves cbSBEnable with True and returns whether the soundboard panel is enabled
        ' afterwards.
        Dim enable As Func(Of Boolean, Boolean) = Function(bEnable)
                                                      App.InOptions(Sub(fo)
                                                                        fo.cbSBEnable.Checked = bEnable
                                                                    End Sub, True)
                                                      Return App.Get(Function() App.Main.pnlSoundboard.Enabled)
                                                  End Function
        Assert.False(enable(False))
        Assert.True(enable(True))
    End Sub

    <Fact>
    Public Sub CdgWindowOptionsAreSavedAndTheCdgWindowPicksThemUp()
        ' Anything other than "0", including no value at all, counts as on, and the option is set
        ' to the opposite.
        Dim bOnTop As Boolean = Setting("CDGWindow", "AlwaysOnTop") <> "0"
        ' The CDG window's loop saves its own state too, so it waits between two passes while OK
        ' saves, and then reads the new settings first, as it does when OK comes between passes.
        Dim evtWaiting As New Threading.ManualResetEvent(False), evtGo As New Threading.ManualResetEvent(False)
        ' The posted delegate parks the CDG window's thread between two passes until evtGo is set.
        ' evtGo is set in Finally so that the window is released even if the dialog fails.
        App.Main.mCDGWindow.BeginInvoke(Sub()
                                            evtWaiting.Set()
                                            evtGo.WaitOne()
                                        End Sub)
        evtWaiting.WaitOne()
        Try
            App.InOptions(Sub(fo)
                              fo.tcTabs.SelectedTab = fo.tpPlayer
                              fo.cbCDGOnTop.Checked = Not bOnTop
                              fo.cbCDGFullScreen.Checked = False
                              fo.cmbCDGDefaultScreen.SelectedItem = "1"
                          End Sub, True)
        Finally
            evtGo.Set()
        End Try
        Assert.Equal({If(bOnTop, "0", "1"), "0", "1"}, {"AlwaysOnTop", "DefaultFullScreen", "DefaultScreen"}.Select(Function(k) Setting("CDGWindow", k)))
        ' Waits for the window itself to take up the flipped AlwaysOnTop value.
        App.WaitForCdg(Function(w) w.bAlwaysOnTop = Not bOnTop, "the CDG window to take the new setting")

        ' Reset deletes the CDG window's settings, and the window goes back to its first place.
        App.InOptions(Sub(fo)
                          fo.tcTabs.SelectedTab = fo.tpPlayer
                          fo.cbResetCDGWindow.Checked = True
                      End Sub, True)
        Assert.Equal({"(none)", "(none)"}, {Setting("CDGWindow", "DefaultScreen"), Setting("CDGWindow", "DefaultFullScreen")})
        ' After the reset the window returns to (20, 20) and clears bResetCDGScreenPos.
        App.WaitForCdg(Function(w) Not bResetCDGScreenPos AndAlso w.Location = New Point(20, 20), "the CDG window to go back to its first place")
    End Sub

    <Fact>
    Public Sub OnlyTwentySoundboardEntriesAreTaken()
        ' Filling FileName1 to FileName20 uses every slot, so Add is refused with a message.
        ' Finally removes the section again.
        For i As Integer = 1 To 20
            SaveSetting(App.Product, "SoundboardFiles", "FileName" & i, "/sounds/" & i & ".wav")
        Next
        Try
            App.InOptions(Sub(fo)
                              fo.tcTabs.SelectedTab = fo.tpSoundboard
                              fo.btnSBAdd.PerformClick()
                          End Sub, False, App.Click("OK"))
        Finally
            DeleteSetting(App.Product, "SoundboardFiles")
        End Try
        Assert.Equal("A maximum of 20 sound files are supported.  No more can be added.", App.Messages.Last)
    End Sub

End Class
