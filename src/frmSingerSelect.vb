' Lists singer names from the SINGERLIST table in a combo box and, on OK, queues the chosen song
' on the main form's playlist. Both queries run on frmMain.connSongDB, which must already be open.
' The caller fills the public strSelected* fields before OK is clicked, and btnOK_Click copies
' them into the new playlist row. A name typed in the box that is not in the list is first
' inserted into SingerList through AddSingerToDatabase.
Imports System.Data.OleDb

Public Class frmSingerSelect
    ''' <summary>
    ''' Song details from the caller; btnOK_Click copies them, unchanged, into the playlist row.
    ''' </summary>
    Public strSelectedSongName As String
    Public strSelectedArtistName As String
    Public strSelectedFileName As String
    Public strSelectedSongType As String


    Private Sub frmSingerSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbSinger.Text = ""
        ' Every load starts with a key of 0.
        nudPlayerKey.Value = 0
        LoadSingers()
    End Sub
    Private Sub LoadSingers()

        ' Clearing first stops names from doubling up when btnEditSingers_Click reloads the list.
        cbSinger.Items.Clear()

        'Create required objects
        Dim objCommand As New OleDbCommand
        Dim objReader As OleDbDataReader
        Dim SQL As String

        SQL = "SELECT * FROM SINGERLIST ORDER BY SingerName ASC"

        'Associate required properties
        objCommand.Connection = frmMain.connSongDB
        objCommand.CommandType = CommandType.Text
        objCommand.CommandText = SQL

        'Open reader
        objReader = objCommand.ExecuteReader

        'Loop through list
        Do While objReader.Read()
            ' Names are added as strings, so the Contains check in btnOK_Click compares text
            ' exactly.
            cbSinger.Items.Add(objReader.Item("SingerName").ToString)
        Loop

        'Close objects
        objReader.Close()
        objCommand.Dispose()

    End Sub

    Private Sub btnEditSingers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditSingers.Click
        frmSingerEdit.ShowDialog()
        ' Reloads so that singers added or changed in the edit dialog show up in the list.
        LoadSingers()
    End Sub

    Public Sub AddSingerToDatabase(ByVal strNewSinger As String)

        ' A name that is empty or only whitespace is never inserted.
        If strNewSinger.Trim() = "" Then Exit Sub

        'Create required objects
        Dim objCommand As New OleDbCommand
        Dim SQL As String

        'First add singer to singerlist
        SQL = "INSERT INTO SingerList (SingerName) VALUES (?)"

        'Associate required properties
        objCommand.Connection = frmMain.connSongDB
        objCommand.CommandType = CommandType.Text
        objCommand.CommandText = SQL
        objCommand.Parameters.Clear()
        ' OleDb binds "?" placeholders by position, so the parameter name is not used; only the
        ' order of Add calls matters.
        objCommand.Parameters.AddWithValue("@singername", strNewSinger)

        'Execute statement
        objCommand.ExecuteNonQuery()

        'Close objects
        objCommand.Dispose()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' A typed name whose trimmed text has no exact, case-sensitive match in the list is saved
        ' as a new singer.
        If cbSinger.Items.Contains(cbSinger.Text.Trim) = False Then
            AddSingerToDatabase(cbSinger.Text.Trim)
        End If
        Dim lviSong As New ListViewItem
        ' Column order in lvPlayList follows these Add calls: singer, song, artist, key, file
        ' name, song type.
        lviSong.Text = cbSinger.Text
        lviSong.SubItems.Add(strSelectedSongName)
        lviSong.SubItems.Add(strSelectedArtistName)
        ' The key is stored as text, e.g. a value of 0 becomes "0".
        lviSong.SubItems.Add(CStr(nudPlayerKey.Value))
        lviSong.SubItems.Add(strSelectedFileName)
        lviSong.SubItems.Add(strSelectedSongType)
        frmMain.lvPlayList.Items.Add(lviSong)
    End Sub

End Class
