''' <summary>
''' The database tab of Options (frmOptions), from the main window's Configure button.
''' </summary>
<Collection("App")>
Public Class OptionsDatabaseTests

    ''' <summary>
    ''' Stopping the player first matters because backup and restore refuse to run unless it is
    ''' stopped. SongList is emptied so that the export holds exactly the one row inserted below.
    ''' </summary>
    Public Sub New()
        App.Sql("DELETE FROM SongList")
        App.Messages.Clear()
        App.Run(Sub() App.Main.btnPlayerStop.PerformClick())
    End Sub

    <Fact>
    Public Sub BacksUpExportsPurgesAndRestoresTheSongs()
        ' The album contains double quotes so that the CSV export's quoting is checked.
        App.Sql("INSERT INTO SongList (SongName, Artist, Album, Disk, DiskNumber, Location) VALUES ('Waterloo', 'Abba', 'Gold ""Hits""', 'SC8125', '05', '/songs/a.zip')")
        Dim strBackup As String = Path.Combine(App.Folder, "backup-" & Guid.NewGuid.ToString("N") & ".accdb")
        Dim strCsv As String = Path.ChangeExtension(strBackup, ".csv")

        ' Backup and export each ask for a file (Save) and then confirm with OK. Purge asks Yes.
        ' Messages 2 and 4 are the two confirmations.
        App.InOptions(Sub(fo)
                      fo.tcTabs.SelectedTab = fo.tpDatabase
                      fo.btnDBBackup.PerformClick()
                      fo.btnDBExport.PerformClick()
                      fo.btnDBPurge.PerformClick()
                  End Sub, False,
                  App.ChooseFile(strBackup, "Save"), App.Click("OK"),
                  App.ChooseFile(strCsv, "Save"), App.Click("OK"),
                  App.Click("Yes"))
        Assert.Equal("The database '" & DatabasePath & "' was successfully backed up to '" & strBackup & "'.", App.Messages(2))
        Assert.Equal("1 Song Entries Successfully Exported To '" & strCsv & "'.", App.Messages(4))
        ' Each field is wrapped in quotes, and an embedded quote is doubled, so Gold "Hits" is
        ' written as "Gold ""Hits""". A header row comes first.
        Assert.Equal({"""Song Name"",""Artist"",""Album"",""Disk"",""Disk Number""", """Waterloo"",""Abba"",""Gold """"Hits"""""",""SC8125"",""05"""}, File.ReadAllLines(strCsv))
        Assert.Equal(0, App.Sql("SELECT * FROM SongList").Rows.Count)

        App.Messages.Clear()
        ' Restore opens the backup, asks Yes before overwriting, and then reports that the
        ' previous database was copied to a SongRepository_ file under the startup path.
        App.InOptions(Sub(fo)
                          fo.tcTabs.SelectedTab = fo.tpDatabase
                          fo.btnDBRestore.PerformClick()
                      End Sub, False,
                  App.ChooseFile(strBackup, "Open"), App.Click("Yes"), App.Click("OK"))
        Assert.StartsWith("You are about to overwrite the live database in '" & DatabasePath & "' with a backup file in '" & strBackup & "'.", App.Messages(2))
        Assert.StartsWith("The Restore was successful.  A backup of the previous database was made to '" & Application.StartupPath & "\SongRepository_", App.Messages(3))
        ' The search runs inside App.Get so that it happens on the main window's thread. It shows
        ' the purged song is back.
        Assert.Equal({"Waterloo"}, App.Get(Function()
                                                App.Main.txtSearchDatabase.Text = ""
                                                App.Main.btnSearchDatabase.PerformClick()
                                                Return App.Main.lvSearchDatabase.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray
                                            End Function))
    End Sub

    <Fact>
    Public Sub BackupAndRestoreRefuseWhileThePlayerIsNotStopped()
        App.Run(Sub()
                    ' Starting the interval timer leaves the player out of the stopped state.
                    ' Finally stops the timer again so that later tests find the player stopped.
                    App.Main.txtPlaylistInterval.Text = "60s"
                    App.Main.StartIntervalTimer()
                End Sub)
        Try
            App.InOptions(Sub(fo)
                          fo.tcTabs.SelectedTab = fo.tpDatabase
                          fo.btnDBBackup.PerformClick()
                          fo.btnDBRestore.PerformClick()
                      End Sub, False,
                      App.Click("OK"), App.Click("OK"))
        Finally
            App.Run(Sub() App.Main.StopIntervalTimer())
        End Try
        Assert.Equal({"The player must be in a stopped state before a backup can be made.",
                      "The player must be in a stopped state before a restore can be done."}, App.Messages.Skip(1))
    End Sub

End Class
