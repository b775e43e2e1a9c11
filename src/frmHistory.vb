' Shows a history list of songs and copies the selected row, rearranged to the playlist's column
' layout, into the main form's playlist.
Option Explicit On

Public Class frmHistory

    Private Sub btnClose_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Hide()
    End Sub

    Private Sub btnAddToPlaylist_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnAddToPlaylist.Click
        'Adds song to a current playlist.
        If lvPlayListHistory.SelectedItems.Count = 0 Then
            ' With nothing selected there is no row to copy, and SelectedItems(0) would throw.
            Exit Sub
        End If
        Dim lviTemp As New ListViewItem
        ' The new row is history columns 1 and 2, then three blank columns, then history columns 4
        ' and 5, so history columns 0 and 3 are dropped.
        lviTemp.SubItems(0).Text = lvPlayListHistory.SelectedItems(0).SubItems(1).Text
        lviTemp.SubItems.Add(lvPlayListHistory.SelectedItems(0).SubItems(2).Text)
        lviTemp.SubItems.Add("")
        lviTemp.SubItems.Add("")
        lviTemp.SubItems.Add("")
        lviTemp.SubItems.Add(lvPlayListHistory.SelectedItems(0).SubItems(4).Text)
        lviTemp.SubItems.Add(lvPlayListHistory.SelectedItems(0).SubItems(5).Text)
        frmMain.AddSongToPlayList(lviTemp)
    End Sub


    Private Sub lvPlayListHistory_SelectedIndexChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles lvPlayListHistory.SelectedIndexChanged

    End Sub

 
End Class
