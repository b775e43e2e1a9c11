''' <summary>
''' Loads player, intermission, soundboard and display-screen preferences from the application's VB
''' registry settings into the dialog's controls, lets the user edit them, and writes them back when
''' OK is clicked. Check boxes map to stored 0/1 values. Soundboard entries are keyed by slot number
''' 1–20, background images by slots 1–25 and intermission music by slots 1–200. Font choices wait
''' in the three temp font fields until ApplyPlayerSettings saves them, while colour choices are
''' written as soon as they are picked; both paths raise shared flags such as
''' bIntermissionSettingsChanged. The database buttons work directly on frmMain.connSongDB: purging
''' rows, exporting to CSV, and backing up or restoring the database file with the connection closed
''' around each copy.
''' </summary>
Public Class frmOptions

    Private PanelList As Panel()
    ''' <summary>
    ''' Working copies of the three intermission fonts. Load seeds them from the global fonts and
    ''' the font buttons replace them. Only ApplyPlayerSettings writes them out, so a font picked
    ''' here is not stored unless OK is clicked.
    ''' </summary>
    Private tempSongFont As System.Drawing.Font
    Private tempSingerFont As System.Drawing.Font
    Private tempMsgFont As System.Drawing.Font

    ''' <summary>
    ''' Fills every control from stored settings. GetSetting is given a default for absent keys, so
    ''' a fresh install still gets sensible values. The soundboard, background and music lists are
    ''' rebuilt from their numbered slot keys, and the screen combo is filled from the monitors
    ''' currently attached.
    ''' </summary>
    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intCount As Integer, intListCount As Integer
        Dim strTempString As String

        'Set the Checkbox states
        If GetSetting(Application.ProductName, "CDGWindow", "AlwaysOnTop", 1) = 1 Then
            cbCDGOnTop.Checked = True
        Else
            cbCDGOnTop.Checked = False
        End If
        If GetSetting(Application.ProductName, "CDGWindow", "DefaultFullScreen", 1) = 1 Then
            cbCDGFullScreen.Checked = True
        Else
            cbCDGFullScreen.Checked = False
        End If
        If GetSetting(Application.ProductName, "IntermissionScreen", "ShowIntermission", 0) = 1 Then
            cbShowIntermission.Checked = True
        Else
            cbShowIntermission.Checked = False
        End If
        If GetSetting(Application.ProductName, "IntermissionScreen", "ShowNextSong", 1) = 1 Then
            cbIntermissionShowSong.Checked = True
        Else
            cbIntermissionShowSong.Checked = False
        End If
        ' Copying the globals here means OK writes the current fonts back unchanged when no font
        ' button is used, and the Style/Name/Size reads in ApplyPlayerSettings have a font to work
        ' with.
        tempSongFont = NextSongFont
        If GetSetting(Application.ProductName, "IntermissionScreen", "ShowNextSinger", 1) = 1 Then
            cbIntermissionShowSinger.Checked = True
        Else
            cbIntermissionShowSinger.Checked = False
        End If
        tempSingerFont = NextSingerFont
        If GetSetting(Application.ProductName, "IntermissionScreen", "ShowCustomMessage", 0) = 1 Then
            cbIntermissionDisplayMsg.Checked = True
        Else
            cbIntermissionDisplayMsg.Checked = False
        End If
        tempMsgFont = CustomMessageFont
        txtIntermissionDisplayMsg.Text = GetSetting(Application.ProductName, "IntermissionScreen", "CustomMessage", "")
        If GetSetting(Application.ProductName, "IntermissionScreen", "ShowBackgroundImages", 0) = 1 Then
            cbIntermissionShowBG.Checked = True
        Else
            cbIntermissionShowBG.Checked = False
        End If
        If GetSetting(Application.ProductName, "IntermissionScreen", "PlayMusic", 0) = 1 Then
            cbIntermissionPlayMusic.Checked = True
        Else
            cbIntermissionPlayMusic.Checked = False
        End If
        If GetSetting(Application.ProductName, "IntermissionScreen", "RandomizeImages", 0) = 1 Then
            cbIntermissionRandomImage.Checked = True
        Else
            cbIntermissionRandomImage.Checked = False
        End If
        If GetSetting(Application.ProductName, "IntermissionScreen", "RandomizeMusic", 0) = 1 Then
            cbIntermissionRandomMusic.Checked = True
        Else
            cbIntermissionRandomMusic.Checked = False
        End If

        If GetSetting(Application.ProductName, "Soundboard", "Enable", 1) = 1 Then
            cbSBEnable.Checked = True
        Else
            cbSBEnable.Checked = False
        End If
        ' Clearing first keeps entries from being doubled if the form is loaded again in the same
        ' session.
        lvSoundList.Items.Clear()
        For intCount = 1 To 20
            ' Slots without a file name are skipped rather than ending the loop, so gaps survive:
            ' with only FileName1 and FileName3 stored, the list shows items 1 and 3. Item text is
            ' the slot number, subitem 1 the description and subitem 2 the path. The save and edit
            ' code relies on that layout.
            If GetSetting(Application.ProductName, "SoundboardFiles", "FileName" & intCount.ToString, "[NOFILE]") <> "[NOFILE]" Then
                Dim tmpLI As New ListViewItem
                tmpLI.Text = intCount.ToString
                tmpLI.SubItems.Add(GetSetting(Application.ProductName, "SoundboardFiles", "FileDescription" & intCount.ToString, ""))
                tmpLI.SubItems.Add(GetSetting(Application.ProductName, "SoundboardFiles", "FileName" & intCount.ToString, "[NOFILE]"))
                lvSoundList.Items.Add(tmpLI)
            End If
        Next

        ' Index 0 is "None" and monitors follow as 1-based strings; for example, two screens give
        ' None, 1, 2.
        cmbCDGDefaultScreen.Items.Clear()
        cmbCDGDefaultScreen.Items.Add("None")
        For intCount = 1 To Screen.AllScreens.Length
            cmbCDGDefaultScreen.Items.Add(intCount.ToString)
        Next

        lvIntermissionBG.Items.Clear()
        ' Unlike the soundboard, reading stops at the first slot holding "NONE". With File1 and
        ' File2 set and File3 "NONE", any File4 is never shown. The save routine writes "NONE"
        ' into every unused slot so stored lists stay contiguous.
        For intListCount = 1 To 25
            strTempString = GetSetting(Application.ProductName, "IntermissionScreenBackground", "File" & intListCount.ToString, "NONE")
            If strTempString = "NONE" Then Exit For
            lvIntermissionBG.Items.Add(intListCount.ToString).SubItems.Add(strTempString)
        Next

        lvIntermissionMusic.Items.Clear()
        ' Same first-"NONE" rule as the backgrounds, over up to 200 slots.
        For intListCount = 1 To 200
            strTempString = GetSetting(Application.ProductName, "IntermissionScreenMusic", "File" & intListCount.ToString, "NONE")
            If strTempString = "NONE" Then Exit For
            lvIntermissionMusic.Items.Add(intListCount.ToString).SubItems.Add(strTempString)
        Next

        ' A stored screen number that no longer exists falls back to "None"; for example, "3" with
        ' only two monitors attached. This also guarantees the combo always has a selection, which
        ' ApplyPlayerSettings reads through SelectedItem.ToString.
        If cmbCDGDefaultScreen.Items.Contains(GetSetting(Application.ProductName, "CDGWindow", "DefaultScreen", "None")) Then
            cmbCDGDefaultScreen.SelectedIndex = cmbCDGDefaultScreen.Items.IndexOf(GetSetting(Application.ProductName, "CDGWindow", "DefaultScreen", "None"))
        Else
            cmbCDGDefaultScreen.SelectedIndex = cmbCDGDefaultScreen.Items.IndexOf("None")
        End If

    End Sub

    ''' <summary>
    ''' Selects the tab whose position equals the clicked node's index among its siblings. The tree
    ''' nodes must therefore stay in the same order as the tab pages.
    ''' </summary>
    Private Sub tvMenu_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs)
        tcTabs.SelectTab(e.Node.Index)
    End Sub

    ''' <summary>
    ''' All saving runs through ApplyPlayerSettings. Apart from the colour buttons, this is the only
    ''' path by which edited values reach the registry.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ApplyPlayerSettings()
    End Sub

    ''' <summary>
    ''' Writes every option back in one pass. Check boxes become 1 or 0, and the soundboard section
    ''' is deleted and rewritten from the list. The three working fonts are stored as style, name
    ''' and size. Background and music slots are rewritten in full, and the CDG window section is
    ''' optionally reset last.
    ''' </summary>
    Private Sub ApplyPlayerSettings()
        Dim SlotNumber As Integer
        Dim CurrentItem As ListViewItem

        'Player settings.

        If cbCDGOnTop.Checked = True Then
            SaveSetting(Application.ProductName, "CDGWindow", "AlwaysOnTop", 1)
        Else
            SaveSetting(Application.ProductName, "CDGWindow", "AlwaysOnTop", 0)
        End If
        ' The flag is raised on every save, whether or not any CDG value actually changed.
        bCDGSettingsChanged = True 'Forces the CDG Window to recreate.
        If cbCDGFullScreen.Checked = True Then
            SaveSetting(Application.ProductName, "CDGWindow", "DefaultFullScreen", 1)
        Else
            SaveSetting(Application.ProductName, "CDGWindow", "DefaultFullScreen", 0)
        End If
        If cbShowIntermission.Checked = True Then
            SaveSetting(Application.ProductName, "IntermissionScreen", "ShowIntermission", 1)
        Else
            SaveSetting(Application.ProductName, "IntermissionScreen", "ShowIntermission", 0)
        End If
        If cbIntermissionShowSong.Checked = True Then
            SaveSetting(Application.ProductName, "IntermissionScreen", "ShowNextSong", 1)
        Else
            SaveSetting(Application.ProductName, "IntermissionScreen", "ShowNextSong", 0)
        End If
        If cbIntermissionShowSinger.Checked = True Then
            SaveSetting(Application.ProductName, "IntermissionScreen", "ShowNextSinger", 1)
        Else
            SaveSetting(Application.ProductName, "IntermissionScreen", "ShowNextSinger", 0)
        End If
        If cbIntermissionDisplayMsg.Checked = True Then
            SaveSetting(Application.ProductName, "IntermissionScreen", "ShowCustomMessage", 1)
        Else
            SaveSetting(Application.ProductName, "IntermissionScreen", "ShowCustomMessage", 0)
        End If
        SaveSetting(Application.ProductName, "IntermissionScreen", "CustomMessage", txtIntermissionDisplayMsg.Text)
        CustomMessage = txtIntermissionDisplayMsg.Text 'Set the global variable for processing.
        If cbIntermissionShowBG.Checked = True Then
            SaveSetting(Application.ProductName, "IntermissionScreen", "ShowBackgroundImages", 1)
        Else
            SaveSetting(Application.ProductName, "IntermissionScreen", "ShowBackgroundImages", 0)
        End If
        If cbIntermissionPlayMusic.Checked = True Then
            SaveSetting(Application.ProductName, "IntermissionScreen", "PlayMusic", 1)
        Else
            SaveSetting(Application.ProductName, "IntermissionScreen", "PlayMusic", 0)
        End If
        If cbIntermissionRandomImage.Checked = True Then
            SaveSetting(Application.ProductName, "IntermissionScreen", "RandomizeImages", 1)
        Else
            SaveSetting(Application.ProductName, "IntermissionScreen", "RandomizeImages", 0)
        End If
        If cbIntermissionRandomMusic.Checked = True Then
            SaveSetting(Application.ProductName, "IntermissionScreen", "RandomizeMusic", 1)
        Else
            SaveSetting(Application.ProductName, "IntermissionScreen", "RandomizeMusic", 0)
        End If

        If cbSBEnable.Checked = True Then
            SaveSetting(Application.ProductName, "Soundboard", "Enable", 1)
        Else
            SaveSetting(Application.ProductName, "Soundboard", "Enable", 0)
        End If

        'Soundboard files were only saved as entries are changed.  Here we need to delete all soundboard entries.
        'Loop through the soundboard items and save.  Need to delete all audio entries first.
        'Delete function is set to delete the entire subkey if no setting is passed.
        Try
            ' Passing only the section deletes all of SoundboardFiles, which drops slots the user
            ' removed from the list. DeleteSetting raises an error when the section does not exist
            ' yet, and the empty Catch lets the first save proceed.
            DeleteSetting(Application.ProductName, "SoundboardFiles")
        Catch
        End Try
        'Next save all the settings in the listview.
        For Each CurrentItem In lvSoundList.Items
            ' Keys are built from the item text, which is the slot number, not from list position,
            ' so list order does not matter. Two items carrying the same number write to the same
            ' keys, and the one later in the list wins.
            SaveSetting(Application.ProductName, "SoundboardFiles", "FileName" & CurrentItem.Text, CurrentItem.SubItems(2).Text)
            SaveSetting(Application.ProductName, "SoundboardFiles", "FileDescription" & CurrentItem.Text, CurrentItem.SubItems(1).Text)
        Next

        'Save the fonts.
        SaveSetting(Application.ProductName, "IntermissionFont", "SingerFontStyle", CInt(tempSingerFont.Style))
        ' Together with the style flags on the line above, each font is stored as three keys: the
        ' integer value of its FontStyle flags, its family name and its point size.
        SaveSetting(Application.ProductName, "IntermissionFont", "SingerFontName", tempSingerFont.Name)
        SaveSetting(Application.ProductName, "IntermissionFont", "SingerFontSize", tempSingerFont.Size)
        SaveSetting(Application.ProductName, "IntermissionFont", "SongFontStyle", CInt(tempSongFont.Style))
        SaveSetting(Application.ProductName, "IntermissionFont", "SongFontName", tempSongFont.Name)
        SaveSetting(Application.ProductName, "IntermissionFont", "SongFontSize", tempSongFont.Size)
        SaveSetting(Application.ProductName, "IntermissionFont", "CustomMsgFontStyle", CInt(tempMsgFont.Style))
        SaveSetting(Application.ProductName, "IntermissionFont", "CustomMsgFontName", tempMsgFont.Name)
        SaveSetting(Application.ProductName, "IntermissionFont", "CustomMsgFontSize", tempMsgFont.Size)

        'Save the backgrounds.
        For SlotNumber = 1 To 25
            ' Every slot 1–25 is rewritten. Filled slots take the path in subitem 1 of the item at
            ' SlotNumber - 1, and the rest get "NONE". With 3 images, File1–File3 hold paths and
            ' File4–File25 hold "NONE", which overwrites anything left over from a longer list.
            If SlotNumber <= lvIntermissionBG.Items.Count Then
                SaveSetting(Application.ProductName, "IntermissionScreenBackground", "File" & SlotNumber.ToString, lvIntermissionBG.Items(SlotNumber - 1).SubItems(1).Text)
            Else
                SaveSetting(Application.ProductName, "IntermissionScreenBackground", "File" & SlotNumber.ToString, "NONE")
            End If
        Next

        'Save the music.
        For SlotNumber = 1 To 200
            ' Same slot scheme for music over 200 slots. Indexing by list position keeps the
            ' stored paths contiguous, which the loader's stop-at-first-"NONE" rule needs.
            If SlotNumber <= lvIntermissionMusic.Items.Count Then
                SaveSetting(Application.ProductName, "IntermissionScreenMusic", "File" & SlotNumber.ToString, lvIntermissionMusic.Items(SlotNumber - 1).SubItems(1).Text)
            Else
                SaveSetting(Application.ProductName, "IntermissionScreenMusic", "File" & SlotNumber.ToString, "NONE")
            End If
        Next

        ' Raised on every save, just as the colour buttons raise it when a colour is chosen.
        bIntermissionSettingsChanged = True

        'Set the screen.
        SaveSetting(Application.ProductName, "CDGWindow", "DefaultScreen", cmbCDGDefaultScreen.SelectedItem.ToString)

        ' This runs after the AlwaysOnTop, DefaultFullScreen and DefaultScreen values were
        ' written, so deleting the whole CDGWindow section removes them too. On the next load
        ' their defaults apply: on-top and full screen checked, screen "None". The box is cleared
        ' afterwards so the reset happens only once per request.
        If cbResetCDGWindow.Checked = True Then
            Try
                DeleteSetting(Application.ProductName, "CDGWindow")
            Catch
            End Try
            bResetCDGScreenPos = True
            cbResetCDGWindow.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' After a Yes confirmation, deletes every row of SongList through the connection owned by
    ''' frmMain, which this code expects to be open. The command has no parameters, and the wait
    ''' cursor is shown only while the statement runs.
    ''' </summary>
    Private Sub btnDBPurge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDBPurge.Click

        If MessageBox.Show("You are about to remove all imported song entries from the database.  Are you sure you want to continue?", "Confirm Database Purge", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Me.UseWaitCursor = True
        Dim cmdDelete As OleDb.OleDbCommand
        Dim strDeleteQuery As String = "DELETE FROM SongList"

        cmdDelete = New OleDb.OleDbCommand

        cmdDelete.Connection = frmMain.connSongDB
        cmdDelete.CommandType = CommandType.Text
        cmdDelete.CommandText = strDeleteQuery
        cmdDelete.Parameters.Clear()
        cmdDelete.ExecuteNonQuery()
        cmdDelete.Dispose()
        Me.UseWaitCursor = False
    End Sub


    Private Sub cbCDGOnTop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCDGOnTop.CheckedChanged

    End Sub

    ''' <summary>
    ''' Opens the font dialog on the working copy, or on the global font if no copy is held. The new
    ''' font is kept only when the dialog is not cancelled, and nothing is saved until OK.
    ''' </summary>
    Private Sub btnSingerFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSingerFont.Click
        If tempSingerFont Is Nothing Then
            fdgFontSelect.Font = NextSingerFont
        Else
            fdgFontSelect.Font = tempSingerFont
        End If
        If fdgFontSelect.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            tempSingerFont = fdgFontSelect.Font
        End If
    End Sub

    ''' <summary>
    ''' Reads the stored colour as a Win32 colour integer. The default of 0 makes FromWin32 return
    ''' black. Unlike fonts, a chosen colour is saved to the registry immediately and raises
    ''' bIntermissionSettingsChanged, so it stays even if OK is never clicked.
    ''' </summary>
    Private Sub btnSingerColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSingerColor.Click
        cdgColorSelect.Color = System.Drawing.ColorTranslator.FromWin32(GetSetting(Application.ProductName, "IntermissionFont", "SingerFontColor", 0))
        If cdgColorSelect.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            SaveSetting(Application.ProductName, "IntermissionFont", "SingerFontColor", System.Drawing.ColorTranslator.ToWin32(cdgColorSelect.Color))
            bIntermissionSettingsChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the singer font, applied to the next-song font.
    ''' </summary>
    Private Sub btnSongFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSongFont.Click
        If tempSongFont Is Nothing Then
            fdgFontSelect.Font = NextSongFont
        Else
            fdgFontSelect.Font = tempSongFont
        End If
        If fdgFontSelect.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            tempSongFont = fdgFontSelect.Font
        End If
    End Sub

    ''' <summary>
    ''' Same immediate-save pattern as the singer colour, under the SongFontColor key.
    ''' </summary>
    Private Sub btnSongColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSongColor.Click
        cdgColorSelect.Color = System.Drawing.ColorTranslator.FromWin32(GetSetting(Application.ProductName, "IntermissionFont", "SongFontColor", 0))
        If cdgColorSelect.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            SaveSetting(Application.ProductName, "IntermissionFont", "SongFontColor", System.Drawing.ColorTranslator.ToWin32(cdgColorSelect.Color))
            bIntermissionSettingsChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the singer font, applied to the custom message font.
    ''' </summary>
    Private Sub btnMsgFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMsgFont.Click
        If tempMsgFont Is Nothing Then
            fdgFontSelect.Font = CustomMessageFont
        Else
            fdgFontSelect.Font = tempMsgFont
        End If
        If fdgFontSelect.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            tempMsgFont = fdgFontSelect.Font
        End If
    End Sub

    ''' <summary>
    ''' Same immediate-save pattern as the singer colour, under the CustomMsgFontColor key.
    ''' </summary>
    Private Sub btnMsgColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMsgColor.Click
        cdgColorSelect.Color = System.Drawing.ColorTranslator.FromWin32(GetSetting(Application.ProductName, "IntermissionFont", "CustomMsgFontColor", 0))
        If cdgColorSelect.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            SaveSetting(Application.ProductName, "IntermissionFont", "CustomMsgFontColor", System.Drawing.ColorTranslator.ToWin32(cdgColorSelect.Color))
            bIntermissionSettingsChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Files are numbered from the current count onward. For example, with 198 entries and five
    ''' files selected, the first two become 199 and 200. The third pushes the counter to 201, the
    ''' message is shown, and the rest are dropped, while the two already added stay in the list.
    ''' </summary>
    Private Sub btnAddMusic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMusic.Click
        Dim iCount As Integer
        Dim strFile As String

        dlgSelectSoundFile.Multiselect = True
        If dlgSelectSoundFile.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
            'A file was selected.
            iCount = lvIntermissionMusic.Items.Count
            'Maximum number of entries is 200.
            For Each strFile In dlgSelectSoundFile.FileNames
                iCount += 1
                If iCount > 200 Then
                    MessageBox.Show("A maximum of " & 200.ToString & " files are allowed in the list.  No more files can be added.", "Max Files Reached")
                    Exit Sub
                End If
                lvIntermissionMusic.Items.Add(iCount.ToString).SubItems.Add(strFile)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same numbering and cut-off as the music list, with a limit of 25 that matches the 25
    ''' background slots the loader and saver use.
    ''' </summary>
    Private Sub btnAddBG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddBG.Click
        Dim iCount As Integer
        Dim strFile As String

        dlgSelectBGImage.Multiselect = True
        If dlgSelectBGImage.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
            'A file was selected.
            iCount = lvIntermissionBG.Items.Count
            'Maximum number of entries is 25.
            For Each strFile In dlgSelectBGImage.FileNames
                iCount += 1
                If iCount > 25 Then
                    MessageBox.Show("A maximum of " & 25.ToString & " files are allowed in the list.  No more files can be added.", "Max Files Reached")
                    Exit Sub
                End If
                lvIntermissionBG.Items.Add(iCount.ToString).SubItems.Add(strFile)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Remaining items are renumbered 1, 2, 3… in list order so the shown numbers match the slot
    ''' each one gets when saved by position. For example, removing item 2 of 4 leaves 1, 2, 3.
    ''' </summary>
    Private Sub btnRemoveMusic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveMusic.Click
        Dim intCount As Integer

        For Each CurrentItem As ListViewItem In lvIntermissionMusic.SelectedItems
            CurrentItem.Remove()
        Next

        'Once done remove item resort the list.
        intCount = 1
        For Each CurrentItem As ListViewItem In lvIntermissionMusic.Items
            CurrentItem.Text = intCount.ToString
            intCount += 1
        Next

    End Sub

    ''' <summary>
    ''' Same removal and renumbering as the music list, for the background images.
    ''' </summary>
    Private Sub btnRemoveBG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveBG.Click
        Dim intCount As Integer

        For Each CurrentItem As ListViewItem In lvIntermissionBG.SelectedItems
            CurrentItem.Remove()
        Next

        'Once done remove item resort the list.
        intCount = 1
        For Each CurrentItem As ListViewItem In lvIntermissionBG.Items
            CurrentItem.Text = intCount.ToString
            intCount += 1
        Next

    End Sub

    ''' <summary>
    ''' Opens frmSoundSelect primed with the selected item's path, description and number, in that
    ''' argument order. On confirmation the old item is removed and a new one appended, so the
    ''' edited entry moves to the end of the list. Saving is keyed by number, so that move does not
    ''' change what is stored.
    ''' </summary>
    Private Sub btnSBEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSBEdit.Click
        If lvSoundList.SelectedItems.Count > 0 Then
            With frmSoundSelect
                .PrepForm(lvSoundList.SelectedItems(0).SubItems(2).Text, lvSoundList.SelectedItems(0).SubItems(1).Text, lvSoundList.SelectedItems(0).Text)
                If .ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                    Dim tmpLI As New ListViewItem
                    tmpLI.Text = .strSelectedNumber
                    tmpLI.SubItems.Add(.strSelectedDescription)
                    tmpLI.SubItems.Add(.strSelectedFileName)
                    lvSoundList.SelectedItems(0).Remove()
                    lvSoundList.Items.Add(tmpLI)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' The 20-entry limit matches the 20 slots the loader reads. The number for a new entry comes
    ''' from frmSoundSelect rather than from the list count.
    ''' </summary>
    Private Sub btnSBAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSBAdd.Click
        'First check for max entries.
        If lvSoundList.Items.Count >= 20 Then
            MessageBox.Show("A maximum of " & 20.ToString & " sound files are supported.  No more can be added.", "Max Sound Files")
            Exit Sub
        End If

        With frmSoundSelect
            .PrepForm("", "", "")
            If .ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                Dim tmpLI As New ListViewItem
                tmpLI.Text = .strSelectedNumber
                tmpLI.SubItems.Add(.strSelectedDescription)
                tmpLI.SubItems.Add(.strSelectedFileName)
                lvSoundList.Items.Add(tmpLI)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Removed soundboard items are not renumbered, since each item's number is its stored slot.
    ''' The whole section is rewritten from the list on OK.
    ''' </summary>
    Private Sub btnSBRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSBRemove.Click
        Dim tmpLI As ListViewItem
        For Each tmpLI In lvSoundList.SelectedItems
            tmpLI.Remove()
        Next
    End Sub

    ''' <summary>
    ''' Refuses to run while the player is active, tested as mStop being False or frmMain.tmrPlayer
    ''' running. The connection is closed so the database file can be copied, then reopened whether
    ''' the copy succeeded or failed. An existing destination file is overwritten.
    ''' </summary>
    Private Sub btnDBBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDBBackup.Click
        Dim ex As Exception
        If Not mStop Or frmMain.tmrPlayer.Enabled = True Then
            MessageBox.Show("The player must be in a stopped state before a backup can be made.", "Player Not Stopped")
            Exit Sub
        End If
        If dlgSaveDB.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            'If the selected location and file name match the live database, exit because a restore would need to be done.
            If dlgSaveDB.FileName = DatabasePath Then
                MessageBox.Show("The live database was selected as the backup destination.  You must select a different location or file name to backup to.", "Source and Destination Match")
                Exit Sub
            End If
            'Backup as selected.
            frmMain.connSongDB.Close()
            Try
                System.IO.File.Copy(CStr(DatabasePath), dlgSaveDB.FileName, True)
                MessageBox.Show("The database '" + DatabasePath + "' was successfully backed up to '" + dlgSaveDB.FileName + "'.", "Backup Successful")
            Catch ex
                MessageBox.Show(ex.Message, "Backup Failed")
            End Try
            frmMain.connSongDB.Open()
        End If
    End Sub

    ''' <summary>
    ''' Applies the same stopped-player rule as backup. The order is: confirm, close the connection,
    ''' copy the live database to a timestamped recovery file in the startup folder, then copy the
    ''' chosen file over the live one. If the recovery copy fails, the restore is abandoned and the
    ''' connection reopened, so the live file is not overwritten without a copy of it.
    ''' </summary>
    Private Sub btnDBRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDBRestore.Click
        Dim strDBBackup As String
        Dim ex As Exception
        Dim ex2 As Exception
        If Not mStop Or frmMain.tmrPlayer.Enabled = True Then
            MessageBox.Show("The player must be in a stopped state before a restore can be done.", "Player Not Stopped")
            Exit Sub
        End If
        If dlgRestore.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            'Verify a restore should happen.
            If dlgRestore.FileName = DatabasePath Then
                MessageBox.Show("The live database was selected as the database to be restored.  You must select a different location or file name to restore from.", "Source and Destination Match")
                Exit Sub
            End If

            ' The yyyyMMdd_HHmmss stamp gives each recovery copy a distinct name down to the
            ' second, and the names sort in time order.
            strDBBackup = Application.StartupPath & "\SongRepository_" & DateTime.Now.ToString("yyyyMMdd_HHmmss") & ".accdb"
            If MessageBox.Show("You are about to overwrite the live database in '" + DatabasePath + "' with a backup file in '" + dlgRestore.FileName + "'.  A backup of the existing database will be made to '" + strDBBackup + "'.  Are you sure you wish to continue?", "Confirm Restore Action", MessageBoxButtons.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If

            frmMain.connSongDB.Close()
            'First save a backup of the existing database in case need to revert.
            Try
                System.IO.File.Copy(CStr(DatabasePath), strDBBackup, True)
            Catch ex
                MessageBox.Show(ex.Message, "Recovery Backup Failed, No Restore Attempted")
                frmMain.connSongDB.Open()
                Exit Sub
            End Try

            'Restore as selected.
            Try
                System.IO.File.Copy(dlgRestore.FileName, CStr(DatabasePath), True)
                MessageBox.Show("The Restore was successful.  A backup of the previous database was made to '" & strDBBackup & "'.", "Restore Successful")
            Catch ex2
                MessageBox.Show(ex2.Message, "Restore Failed")
            End Try
            ' Reopened after either outcome of the restore copy so the shared connection is open
            ' again for the rest of the program.
            frmMain.connSongDB.Open()
        End If
    End Sub

    ''' <summary>
    ''' Writes every SongList row to the chosen file as CSV: a header line, then five quoted columns
    ''' per song in the same order as the header. The shared connection is used, and the number of
    ''' rows written is reported.
    ''' </summary>
    Private Sub btnDBExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDBExport.Click
        Dim cmdCSVExport As OleDb.OleDbCommand
        Dim strQuery As String = "SELECT * FROM SongList"
        Dim objSW As IO.StreamWriter
        'drSong used to retrieve the query result.
        Dim drSong As OleDb.OleDbDataReader
        Dim Count As Integer
        If dlgSaveCSV.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Try
                Me.Cursor = Cursors.WaitCursor
                cmdCSVExport = New OleDb.OleDbCommand
                cmdCSVExport.Connection = frmMain.connSongDB
                cmdCSVExport.CommandType = CommandType.Text
                cmdCSVExport.CommandText = strQuery
                Dim strTemp As String

                drSong = cmdCSVExport.ExecuteReader()
                objSW = New IO.StreamWriter(dlgSaveCSV.FileName, False)
                'Write an header line.
                objSW.WriteLine("""Song Name"",""Artist"",""Album"",""Disk"",""Disk Number""")
                Count = 0
                While drSong.Read
                    ' Every field is wrapped in double quotes, and a quote inside it is doubled.
                    ' ToString turns a database null into an empty string.
                    strTemp = """" & CStr(drSong.Item("SongName").ToString.Replace("""", """""") & """,")
                    strTemp = strTemp & """" & CStr(drSong.Item("Artist").ToString.Replace("""", """""") & """,")
                    strTemp = strTemp & """" & CStr(drSong.Item("Album").ToString.Replace("""", """""") & """,")
                    strTemp = strTemp & """" & CStr(drSong.Item("Disk").ToString.Replace("""", """""") & """,")
                    strTemp = strTemp & """" & CStr(drSong.Item("DiskNumber").ToString.Replace("""", """""") & """")
                    objSW.WriteLine(strTemp)
                    Count += 1
                End While
                'Close the file.
                objSW.Close()
                'Close the reader object.
                drSong.Close()
                cmdCSVExport.Dispose()

                Me.Cursor = Cursors.Default
                MessageBox.Show(Count.ToString & " Song Entries Successfully Exported To '" & dlgSaveCSV.FileName & "'.", "Export Successful")
            Catch ex As Exception
                ' On failure, the writer and reader are closed if they were created and the cursor
                ' is restored. Any partly written file is left at the chosen path.
                If objSW IsNot Nothing Then objSW.Close()
                If drSong IsNot Nothing Then drSong.Close()
                Me.Cursor = Cursors.Default
                MessageBox.Show(ex.Message, "Export Failed")
            End Try
        End If

    End Sub

End Class
