' Runs the playlist and soundboard side of the main form: buttons reorder playlist rows,
' drag-and-drop moves search results into the playlist, and a double-click loads a queued row into
' the player. Every reorder ends in UpdateNextSong, which keeps NextSongName and NextSingerName in
' step with the top of the playlist. A display timer writes the player labels. Soundboard slots
' are read from saved settings into SoundBoardButtons and SoundBoardFiles, and each button plays
' its slot. Another timer runs a check against connSongDB and pauses playback when it fails.
Imports System.Data.OleDb
Imports CDGNet
Imports System.Runtime.InteropServices
Imports System.IO.Path
Imports Un4seen.Bass
Imports ICSharpCode.SharpZipLib.Zip

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Swaps the selected row with the one above. With intPos = 3, a clone of row 2 goes in at 3
    ''' and a clone of row 3 goes in at 2. Removing both originals leaves the clone of row 3 at 2
    ''' and the clone of row 2 at 3. Clones are needed because an item instance can sit in only one
    ''' ListView slot. After the swap, the moved row is reselected at intPos - 1.
    ''' </summary>
    Private Sub btnPlaylistMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlaylistMoveUp.Click
        If lvPlayList.SelectedItems.Count > 0 Then
            Dim intPos As Integer = lvPlayList.SelectedItems(0).Index
            If intPos > 0 Then
                Dim loSwapitem, loSelecteditem As ListViewItem
                loSwapitem = lvPlayList.Items(intPos)
                loSelecteditem = lvPlayList.Items(intPos - 1)
                lvPlayList.Items.Insert(intPos, loSelecteditem.Clone)
                lvPlayList.Items.Insert(intPos - 1, loSwapitem.Clone)
                lvPlayList.Items.Remove(loSwapitem)
                lvPlayList.Items.Remove(loSelecteditem)
                lvPlayList.Items(intPos - 1).Selected = True
            End If
            ' Runs even when the top row was selected and nothing moved, so the next-song fields
            ' are refreshed anyway.
            UpdateNextSong()
        End If
    End Sub


    ''' <summary>
    ''' Mirror of the move-up swap. With intPos = 1, inserting clones at 1 and 2 and removing the
    ''' originals leaves the old row 2 at 1 and the moved row at 2, which is then selected. The last
    ''' row is left alone.
    ''' </summary>
    Private Sub btnPlaylistMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlaylistMoveDown.Click
        If lvPlayList.SelectedItems.Count > 0 Then
            Dim intPos As Integer = lvPlayList.SelectedItems(0).Index
            If intPos < (lvPlayList.Items.Count - 1) Then
                Dim loSwapitem, loSelecteditem As ListViewItem
                loSwapitem = lvPlayList.Items(intPos)
                loSelecteditem = lvPlayList.Items(intPos + 1)
                lvPlayList.Items.Insert(intPos, loSelecteditem.Clone)
                lvPlayList.Items.Insert(intPos + 1, loSwapitem.Clone)
                lvPlayList.Items.Remove(loSwapitem)
                lvPlayList.Items.Remove(loSelecteditem)
                lvPlayList.Items(intPos + 1).Selected = True
            End If
            UpdateNextSong()
        End If
    End Sub

    ''' <summary>
    ''' Puts a clone of the selected row at index 0, then removes the original, which has shifted to
    ''' intPos + 1. The clone at the top is selected.
    ''' </summary>
    Private Sub btnPlaylistMoveToTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlaylistMoveToTop.Click
        If lvPlayList.SelectedItems.Count > 0 Then
            Dim intPos As Integer = lvPlayList.SelectedItems(0).Index
            If intPos > 0 Then
                Dim loSelecteditem As ListViewItem
                loSelecteditem = lvPlayList.Items(intPos)
                lvPlayList.Items.Insert(0, loSelecteditem.Clone)
                lvPlayList.Items.Remove(loSelecteditem)
                lvPlayList.Items(0).Selected = True
            End If
            UpdateNextSong()
        End If
    End Sub

    ''' <summary>
    ''' Appends a clone of the selected row and removes the original, so the moved row ends up last
    ''' and is selected there.
    ''' </summary>
    Private Sub btnPlaylistMoveToEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlaylistMoveToEnd.Click
        If lvPlayList.SelectedItems.Count > 0 Then
            Dim intPos As Integer = lvPlayList.SelectedItems(0).Index
            If intPos < (lvPlayList.Items.Count - 1) Then
                Dim loSelecteditem As ListViewItem
                loSelecteditem = lvPlayList.Items(intPos)
                lvPlayList.Items.Add(loSelecteditem.Clone)
                lvPlayList.Items.Remove(loSelecteditem)
                lvPlayList.Items(lvPlayList.Items.Count - 1).Selected = True
            End If
            UpdateNextSong()
        End If

    End Sub

    ''' <summary>
    ''' While playback is stopped and a file is loaded, that loaded song is the next one. Otherwise
    ''' the top playlist row supplies the values: column 0 holds the singer and column 1 the song.
    ''' An empty playlist blanks both.
    ''' </summary>
    Private Sub UpdateNextSong()
        If mStop And strPlayerCurrentFile <> "" Then
            NextSongName = strPlayerCurrentSongName
            NextSingerName = strPlayerCurrentSinger
        Else
            If lvPlayList.Items.Count > 0 Then
                NextSongName = lvPlayList.Items(0).SubItems(1).Text
                NextSingerName = lvPlayList.Items(0).Text
            Else
                NextSongName = ""
                NextSingerName = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' When tmrPlayer is running with a song loaded, the labels show an intermission screen.
    ''' "Singing:" then repeats strPlayerScreenSongName as last set by the branches below. Each
    ''' label is cut to a fixed width with Substring(0, Min(n, length)), so a 50-character line
    ''' shows its first 40 and a short one shows whole.
    ''' </summary>
    Private Sub tmrPlayerDisplay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPlayerDisplay.Tick
        If tmrPlayer.Enabled = True And strPlayerCurrentSongName <> "" Then
            lblPlayerSongName.Text = "Intermission"
            lblPlayerArtistName.Text = ("Up Next: " & strPlayerCurrentSinger).Substring(0, Math.Min(40, ("Up Next: " & strPlayerCurrentSinger).Length))
            lblPlayerSingerName.Text = ("Singing: " & strPlayerScreenSongName).Substring(0, Math.Min(40, ("Singing: " & strPlayerScreenSongName).Length))
        Else
            If strPlayerCurrentSongName <> "" Then

                ' Remembered here so the intermission branch above can still show the song after
                ' tmrPlayer starts.
                strPlayerScreenSongName = strPlayerCurrentSongName
                lblPlayerSongName.Text = strPlayerScreenSongName.Substring(0, Math.Min(35, strPlayerScreenSongName.Length))
                lblPlayerArtistName.Text = strPlayerCurrentArtist.Substring(0, Math.Min(40, strPlayerCurrentArtist.Length))
                lblPlayerSingerName.Text = ("Singer: " & strPlayerCurrentSinger).Substring(0, Math.Min(40, ("Singer: " & strPlayerCurrentSinger).Length))

            Else

                ' if no song is playing, display intermission song
                strPlayerScreenSongName = "Intermission"
                lblPlayerSongName.Text = strPlayerScreenSongName.Substring(0, Math.Min(35, strPlayerScreenSongName.Length))
                lblPlayerArtistName.Text = CurrentIntermissionSong.Substring(0, Math.Min(40, CurrentIntermissionSong.Length))
                lblPlayerSingerName.Text = ""
            End If

        End If

    End Sub

    ''' <summary>
    ''' The volume and key buttons pass fixed steps, 5 for volume and 1 for key, signed by
    ''' direction.
    ''' </summary>
    Private Sub pbVolUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbVolUp.Click
        AdjustVolume(5)
    End Sub

    Private Sub pbVolDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbVolDown.Click
        AdjustVolume(-5)
    End Sub

    Private Sub pbKeyUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbKeyUp.Click
        AdjustPitch(1)
    End Sub

    Private Sub pbKeyDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbKeyDown.Click
        AdjustPitch(-1)
    End Sub

    ''' <summary>
    ''' The steps run in order: cancel any pending interval, stop playback only if it is running,
    ''' return the song to history, then empty the player.
    ''' </summary>
    Private Sub btnPlayerClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlayerClear.Click
        'do we need to stop the playlist after current song?
        StopIntervalTimer()
        'stop and clear the current song
        If Not mStop Then StopPlayback()
        'add current song back to search screen if needed
        AddCurrentSongToHistory()
        'clear out player
        ClearSongFromPlayer()
    End Sub

    ''' <summary>
    ''' The dropped payload must be a ListViewItem, the type lvSearchDatabase_ItemDrag puts on the
    ''' drag. That item goes straight to AddSongToPlayList.
    ''' </summary>
    Private Sub lvPlayList_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvPlayList.DragDrop
        If sender Is Nothing Then Exit Sub
        If TypeOf sender Is System.Windows.Forms.ListView Then
            If e.Data.GetDataPresent(GetType(ListViewItem)) Then
                ' get the item, and pull string from it
                AddSongToPlayList(e.Data.GetData(GetType(ListViewItem)))
            End If
        End If
    End Sub

    Private Sub lvSearchDatabase_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lvSearchDatabase.ItemDrag
        If sender Is Nothing Then Exit Sub
        If TypeOf sender Is System.Windows.Forms.ListView Then
            Dim lv As System.Windows.Forms.ListView
            lv = sender

            ' Drags the search row as a Move. A target accepts it only if its DragEnter sets a
            ' matching effect.
            lv.DoDragDrop(e.Item, DragDropEffects.Move)
        End If
    End Sub

    ''' <summary>
    ''' Any other payload keeps the default effect, so the drop is refused.
    ''' </summary>
    Private Sub lvSearchDatabase_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvSearchDatabase.DragEnter
        If sender Is Nothing Then Exit Sub
        If TypeOf sender Is System.Windows.Forms.ListView Then
            If e.Data.GetDataPresent(GetType(ListViewItem)) Then
                e.Effect = DragDropEffects.Move
            End If
        End If
    End Sub

    Private Sub lvPlayList_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvPlayList.DragEnter
        If sender Is Nothing Then Exit Sub
        If TypeOf sender Is System.Windows.Forms.ListView Then
            If e.Data.GetDataPresent(GetType(ListViewItem)) Then
                e.Effect = DragDropEffects.Move
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records whether a song was playing before stopping it, so the newly loaded row starts
    ''' playing automatically only in that case.
    ''' </summary>
    Private Sub lvPlayList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvPlayList.DoubleClick
        'do we need to stop the playlist after current song?
        StopIntervalTimer()
        Dim bIsPlaying As Boolean = False

        'stop and clear the current song
        If Not mStop Then
            bIsPlaying = True
            StopPlayback()
        End If

        ' With no selection, a song that was playing stays stopped and the player keeps its
        ' current song.
        If lvPlayList.SelectedItems.Count > 0 Then

            'add current song back to search screen if needed
            AddCurrentSongToHistory()

            'clear out player
            ClearSongFromPlayer()


            ' LoadSong reads the row first, and only then is the row removed from the queue. Doing
            ' it the other way round would leave SelectedItems empty.
            LoadSong(lvPlayList.SelectedItems(0))

            lvPlayList.Items.Remove(lvPlayList.SelectedItems(0))

            If bIsPlaying Then
                btnPlayerPlay_Click(sender, e)
            End If

        End If
    End Sub

    Private Sub lvPlayList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub pnlConfigure_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    ''' <summary>
    ''' The spinner text carries an "s" suffix. "30s" parses as 30 and is saved with the suffix
    ''' kept, while text that still fails to parse is not saved.
    ''' </summary>
    Private Sub txtPlaylistInterval_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPlaylistInterval.SelectedItemChanged
        Dim txt As String = txtPlaylistInterval.Text.Replace("s", "")
        Dim intResult As Integer = 0
        If Integer.TryParse(txt, intResult) Then
            SaveSetting(Application.ProductName, "PlayerSettings", "IntervalTime", txtPlaylistInterval.Text)
        End If

    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        MessageBox.Show("Help File Coming Soon.  Please email helpdesk@mail.example with questions or comments.", "Help Under Construction")
    End Sub

    Private Sub LoadSoundBoard()
        ' An Enable setting of 0 greys out the panel and stops any sound playing. A missing
        ' setting defaults to 1, which means enabled.
        If GetSetting(Application.ProductName, "Soundboard", "Enable", 1) = 0 Then
            pnlSoundboard.Enabled = False
            SBPlayer.controls.stop()
        Else
            pnlSoundboard.Enabled = True
            ' Array index i - 1 maps to button btnSB(i), so slot numbers 1 to 20 match the
            ' settings keys FileName1 to FileName20.
            SoundBoardButtons(0) = btnSB1
            SoundBoardButtons(1) = btnSB2
            SoundBoardButtons(2) = btnSB3
            SoundBoardButtons(3) = btnSB4
            SoundBoardButtons(4) = btnSB5
            SoundBoardButtons(5) = btnSB6
            SoundBoardButtons(6) = btnSB7
            SoundBoardButtons(7) = btnSB8
            SoundBoardButtons(8) = btnSB9
            SoundBoardButtons(9) = btnSB10
            SoundBoardButtons(10) = btnSB11
            SoundBoardButtons(11) = btnSB12
            SoundBoardButtons(12) = btnSB13
            SoundBoardButtons(13) = btnSB14
            SoundBoardButtons(14) = btnSB15
            SoundBoardButtons(15) = btnSB16
            SoundBoardButtons(16) = btnSB17
            SoundBoardButtons(17) = btnSB18
            SoundBoardButtons(18) = btnSB19
            SoundBoardButtons(19) = btnSB20

            For i As Integer = 1 To 20
                ' The "[NOFILE]" default marks an unset slot. Such a slot gets an empty tooltip
                ' and an empty path, so its button plays nothing.
                If GetSetting(Application.ProductName, "SoundboardFiles", "FileName" & i.ToString, "[NOFILE]") <> "[NOFILE]" Then
                    ttSoundBoard.SetToolTip(SoundBoardButtons(i - 1), GetSetting(Application.ProductName, "SoundboardFiles", "FileDescription" & i.ToString, ""))
                    SoundBoardFiles(i - 1) = GetSetting(Application.ProductName, "SoundboardFiles", "FileName" & i.ToString, "[NOFILE]")
                Else
                    ttSoundBoard.SetToolTip(SoundBoardButtons(i - 1), "")
                    SoundBoardFiles(i - 1) = ""
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' The slot comes from the button caption, so a caption of "7" plays SoundBoardFiles(6).
    ''' Captions must stay numeric in the range 1 to 20, or Integer.Parse or the array index will
    ''' throw.
    ''' </summary>
    Private Sub btnSB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSB1.Click, btnSB2.Click, btnSB3.Click, btnSB4.Click, btnSB5.Click, btnSB6.Click, btnSB7.Click, btnSB8.Click, btnSB9.Click, btnSB10.Click, btnSB11.Click, btnSB12.Click, btnSB13.Click, btnSB14.Click, btnSB15.Click, btnSB16.Click, btnSB17.Click, btnSB18.Click, btnSB19.Click, btnSB20.Click
        ' Any sound already playing stops first. A click on an empty or missing file therefore
        ' just silences the board.
        SBPlayer.controls.stop()
        Dim strFile As String = SoundBoardFiles(Integer.Parse(CType(sender, Button).Text) - 1)
        If IO.File.Exists(strFile) Then
            SBPlayer.URL = strFile
            SBPlayer.controls.play()
        End If
    End Sub

    Private Sub lblMute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMute.Click
        ' Mute_Active is flipped before AdjustVolume(0) runs, so the call sees the new state. A
        ' zero step leaves the volume level unchanged.
        If Mute_Active Then
            lblMute.Image = ImageList2.Images(7)
            Mute_Active = False
            AdjustVolume(0)
        Else
            lblMute.Image = ImageList2.Images(8)
            Mute_Active = True
            AdjustVolume(0)
        End If
    End Sub

    Private Sub Timer1_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' On a failed check, DEMO_ONLY is set, playback pauses through the pause handler, and a
        ' message is shown. The interval then becomes 300000 ms, so the same check repeats every 5
        ' minutes. A passing check leaves the timer as it was.
        If Checker.Check(connSongDB) = False Then
            'turn off playback, they are playing a DEMO setup and not licensed
            DEMO_ONLY = True
            btnPlayerPause_Click(sender, e)
            MessageBox.Show("You are using the DEMO version of " & Application.ProductName & ".  " & _
                            "Thank you for trying out this product.  " & _
                            "Pleae visit our website to purchase the product.", _
                            "DEMO Reminder, aka Nag Screen")
            Timer1.Interval = 300000    'every 5 minutes
        End If
    End Sub

End Class
