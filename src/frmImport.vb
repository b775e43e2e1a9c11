''' <summary>
''' Scans a chosen folder, and its subfolders when the checkbox is set, for .zip files and for .cdg
''' files that have a same-named .mp3 beside them. It turns each file name into a list row and
''' inserts all rows, or only the selected ones, into the SongList table through frmMain.connSongDB.
''' It then deletes older rows that share a Location. A search makes two passes: CountFile sizes the
''' progress bar, then SearchFile fills the lviTmpItems buffer, which goes into the list view in a
''' single AddRange. All work runs on the UI thread and pumps messages with DoEvents, so controls
''' are disabled and lblImportStatus holds a non-empty text while it runs.
''' </summary>
Public Class frmImport

    ' ---------------------------------------------------------------------------
    ' Description:  Structure of this class
    ' ---------------------------------------------------------------------------
    ' #1 Declarations / Variables
    ' #2 Enable / Disable Form Controls
    ' #3 Form Closing
    ' #4 Clear Database
    ' #5 Search / File Search / Counting
    ' #6 Importing To Database

#Region " #1 Declarations / Variables "
    ''' <summary>
    ''' Number of .zip and .cdg files found by CountFile, used as the progress bar maximum for the
    ''' search pass.
    ''' </summary>
    Dim InitialFileCount As Integer

    ''' <summary>
    ''' Cap on buffered search rows. lviTmpItems is resized to exactly this many slots, indices 0 to
    ''' 499999, before each search.
    ''' </summary>
    Const MAX_SONG_SEARCH_RESULT_COUNT As Integer = 500000
    Const ALWAYS_ADD_WITHOUT_MP3_NO = 0
    Const ALWAYS_ADD_WITHOUT_MP3_YES = 1
    Const ALWAYS_ADD_WITHOUT_MP3_UKN = 2
    Const ALWAYS_ASK_ADD_WITHOUT_MP3_NO = 0
    Const ALWAYS_ASK_ADD_WITHOUT_MP3_YES = 1
    Const ALWAYS_ASK_ADD_WITHOUT_MP3_UKN = 2
    Dim mAlwaysAddWithoutMP3 As Integer = ALWAYS_ADD_WITHOUT_MP3_UKN
    ''' <summary>
    ''' While this is anything but NO, each .cdg without a matching .mp3 raises a prompt. Once the
    ''' user answers No, later misses are skipped silently until the form loads again.
    ''' </summary>
    Dim mAlwaysAskAddWithoutMP3 As Integer = ALWAYS_ASK_ADD_WITHOUT_MP3_UKN
    ''' <summary>
    ''' Counts every accepted file, even those past the cap, so the search can detect overflow. For
    ''' example, 500003 matches leave this at 500003, which triggers the warning, while only 500000
    ''' rows are shown.
    ''' </summary>
    Private intSongSearchCount As Integer = 0

    ' Used for adding items quickly
    Dim lviTmpItems(MAX_SONG_SEARCH_RESULT_COUNT) As ListViewItem

#End Region

#Region " #2 Enable/Disable Form Controls "
    ''' <summary>
    ''' Resets the prompt choices to unknown and hides the progress bar, so each load of the form
    ''' starts with prompting on.
    ''' </summary>
    Private Sub frmImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblImportStatus.Text = ""
        mAlwaysAddWithoutMP3 = ALWAYS_ADD_WITHOUT_MP3_UKN
        mAlwaysAskAddWithoutMP3 = ALWAYS_ASK_ADD_WITHOUT_MP3_UKN
        pbProgress.Hide()
        EnableFormComponents()
    End Sub
    Private Sub EnableFormComponents()
        btnImportAll.Enabled = True
        btnImportSelected.Enabled = True
        btnSearch.Enabled = True
        txtSearchPath.Enabled = True
        btnBrowse.Enabled = True
        btnClear.Enabled = True
        cbFileNameFormat.Enabled = True
        cbLoadSubdirectories.Enabled = True
        cbRandom.Enabled = True
        lvSearchResults.Enabled = True
    End Sub
    Private Sub DisableFormComponents()
        btnImportAll.Enabled = False
        btnImportSelected.Enabled = False
        btnSearch.Enabled = False
        txtSearchPath.Enabled = False
        btnBrowse.Enabled = False
        btnClear.Enabled = False
        cbFileNameFormat.Enabled = False
        cbLoadSubdirectories.Enabled = False
        cbRandom.Enabled = False
        lvSearchResults.Enabled = False
    End Sub
#End Region

