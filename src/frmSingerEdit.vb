' Maintains the SingerList table through the shared connection in frmMain.connSongDB, which must
' already be open. LoadSingerList fills the checkable list view with names and IDs sorted by name.
' Adding and deleting each change the table with parameterized commands, then call LoadSingerList
' again so the view matches the table. Names act as the key: adding refuses a name already
' present, and deleting removes rows by the checked items' names.
Imports System.Data.OleDb
Public Class frmSingerEdit

    Private Sub frmSingerEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSingerList()
    End Sub

    Private Sub LoadSingerList()
        'Query DB for list of singers and then add them to the listview
        Dim cmd As New OleDbCommand
        Dim dr As OleDbDataReader

        Dim strCommand As String = "SELECT * FROM SINGERLIST ORDER BY SingerName ASC"
        Dim lviTemp As ListViewItem
        ' Items are gathered into an array first so the list view receives them in a single
        ' AddRange call instead of one at a time.
        Dim lvi() As ListViewItem
        Dim intSingerCount As Integer


        cmd.Connection = frmMain.connSongDB
        cmd.CommandType = CommandType.Text

        'Pre-size the temp listviewtem array
        ReDim lvi(10000)

        lvSingers.Items.Clear()

        cmd.CommandText = strCommand

        dr = cmd.ExecuteReader()

        intSingerCount = 0
        While dr.Read()
            lviTemp = New ListViewItem
            ' Column 0 shows the name and the ID goes in a second subitem, but deletion later uses
            ' only the name text.
            lviTemp.SubItems(0).Text = dr.Item("SingerName").ToString()
            lviTemp.SubItems.Add(dr.Item("SingerID").ToString())

            lvi(intSingerCount) = lviTemp
            intSingerCount += 1

        End While

        dr.Close()

        'Resize the array per number of elements loaded in temp String array
        lvSingers.BeginUpdate()
        ' Trims the array to the rows actually read, so 3 singers leave indices 0 to 2. With no
        ' rows the upper bound becomes -1, giving an empty array, so AddRange adds nothing.
        ReDim Preserve lvi(intSingerCount - 1)
        lvSingers.Items.AddRange(lvi)
        lvSingers.EndUpdate()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Dim cmdAdd As New OleDbCommand

        cmdAdd.Connection = frmMain.connSongDB
        cmdAdd.CommandType = CommandType.Text

        'Save the singer to the DB
        If txtNewSinger.Text.Trim <> "" Then

            'Check to see if this singer exists
            cmdAdd.CommandText = "SELECT * FROM SingerList WHERE SingerName = ?"
            ' OleDb binds the ? placeholders by position, so only the order of added parameters
            ' matters, not their names.
            cmdAdd.Parameters.AddWithValue("@singername", txtNewSinger.Text.Trim)
            Dim dr As OleDbDataReader
            dr = cmdAdd.ExecuteReader()

            ' Any matching row means the trimmed name is already taken. The reader is closed
            ' before leaving so it does not stay open on the shared connection.
            If dr.Read() Then
                MessageBox.Show("Singer '" & txtNewSinger.Text.Trim() & "' already exists", "Duplicate Singer Name", MessageBoxButtons.OK)
                dr.Close()
                Exit Sub
            End If

            dr.Close()

            'Add the singer
            AddSingerToDatabase(txtNewSinger.Text.Trim())
            'Refresh Singer List to show the added singer
            txtNewSinger.Text = ""
            LoadSingerList()
        End If

    End Sub

    Sub AddSingerToDatabase(ByVal strNewSinger As String)

        'Create Singer
        Dim cmdAdd As New OleDbCommand
        Dim strCommand As String
        strCommand = "INSERT INTO SingerList (SingerName) VALUES (?)"

        cmdAdd.Connection = frmMain.connSongDB

        cmdAdd.CommandType = CommandType.Text

        cmdAdd.CommandText = strCommand

        cmdAdd.Parameters.Clear()
        cmdAdd.Parameters.AddWithValue("@singername", strNewSinger)

        cmdAdd.ExecuteNonQuery()
        cmdAdd.Dispose()

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim SelectedSinger As ListViewItem

        For Each SelectedSinger In lvSingers.CheckedItems
            ' Deletes by the displayed name, so every row sharing that name is removed, not only
            ' the row holding this item's ID.
            DeleteSingerFromDatabase(SelectedSinger.Text)
        Next

        ' The list is reloaded once after all deletions, not inside the loop that is enumerating
        ' CheckedItems.
        LoadSingerList()

    End Sub

    Sub DeleteSingerFromDatabase(ByVal strSingerName As String)

        'Delete Singer
        Dim cmdDel As New OleDbCommand
        Dim strCommand As String
        strCommand = "DELETE FROM SingerList where SingerName = ?"

        cmdDel.Connection = frmMain.connSongDB

        cmdDel.CommandType = CommandType.Text

        cmdDel.CommandText = strCommand

        cmdDel.Parameters.Clear()
        cmdDel.Parameters.AddWithValue("@SingerName", strSingerName)

        cmdDel.ExecuteNonQuery()
        cmdDel.Dispose()

    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        ' Only clears the new-name box, and nothing is written to the database here.
        txtNewSinger.Text = ""
    End Sub
End Class
