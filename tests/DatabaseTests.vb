''' <summary>
''' The song database's jobs, from the main window: search, random, queueing, File..., Import and
''' the singers.
''' </summary>
<Collection("App")>
Public Class DatabaseTests

    ''' <summary>
    ''' Each test starts from an empty SongList, an empty SingerList, an empty playlist and no
    ''' recorded messages. Tests in the "App" collection run one at a time against the same main
    ''' window and database, so whatever an earlier test left behind would otherwise show up in
    ''' these results.
    ''' </summary>
    Public Sub New()
        App.Sql("DELETE FROM SongList")
        App.Sql("DELETE FROM SingerList")
        ' The playlist is cleared through App.Run because it belongs to the main window.
        App.Run(Sub() App.Main.lvPlayList.Items.Clear())
        App.Messages.Clear()
    End Sub

    ''' <summary>
    ''' DiskNumber is always '01', SongType is always 'File', and Location is built from the song
    ''' name. For example, AddSong("Waterloo", ...) stores "/songs/Waterloo.zip", and that path
    ''' later appears in PlaylistRows. Randomize defaults to "N". The random test shows that only a
    ''' "Y" row can be picked.
    ''' </summary>
    Private Shared Sub AddSong(ByVal song As String, ByVal artist As String, ByVal album As String, ByVal disk As String, Optional ByVal randomize As String = "N")
        App.Sql("INSERT INTO SongList (SongName, Artist, Album, Disk, DiskNumber, SongType, Location, Randomize) VALUES (?, ?, ?, ?, '01', 'File', ?, ?)",
                song, artist, album, disk, "/songs/" & song & ".zip", randomize)
    End Sub

    ''' <summary>
    ''' Types the text and clicks Search, handing the answers to any dialog the click opens. It
    ''' returns the first column (the song name) of every result row.
    ''' </summary>
    Private Shared Function Search(ByVal text As String, ParamArray answers() As Action(Of Form)) As String()
        App.Run(Sub()
                    App.Main.txtSearchDatabase.Text = text
                    App.Main.btnSearchDatabase.PerformClick()
                End Sub, answers)
        Return App.Get(Function() App.Main.lvSearchDatabase.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray)
    End Function

    Private Shared Function PlaylistRows() As String()
        ' Each playlist row becomes its sub-item texts joined with "|". The File... test shows the
        ' order is singer, song, artist, key, location, type, for example
        ' "Bob|Tune|Band|-2|...|File".
        Return App.Get(Function() App.Main.lvPlayList.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray)
    End Function

    Private Shared Function Singers() As String()
        Return App.Sql("SELECT SingerName FROM SingerList ORDER BY SingerName").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray
    End Function

    ''' <summary>
    ''' Answers the singer dialog by typing the name and clicking OK. A name that is new at that
    ''' point ends up in SingerList.
    ''' </summary>
    Private Shared Function SingTo(ByVal singer As String) As Action(Of Form)
        Return App.Click("OK", Sub(f) CType(f, frmSingerSelect).cbSinger.Text = singer)
    End Function

    <Fact>
    Public Sub SearchMatchesSongArtistAlbumOrDiskAndTheDemoShowsFive()
        AddSong("Waterloo", "Abba", "Gold", "SC8125")
        AddSong("Hello", "Adele", "Twenty Five", "SF300")
        ' Together with the two songs above this makes seven rows, two more than the demo's limit
        ' of five.
        For i As Integer = 1 To 5
            AddSong("Filler " & i, "Band", "Album", "ZZ100")
        Next

        ' One song is found by its artist, its album ("Gold"), the start of its disk ("SF30") or a
        ' piece from inside its name ("ell").
        Assert.Equal({"Waterloo"}, Search("Abba"))
        Assert.Equal({"Waterloo"}, Search("Gold"))
        Assert.Equal({"Hello"}, Search("SF30"))
        Assert.Equal({"Hello"}, Search("ell"))
        ' The label reports the count of the most recent search.
        Assert.Equal("1 Results", App.Get(Function() App.Main.lblSearchResultsCount.Text))
        Assert.Empty(Search("Nothing Like It"))
        Assert.Equal("0 Results", App.Get(Function() App.Main.lblSearchResultsCount.Text))

        ' An empty search matches all seven rows. The demo cuts the results to five and shows a
        ' message, which is answered with OK.
        Assert.Equal(5, Search("", App.Click("OK")).Length)
        Assert.StartsWith("This is a demo version.  The search results are limited to 5", App.Messages.Single)

        App.Run(Sub()
                    App.Main.txtSearchDatabase.Text = "Adele"
                    ' Enter pressed in the search box runs the same search as the button. It is
                    ' raised through OnKeyPress because the text box has no click to perform.
                    App.Raise(App.Main.txtSearchDatabase, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
                End Sub)
        Assert.Equal(1, App.Get(Function() App.Main.lvSearchDatabase.Items.Count))

        ' Clear empties the results and hides the count label.
        App.Run(Sub() App.Main.btnSearchClear.PerformClick())
        Assert.Equal(0, App.Get(Function() App.Main.lvSearchDatabase.Items.Count))
        Assert.False(App.Get(Function() App.Main.lblSearchResultsCount.Visible))
    End Sub

    <Fact>
    Public Sub RandomQueuesASongMarkedForItThroughTheSingerDialog()
        AddSong("Not Marked", "Band", "Album", "ZZ1")
        ' The only row is not marked for random play, so nothing can be chosen and no singer is
        ' asked for.
        App.Run(Sub() App.Main.btnSearchRandom.PerformClick(), App.Click("OK"))
        Assert.StartsWith("No entries found in the database.", App.Messages.Single)

        AddSong("Marked", "Band", "Album", "ZZ2", "Y")
        App.Run(Sub() App.Main.btnSearchRandom.PerformClick(), SingTo("Ann"))
        ' A queued song gets key 0 and carries the singer typed into the dialog.
        Assert.Equal({"Ann|Marked|Band|0|/songs/Marked.zip|File"}, PlaylistRows())
        Assert.Equal({"Ann"}, Singers())
    End Sub

    <Fact>
    Public Sub AFoundSongIsQueuedByDoubleClickAndByDragging()
        AddSong("Waterloo", "Abba", "Gold", "SC8125")
        Search("Waterloo")
        App.Run(Sub()
                    App.Main.lvSearchDatabase.Items(0).Selected = True
                    App.Raise(App.Main.lvSearchDatabase, "OnDoubleClick", EventArgs.Empty)
                End Sub, SingTo("Ann"))

        ' The DataObject wraps the found ListViewItem itself. DragEnter, with Move allowed, must
        ' set the effect to Move before DragDrop queues the song.
        Dim effDrop As DragDropEffects
        App.Run(Sub()
                    Dim doDragged As New DataObject(App.Main.lvSearchDatabase.Items(0))
                    Dim deaDrag As New DragEventArgs(doDragged, 0, 0, 0, DragDropEffects.Move, DragDropEffects.None)
                    App.Raise(App.Main.lvPlayList, "OnDragEnter", deaDrag)
                    effDrop = deaDrag.Effect
                    App.Raise(App.Main.lvPlayList, "OnDragDrop", deaDrag)
                End Sub, SingTo("Ann"))

        Assert.Equal(DragDropEffects.Move, effDrop)
        ' The same song is queued twice, once per gesture. Singers still holds a single "Ann", so
        ' a name that already exists is not stored a second time.
        Assert.Equal({"Ann|Waterloo|Abba|0|/songs/Waterloo.zip|File", "Ann|Waterloo|Abba|0|/songs/Waterloo.zip|File"}, PlaylistRows())
        Assert.Equal({"Ann"}, Singers())
    End Sub

    <Fact>
    Public Sub FileSelectFillsTheSongFromItsNameSavesItAndQueuesIt()
        Dim strFolder As String = Path.Combine(App.Folder, "file-select")
        Dim strSong As String = Path.Combine(strFolder, "SC1-02 - Band - Tune.cdg")
        Directory.CreateDirectory(strFolder)
        ' An empty file is enough, because only the name is parsed and the file only has to exist.
        File.WriteAllBytes(strSong, {})
        Dim strFields As String = ""
        Dim fill = Sub(f As Form)
                       Dim fs As frmFileSelect = CType(f, frmFileSelect)
                       fs.txtFileName.Text = strSong
                       ' The fields are read straight after the file name is set, so the dialog
                       ' fills them as the name changes. "SC1-02 - Band - Tune" splits into disk
                       ' SC1, number 02, artist Band and song Tune.
                       strFields = String.Join("|", fs.txtSongName.Text, fs.txtArtistName.Text, fs.txtDiskName.Text, fs.txtDiskNum.Text)
                       fs.cbAddToDatabase.Checked = True
                       fs.cbSinger.Text = "Bob"
                       fs.nudPlayerKey.Value = -2
                   End Sub

        App.Run(Sub() App.Main.btnSearchFiles.PerformClick(), App.Click("OK", fill))
        ' The same file is chosen twice with Add to database ticked.
        App.Run(Sub() App.Main.btnSearchFiles.PerformClick(), App.Click("OK", fill))

        Assert.Equal("Tune|Band|SC1|02", strFields)
        Dim dtSongs As DataTable = App.Sql("SELECT SongName, Artist, Disk, DiskNumber, SongType, Randomize FROM SongList WHERE Location = ?", strSong)
        ' The two passes leave one SongList row for the location, marked Randomize "N", while the
        ' playlist gets two rows with key -2.
        Assert.Equal({"Tune", "Band", "SC1", "02", "File", "N"}, dtSongs.Rows.Cast(Of DataRow).Single.ItemArray.Select(Function(o) CStr(o)).ToArray)
        Assert.Equal({"Bob|Tune|Band|-2|" & strSong & "|File", "Bob|Tune|Band|-2|" & strSong & "|File"}, PlaylistRows())
        Assert.Equal({"Bob"}, Singers())
    End Sub

    <Fact>
    Public Sub FileSelectRefusesAnEmptyOrMissingFileName()
        ' OK with no file name, then OK with a file that does not exist, each produce a message
        ' while the dialog stays open. Cancel then leaves without queueing anything.
        App.Run(Sub() App.Main.btnSearchFiles.PerformClick(),
                App.Drive(Sub(f)
                              Dim fs As frmFileSelect = CType(f, frmFileSelect)
                              fs.btnOK.PerformClick()
                              fs.txtFileName.Text = Path.Combine(App.Folder, "missing.cdg")
                              fs.btnOK.PerformClick()
                              fs.btnCancel.PerformClick()
                          End Sub),
                App.Click("OK"), App.Click("OK"))
        ' App.Messages keeps one entry per answered window in answer order, so index 0 belongs to
        ' the dialog being driven and the messages follow it.
        Assert.StartsWith("No song file was selected.", App.Messages(1))
        Assert.EndsWith("missing.cdg' is not a valid file name and path.  Please select a different file.", App.Messages(2))
        Assert.Empty(PlaylistRows())
    End Sub

End Class