#Region " #3 Form Closing "
    ''' <summary>
    ''' Clears only the visible list and the count. The buffer is rebuilt by the next search anyway.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        If MessageBox.Show("Are you sure you want to clear the search results?", "Confirm Clear", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK Then
            lvSearchResults.Items.Clear()
            lblSongCount.Text = "0"
            intSongSearchCount = 0
        End If
    End Sub
    Private Sub frmImport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The status label doubles as a busy flag: it is non-empty while a search, import or
        ' cleanup runs. That work is lower on this stack, pumping messages, and can't clear it
        ' until this handler returns, so the dialog stays open until the work is done.
        If lblImportStatus.Text <> "" Then
            e.Cancel = True
            Return
        End If
        ' Empties the results and re-enables the controls, so the next showing of the form starts
        ' empty and usable.
        lvSearchResults.Items.Clear()
        lblSongCount.Text = "0"
        EnableFormComponents()
    End Sub
#End Region

#Region " #4 Clear Database  "
#End Region

#Region " #5 Search / File Search / Count "
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        If dgGetCDGFolder.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtSearchPath.Text = dgGetCDGFolder.SelectedPath
        End If
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        If txtSearchPath.Text = "" Then
            MessageBox.Show("Please enter or select a path to search.", "File Path Required")
            Return
        Else
            If IO.Directory.Exists(txtSearchPath.Text) = False Then
                MessageBox.Show("'" & txtSearchPath.Text & "' is not a directory or does not exist.  Please select a different path.", "Invalid Path")
                Return
            End If
        End If
        ' The wait cursor is set and messages are pumped before the controls are disabled, so the
        ' cursor change shows at once.
        Me.UseWaitCursor = True
        Application.DoEvents()
        DisableFormComponents()
        lblImportStatus.Text = "Searching Files"
        intSongSearchCount = 0
        lvSearchResults.Items.Clear()
        ' The previous search shrank the buffer to its filled length. Growing it back prevents an
        ' out-of-range write in AddSongToImportList when this search finds more files than the
        ' last one.
        Array.Resize(lviTmpItems, MAX_SONG_SEARCH_RESULT_COUNT)
        pbProgress.Value = 0
        ' The counting pass walks the same folders as SearchFile, but it counts every .cdg whether
        ' or not it has an .mp3.
        InitialFileCount = CountFile(txtSearchPath.Text)
        pbProgress.Maximum = InitialFileCount
        pbProgress.Show()

        SearchFile(txtSearchPath.Text)
        ' CountFile may count .cdg files that SearchFile skips, so the bar can stop short. It is
        ' forced full here.
        pbProgress.Value = pbProgress.Maximum
        Application.DoEvents()

        If intSongSearchCount > MAX_SONG_SEARCH_RESULT_COUNT Then
            MessageBox.Show("The number of search results have exceeded the maximum number of songs allowed in the search results box.  Only " & MAX_SONG_SEARCH_RESULT_COUNT.ToString & " results can be in the search results box at one time.", "Max Count Exceeded")
        End If

        lblImportStatus.Text = "Loading File Details Into Search Results List"
        Application.DoEvents()
        lvSearchResults.BeginUpdate()
        lvSearchResults.Items.Clear()
        ' Trims the buffer to the filled slots so that AddRange receives only built rows. For
        ' example, 1200 matches give an array of 1200 items at indices 0 to 1199. Above the cap,
        ' it stays at 500000.
        Array.Resize(lviTmpItems, Math.Min(intSongSearchCount, MAX_SONG_SEARCH_RESULT_COUNT))
        lvSearchResults.Items.AddRange(lviTmpItems)
        lvSearchResults.EndUpdate()
        EnableFormComponents()
        lblImportStatus.Text = ""
        pbProgress.Hide()
        Me.UseWaitCursor = False
    End Sub
    ''' <summary>
    ''' Builds one list row from the details that GlobalVariables.GetSongInfoFromFileName parses out
    ''' of the path. Columns are title, artist, album, disk, disk number, full path and "File".
    ''' ImportToDatabase reads SubItems by these positions, so the order must stay in step. The
    ''' returned 0 is ignored by callers.
    ''' </summary>
    Function AddSongToImportList(ByVal strFileName As String)
        Dim colSongDetails As Collection
        Dim strSongTitleTmp As Object
        Dim strArtistTmp As Object
        Dim strAlbumTmp As String
        Dim strDiskTmp As Object
        Dim strDiskNumTmp As Object
        Dim lviAddItem As ListViewItem
        colSongDetails = GlobalVariables.GetSongInfoFromFileName(strFileName)
        strSongTitleTmp = colSongDetails.Item("SongName")
        strArtistTmp = colSongDetails.Item("ArtistName")
        strDiskTmp = colSongDetails.Item("DiskName")
        strDiskNumTmp = colSongDetails.Item("DiskNum")
        strAlbumTmp = colSongDetails.Item("AlbumName")
        lviAddItem = New ListViewItem
        lviAddItem.SubItems(0).Text = strSongTitleTmp
        lviAddItem.SubItems.Add(strArtistTmp)
        lviAddItem.SubItems.Add(strAlbumTmp)
        lviAddItem.SubItems.Add(strDiskTmp)
        lviAddItem.SubItems.Add(strDiskNumTmp)
        lviAddItem.SubItems.Add(strFileName)
        lviAddItem.SubItems.Add("File")
        ' Rows past the cap are built but dropped. The counter still advances so the overflow
        ' check sees the true total.
        If intSongSearchCount + 1 <= MAX_SONG_SEARCH_RESULT_COUNT Then
            lviTmpItems(intSongSearchCount) = lviAddItem
        End If
        intSongSearchCount += 1
        Return (0)
    End Function
    ''' <summary>
    ''' Counts .zip and .cdg files case-insensitively (".CDG" matches) in one folder. When the
    ''' subdirectories box is checked, it adds the counts from each subfolder recursively.
    ''' </summary>
    Function CountFile(ByVal strFilePathToSearch As String)
        Dim intFileCount As Integer
        Dim cFile As System.IO.FileInfo
        Dim cDir As System.IO.DirectoryInfo
        intFileCount = 0
        Dim di As New IO.DirectoryInfo(strFilePathToSearch)
        For Each cFile In di.GetFiles
            If cFile.Extension.ToLower = ".zip" Or cFile.Extension.ToLower = ".cdg" Then
                intFileCount += 1
            End If
        Next
        If cbLoadSubdirectories.Checked Then
            For Each cDir In di.GetDirectories
                intFileCount += CountFile(cDir.FullName)
            Next
        End If
        Return (intFileCount)
    End Function
    ''' <summary>
    ''' Walks the same tree as CountFile and adds accepted files to the buffer. A .zip is always
    ''' accepted. A .cdg is accepted only if "&lt;folder&gt;\&lt;name&gt;.mp3" exists. For example,
    ''' song.cdg beside song.mp3 is added, while a lone song.cdg is skipped.
    ''' </summary>
    Function SearchFile(ByVal strFilePathToSearch As String)
        Dim cFile As System.IO.FileInfo
        Dim cDir As System.IO.DirectoryInfo
        Dim di As New IO.DirectoryInfo(strFilePathToSearch)

        For Each cFile In di.GetFiles
            If cFile.Extension.ToLower = ".zip" Then
                pbProgress.Increment(1)
                AddSongToImportList(cFile.FullName)
            ElseIf cFile.Extension.ToLower = ".cdg" Then
                ' A missing .mp3 with prompting still on leads to the question, and the file is
                ' skipped whatever the answer. A missing .mp3 with prompting off fails both
                ' branches and is skipped silently.
                If Not mAlwaysAskAddWithoutMP3 = ALWAYS_ASK_ADD_WITHOUT_MP3_NO And Not IO.File.Exists(cFile.DirectoryName & "\" & IO.Path.GetFileNameWithoutExtension(cFile.FullName) & ".mp3") Then
                    If MessageBox.Show("Could not locate a corresponding MP3 file for '" & cFile.FullName & "'.  This file will not be included in the search results.  Would you like to be notified each time this occurs?", "No MP3 File", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        mAlwaysAskAddWithoutMP3 = ALWAYS_ASK_ADD_WITHOUT_MP3_NO
                    Else
                        mAlwaysAskAddWithoutMP3 = ALWAYS_ASK_ADD_WITHOUT_MP3_YES
                    End If
                ElseIf IO.File.Exists(cFile.DirectoryName & "\" & IO.Path.GetFileNameWithoutExtension(cFile.FullName) & ".mp3") Then
                    pbProgress.Increment(1)
                    AddSongToImportList(cFile.FullName)
                End If
            End If
        Next
        If cbLoadSubdirectories.Checked Then
            For Each cDir In di.GetDirectories
                SearchFile(cDir.FullName)
            Next
        End If
        ' Runs once per folder visited. It refreshes the running count and pumps messages so the
        ' form repaints during long scans.
        lblSongCount.Text = intSongSearchCount.ToString
        Application.DoEvents()
        Return (0)
    End Function
#End Region

#Region " #6 Import To Database "
    ''' <summary>
    ''' Stops before ImportToDatabase when the list is empty, so no import, cleanup or completion
    ''' message runs on nothing.
    ''' </summary>
    Private Sub btnImportAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportAll.Click
        If lvSearchResults.Items.Count = 0 Then
            MessageBox.Show("The song search list is empty.  Nothing will be imported.", "No Songs In List", MessageBoxButtons.OK)
            Return
        End If
        ImportToDatabase()
    End Sub

    Private Sub btnImportSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportSelected.Click
        If lvSearchResults.SelectedItems.Count = 0 Then
            MessageBox.Show("No songs have been selected.  Nothing will be imported.", "No Songs Selected", MessageBoxButtons.OK)
            Return
        End If
        ImportToDatabase(False)
    End Sub
    ''' <summary>
    ''' Runs one parameterised INSERT per chosen row on a single reused command, then removes
    ''' duplicates. OleDb binds the ? placeholders by position, so the AddWithValue calls must
    ''' follow the column order of the INSERT. Their names are not used for binding.
    ''' </summary>
    Function ImportToDatabase(Optional ByVal bImportAll As Boolean = True)
        Dim strUPDATEinsertCommand As String
        Dim strINSERTinsertCommand As String
        Dim cmdInsertCommand As New OleDb.OleDbCommand
        Dim lviTmpItem As ListViewItem
        Dim intFilesAdded As Integer
        strUPDATEinsertCommand = "UPDATE SongList set SongName = ?, Artist = ?, Album = ?, Disk = ?, DiskNumber = ?, SongType = ?, Location = ?, Randomize = ?"
        strINSERTinsertCommand = "INSERT INTO SongList (SongName, Artist, Album, Disk, DiskNumber, SongType, Location, Randomize) VALUES (?, ?, ?, ?, ?, ?, ?, ?)"
        cmdInsertCommand.Connection = frmMain.connSongDB
        cmdInsertCommand.CommandType = CommandType.Text
        pbProgress.Value = 0
        ' The maximum is the whole list, and the bar advances once per item whether it is inserted
        ' or not. In selected-only mode it therefore tracks the scan through the list, not the
        ' number inserted.
        pbProgress.Maximum = lvSearchResults.Items.Count
        pbProgress.Show()
        DisableFormComponents()
        lblImportStatus.Text = "Importing Songs To Database"
        Application.DoEvents()
        intFilesAdded = 0
        For Each lviTmpItem In lvSearchResults.Items
            ' Checked before each item, so in demo mode the loop stops once 100 rows have been
            ' inserted.
            If GlobalVariables.DEMO_ONLY And intFilesAdded >= 100 Then
                MessageBox.Show("This is a demo version.  Imports are limited to " & (100).ToString & " songs at a time.  Please purchase the product to remove limitations.", "Demo Version Limitation")
                Exit For
            End If
            If bImportAll Or lviTmpItem.Selected Then
                cmdInsertCommand.CommandText = strINSERTinsertCommand
                ' Parameters are cleared on every row. Without this, each row would append eight
                ' more values to the previous row's set.
                cmdInsertCommand.Parameters.Clear()
                cmdInsertCommand.Parameters.AddWithValue("@song", lviTmpItem.SubItems(0).Text)
                cmdInsertCommand.Parameters.AddWithValue("@artistname", lviTmpItem.SubItems(1).Text)
                cmdInsertCommand.Parameters.AddWithValue("@albumname", lviTmpItem.SubItems(2).Text)
                cmdInsertCommand.Parameters.AddWithValue("@disk", lviTmpItem.SubItems(3).Text)
                cmdInsertCommand.Parameters.AddWithValue("@disknumber", lviTmpItem.SubItems(4).Text)
                cmdInsertCommand.Parameters.AddWithValue("@songtype", "File")
                cmdInsertCommand.Parameters.AddWithValue("@Location", lviTmpItem.SubItems(5).Text)
                ' One Randomize flag, "Y" or "N", is applied to every row in this import.
                If cbRandom.Checked Then
                    cmdInsertCommand.Parameters.AddWithValue("@Randomize", "Y")
                Else
                    cmdInsertCommand.Parameters.AddWithValue("@Randomize", "N")
                End If
                cmdInsertCommand.ExecuteNonQuery()
                intFilesAdded += 1
            End If

            pbProgress.Increment(1)
        Next
        cmdInsertCommand.Dispose()

        ' Runs after all inserts, so a re-imported path collides with its earlier row and the
        ' older copy is deleted.
        CleanUpDatabaseDuplicates()

        MessageBox.Show("Imported " & intFilesAdded.ToString & " songs into the database.", "Import Complete")
        intSongSearchCount = 0
        lblSongCount.Text = "0"
        If bImportAll Then
            lvSearchResults.Items.Clear()
        Else
            lblImportStatus.Text = "Removing Selected Items From List"
            Application.DoEvents()
            lvSearchResults.BeginUpdate()
            For Each lviTmpItem In lvSearchResults.SelectedItems
                lvSearchResults.Items.Remove(lviTmpItem)
            Next
            lvSearchResults.EndUpdate()
            ' In selected mode the count is reset to the rows left in the list, not to the number
            ' imported.
            intSongSearchCount = lvSearchResults.Items.Count
            lblSongCount.Text = intSongSearchCount.ToString
            lblImportStatus.Text = ""
        End If

        pbProgress.Hide()
        EnableFormComponents()
        Return (0)
    End Function

    ''' <summary>
    ''' Deletes the lowest SongID for each Location that appears more than once, then re-runs the
    ''' query until no duplicates remain, so only the highest ID survives. For example, a Location
    ''' with IDs 5, 40 and 41 loses 5 on the first pass and 40 on the second, leaving 41.
    ''' </summary>
    Function CleanUpDatabaseDuplicates()
        Dim strTotalCountquery As String
        Dim strLowestIDquery As String
        Dim strDeleteSongsquery As String
        Dim intRowCount As Long
        Dim cmdTotalCountCommand As OleDb.OleDbCommand
        Dim rdrReader As OleDb.OleDbDataReader
        Dim cmdLowestIDCommand As New OleDb.OleDbCommand
        Dim cmdDeleteSongsCommand As OleDb.OleDbCommand
        '   Delete duplicates from table if Location is the same
        strLowestIDquery = "SELECT Location, min(SongID) as SongID, count(*) FROM SongList group by Location having count(*) > 1;"  'only gets lowest id of dups
        strDeleteSongsquery = "DELETE FROM SongList where SongID = ?"
        strTotalCountquery = "SELECT Count(*) AS TheCount FROM (SELECT Location, min(SongID) as aSongID, count(*) FROM SongList group by Location having count(*) > 1)  AS [a];"
        cmdLowestIDCommand.Connection = frmMain.connSongDB
        cmdLowestIDCommand.CommandType = CommandType.Text
        cmdLowestIDCommand.CommandText = strLowestIDquery
        lblImportStatus.Text = "Cleaning Duplicates From Database"
        cmdTotalCountCommand = New OleDb.OleDbCommand(strTotalCountquery, frmMain.connSongDB)
        ' The bar is sized from the first pass's group count. Later passes increment further, and
        ' ProgressBar.Increment stops at Maximum.
        intRowCount = CInt(cmdTotalCountCommand.ExecuteScalar)
        pbProgress.Value = 0
        pbProgress.Maximum = intRowCount
        pbProgress.Show()
        rdrReader = cmdLowestIDCommand.ExecuteReader()
        Do While rdrReader.HasRows
            While rdrReader.Read
                cmdDeleteSongsCommand = New OleDb.OleDbCommand
                cmdDeleteSongsCommand.Connection = frmMain.connSongDB
                cmdDeleteSongsCommand.CommandType = CommandType.Text
                cmdDeleteSongsCommand.CommandText = strDeleteSongsquery
                cmdDeleteSongsCommand.Parameters.Clear()
                ' SongID is passed as text from the reader into the positional ? parameter.
                cmdDeleteSongsCommand.Parameters.AddWithValue("@SongID", rdrReader("SongID").ToString)
                cmdDeleteSongsCommand.ExecuteNonQuery()
                cmdDeleteSongsCommand.Dispose()
                pbProgress.Increment(1)
            End While
            cmdLowestIDCommand.CommandText = strLowestIDquery
            cmdLowestIDCommand.Parameters.Clear()
            ' The open reader is closed before the query runs again. Each pass reflects the
            ' deletes made in the previous one, and the loop ends when a pass returns no rows.
            rdrReader.Close()
            rdrReader = cmdLowestIDCommand.ExecuteReader
        Loop
        rdrReader.Close()
        cmdLowestIDCommand.Dispose()
        cmdTotalCountCommand.Dispose()
        lblImportStatus.Text = ""
        Return (0)
    End Function
#End Region

End Class
