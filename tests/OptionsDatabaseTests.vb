''' <summary>
''' The database tab of Options (frmOptions), from the main window's Configure button.
''' </summary>
<Collection("App")>
Public Class OptionsDatabaseTests

    Public Sub New()
        App.Sql("DELETE FROM SongList")
        App.Messages.Clear()
    End Sub

    Private Shared Sub InOptions(ByVal steps As Action(Of frmOptions), ParamArray answers() As Action(Of Form))
        App.Run(Sub() App.Main.btnConfigure.PerformClick(),
                {App.Drive(Sub(f)
                               steps(CType(f, frmOptions))
                               CType(f, frmOptions).btnCancel.PerformClick()
                           End Sub)}.Concat(answers).ToArray)
    End Sub

    <Fact>
    Public Sub BacksUpExportsPurgesAndRestoresTheSongs()
        App.Sql("INSERT INTO SongList (SongName, Artist, Album, Disk, DiskNumber, Location) VALUES ('Waterloo', 'Abba', 'Gold', 'SC8125', '05', '/songs/a.zip')")
        Dim strBackup As String = Path.Combine(App.Folder, "backup-" & Guid.NewGuid.ToString("N") & ".accdb")
        Dim strCsv As String = Path.ChangeExtension(strBackup, ".csv")

        InOptions(Sub(fo)
                      fo.btnDBBackup.PerformClick()
                      fo.btnDBExport.PerformClick()
                      fo.Button1.PerformClick()
                  End Sub,
                  App.ChooseFile(strBackup, "Save"), App.Click("OK"),
                  App.ChooseFile(strCsv, "Save"), App.Click("OK"),
                  App.Click("Yes"))
        Assert.Equal("The database '" & DatabasePath & "' was successfully backed up to '" & strBackup & "'.", App.Messages(2))
        Assert.Equal("1 Song Entries Successfully Exported To '" & strCsv & "'.", App.Messages(4))
        Assert.Equal({"""Song Name"",""Artist"",""Album"",""Disk"",""Disk Number""", """Waterloo"",""Abba"",""Gold"",""SC8125"",""05"""}, File.ReadAllLines(strCsv))
        Assert.Equal(0, App.Sql("SELECT * FROM SongList").Rows.Count)

        App.Messages.Clear()
        InOptions(Sub(fo) fo.btnDBRestore.PerformClick(),
                  App.ChooseFile(strBackup, "Open"), App.Click("Yes"), App.Click("OK"))
        Assert.StartsWith("You are about to overwrite the live database in '" & DatabasePath & "' with a backup file in '" & strBackup & "'.", App.Messages(2))
        Assert.StartsWith("The Restore was successful.  A backup of the previous database was made to '" & Application.StartupPath & "\SongRepository_", App.Messages(3))
        Assert.Equal({"Waterloo"}, App.Get(Function()
                                                App.Main.txtSearchDatabase.Text = ""
                                                App.Main.btnSearchDatabase.PerformClick()
                                                Return App.Main.lvSearchDatabase.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray
                                            End Function))
    End Sub

    <Fact>
    Public Sub BackupAndRestoreRefuseWhileThePlayerIsNotStopped()
        App.Run(Sub() App.Main.StartIntervalTimer())
        Try
            InOptions(Sub(fo)
                          fo.btnDBBackup.PerformClick()
                          fo.btnDBRestore.PerformClick()
                      End Sub,
                      App.Click("OK"), App.Click("OK"))
        Finally
            App.Run(Sub() App.Main.StopIntervalTimer())
        End Try
        Assert.Equal({"The player must be in a stopped state before a backup can be made.",
                      "The player must be in a stopped state before a restore can be done."}, App.Messages.Skip(1))
    End Sub

End Class
