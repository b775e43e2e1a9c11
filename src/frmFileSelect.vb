''' <summary>
''' Lets the user pick a CDG or Zip song file, fills in its song details and queues it, with a
''' singer name, onto the main form's playlist view. Browsing writes the chosen path into the
''' file-name box, whose change handler fills the song, artist, disk and album boxes from that path.
''' On OK the path must exist; a singer name missing from the combo box is inserted into SingerList.
''' If the database box is ticked, the song row is saved before the playlist item is added and the
''' form closes with an OK result. All database work goes through the shared connection
''' frmMain.connSongDB.
''' </summary>
Public Class frmFileSelect


    '----------------------------------------------------------
    '
    '  Sub Name: btnBrowse_Click
    ' 
    '  Purpose:  Name is selfexplanatory. This routine browses  
    '              for a CDG file or a Zip file...
    '----------------------------------------------------------
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        ' Clearing FileName first means the path from an earlier browse is not offered again.
        ' Because the dialog result is not checked, a cancel copies this empty name into the text
        ' box.
        dgGetCDG.FileName = ""
        dgGetCDG.Filter = "CDG or Zip Files (*.zip, *.cdg)|*.zip;*.cdg"

        dgGetCDG.ShowDialog()

        ' Setting the text fires txtFileName_TextChanged, which refills the song detail boxes from
        ' the new path.
        txtFileName.Text = dgGetCDG.FileName

    End Sub

    '----------------------------------------------------------
    '
    '  Sub Name: SaveSongToDatabase
    ' 
    '  Purpose:  Save File information to database
    '----------------------------------------------------------
    Private Sub SaveSongToDatabase()
        ' Any existing row with the same Location is deleted before the insert below, so saving a
        ' file twice replaces its row instead of adding a second one.
        Dim SQLDeleteStr As String = "DELETE FROM SongList where Location = ?"
        Dim DelCmdFile As OleDb.OleDbCommand
        Dim InsCmdFile As OleDb.OleDbCommand

        DelCmdFile = New OleDb.OleDbCommand

        DelCmdFile.Connection = frmMain.connSongDB
        DelCmdFile.CommandType = CommandType.Text
        DelCmdFile.CommandText = SQLDeleteStr
        DelCmdFile.Parameters.Clear()
        ' OleDb matches "?" placeholders by position, not by name, so the parameter names are only
        ' labels.
        DelCmdFile.Parameters.AddWithValue("@Location", txtFileName.Text)
        DelCmdFile.ExecuteNonQuery()
        DelCmdFile.Dispose()

        InsCmdFile = New OleDb.OleDbCommand

        Dim SQLInsertStr As String = "INSERT INTO SongList (SongName, Artist, Album, Disk, DiskNumber, SongType, Location, Randomize) VALUES (?, ?, ?, ?, ?, ?, ?, ?)"
        InsCmdFile.Connection = frmMain.connSongDB
        InsCmdFile.CommandType = CommandType.Text
        InsCmdFile.CommandText = SQLInsertStr

        InsCmdFile.Parameters.Clear()
        ' Parameters are added in the same order as the columns in the INSERT list, because
        ' binding is positional. Reordering either list would put values into the wrong columns.
        InsCmdFile.Parameters.AddWithValue("@song", txtSongName.Text)
        InsCmdFile.Parameters.AddWithValue("@artistname", txtArtistName.Text)
        InsCmdFile.Parameters.AddWithValue("@albumname", txtAlbumName.Text)
        InsCmdFile.Parameters.AddWithValue("@disk", txtDiskName.Text)
        InsCmdFile.Parameters.AddWithValue("@disknumber", txtDiskNum.Text)
        ' The fixed "File" type matches the type column given to the playlist item in btnOK_Click.
        InsCmdFile.Parameters.AddWithValue("@songtype", "File")
        InsCmdFile.Parameters.AddWithValue("@Location", txtFileName.Text)
        ' The checkbox is stored as a one-letter flag, "Y" or "N", rather than as a boolean.
        If cbRandom.Checked Then
            InsCmdFile.Parameters.AddWithValue("@Randomize", "Y")
        Else
            InsCmdFile.Parameters.AddWithValue("@Randomize", "N")
        End If

        InsCmdFile.ExecuteNonQuery()
        InsCmdFile.Dispose()

    End Sub

    Public Sub AddSingerToDatabase(ByVal strNewSinger As String)
        Dim SQLInsertStr As String = "INSERT INTO SingerList (SingerName) VALUES (?)"
        Dim InsCmdFile As OleDb.OleDbCommand

        ' A name that is empty or only whitespace inserts nothing. This covers the blank singer
        ' box that btnOK_Click can pass in.
        If strNewSinger.Trim = "" Then
            Exit Sub
        End If


        InsCmdFile = New OleDb.OleDbCommand


        InsCmdFile.Connection = frmMain.connSongDB
        InsCmdFile.CommandType = CommandType.Text
        InsCmdFile.CommandText = SQLInsertStr

        InsCmdFile.Parameters.Clear()
        InsCmdFile.Parameters.AddWithValue("@singername", strNewSinger)

        InsCmdFile.ExecuteNonQuery()
        InsCmdFile.Dispose()

    End Sub

    '----------------------------------------------------------
    '
    '  Sub Name: btnOK_Click
    ' 
    '  Purpose:  Name is self explanatory...
    '----------------------------------------------------------
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim lst As ListViewItem

        ' The checks run in order: an empty path and then a path that does not exist each stop the
        ' handler before any database write or playlist change.
        If txtFileName.Text = "" Then
            MessageBox.Show("No song file was selected.  Nothing will be added to the playlist.", "No File Selected", MessageBoxButtons.OK)
            Exit Sub
        End If

        If Not IO.File.Exists(txtFileName.Text) Then
            MessageBox.Show("'" & txtFileName.Text & "' is not a valid file name and path.  Please select a different file.", "Invalid file", MessageBoxButtons.OK)
            Exit Sub
        End If

        '' Checking For new singer name
        'Might not want to add new singer names to the SINGERS database automaticlly, or have a user selectable option
        If Not cbSinger.Items.Contains(cbSinger.Text.Trim) Then
            ' Items.Contains compares whole item strings, so a name differing from a listed one
            ' only in letter case is inserted as a new singer. The combo box itself is not
            ' reloaded here.
            AddSingerToDatabase(cbSinger.Text.Trim)
        End If


        If cbAddToDatabase.Checked Then
            SaveSongToDatabase()
        End If

        ' The subitems follow the playlist's column order: singer, song, artist, key, path, type.
        ' The key is the spin box value converted to text.
        lst = New ListViewItem
        lst.Text = cbSinger.Text
        lst.SubItems.Add(txtSongName.Text)
        lst.SubItems.Add(txtArtistName.Text)
        lst.SubItems.Add(nudPlayerKey.Value)
        lst.SubItems.Add(txtFileName.Text)
        lst.SubItems.Add("File")

        frmMain.lvPlayList.Items.Add(lst)

        ' Setting DialogResult lets a caller using ShowDialog see that a song was added. The early
        ' exits above leave the form open.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    '----------------------------------------------------------
    '
    '  Sub Name: txtFileName_TextChanged
    ' 
    '  Purpose: when a new file is selected,
    '               check if the previous information matches
    '               the new file
    '----------------------------------------------------------
    Private Sub txtFileName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFileName.TextChanged
        Dim colSongInfo As Collection

        If txtFileName.Text = "" Then
            Exit Sub
        End If

        ' The returned collection must contain all five keys read below.
        colSongInfo = GetSongInfoFromFileName(txtFileName.Text)

        txtSongName.Text = colSongInfo("SongName")
        txtArtistName.Text = colSongInfo("ArtistName")
        txtDiskName.Text = colSongInfo("DiskName")
        txtDiskNum.Text = colSongInfo("DiskNum")
        txtAlbumName.Text = colSongInfo("AlbumName")

    End Sub
 
    '----------------------------------------------------------
    '
    '  Sub Name: LoadSingers
    ' 
    '  Purpose:  Loads singers from singer list into combobox
    '----------------------------------------------------------
    Private Sub LoadSingers()
        ' The ORDER BY keeps the combo box list alphabetical.
        Dim SQLselectStr As String = "SELECT * FROM SINGERLIST ORDER BY SingerName ASC"
        Dim SelCmdSingers As OleDb.OleDbCommand
        Dim drReader As OleDb.OleDbDataReader

        ' Clearing first prevents duplicates when the list is reloaded after editing singers.
        cbSinger.Items.Clear()

        SelCmdSingers = New OleDb.OleDbCommand

        SelCmdSingers.Connection = frmMain.connSongDB
        SelCmdSingers.CommandType = CommandType.Text
        SelCmdSingers.CommandText = SQLselectStr

        drReader = SelCmdSingers.ExecuteReader

        Do While drReader.Read
            cbSinger.Items.Add(drReader("SingerName").ToString)

        Loop
        drReader.Close()

        SelCmdSingers.Dispose()

    End Sub

    Private Sub btnEditSingers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditSingers.Click
        ' ShowDialog blocks until the edit form closes, so the reload that follows picks up its
        ' changes.
        frmSingerEdit.ShowDialog()
        LoadSingers()
    End Sub

    Private Sub frmFileSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtAlbumName.Text = ""
        txtArtistName.Text = ""
        txtDiskName.Text = ""
        txtDiskNum.Text = ""
        ' Assigning an empty path fires TextChanged, which returns at once without touching the
        ' other boxes.
        txtFileName.Text = ""
        txtSongName.Text = ""
        cbFileNameFormat.Text = ""
        cbAddToDatabase.Checked = False
        ' The random option only has an effect when the song is saved to the database, so it is
        ' enabled only while that box is ticked.
        cbRandom.Enabled = cbAddToDatabase.Checked
        cbSinger.Text = ""
        nudPlayerKey.Value = 0


        LoadSingers()
    End Sub

    Private Sub cbAddToDatabase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAddToDatabase.CheckedChanged
        cbRandom.Enabled = cbAddToDatabase.Checked
    End Sub

    Private Sub btnDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        ' The button caption doubles as the expanded/collapsed state. Collapsing shrinks the form
        ' to the selection panel plus a small margin, and expanding restores a fixed width.
        If btnDetails.Text = "<< Hide Details" Then
            btnDetails.Text = "Show Details >>"
            Me.Width = pnlSelect.Width + 15
        Else
            btnDetails.Text = "<< Hide Details"
            Me.Width = 613
        End If
    End Sub
End Class
