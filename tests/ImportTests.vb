''' <summary>
''' Import (frmImport) from the main window, and the singers (frmSingerEdit) from File...
''' </summary>
<Collection("App")>
Public Class ImportTests

    ''' <summary>
    ''' The folder name carries a new GUID for each test instance, so files written by one test
    ''' never turn up in another test's search.
    ''' </summary>
    Private ReadOnly strFolder As String = Path.Combine(App.Folder, "import-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        App.Sql("DELETE FROM SongList")
        App.Sql("DELETE FROM SingerList")
        App.Messages.Clear()
        ' The "sub" folder is there so that searching with and without subdirectories gives
        ' different results.
        Directory.CreateDirectory(Path.Combine(strFolder, "sub"))
    End Sub

    ''' <summary>
    ''' Sorted so that the assertion can compare whole arrays.
    ''' </summary>
    Private Shared Function Locations() As String()
        Return App.Sql("SELECT Location FROM SongList ORDER BY Location").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray
    End Function

    <Fact>
    Public Sub ImportListsSongFilesAndLeavesOneRowPerLocation()
        ' The upper-case .ZIP and .CDG extensions are still listed, so the extension check ignores
        ' case. "SC1-01 - Band - One" is split into disk, artist and song.
        Dim strZip As String = Path.Combine(strFolder, "SC1-01 - Band - One.ZIP")
        Dim strCdg As String = Path.Combine(strFolder, "sub", "Band - Three.CDG")
        File.WriteAllBytes(strZip, {})
        ' Two.cdg has no .mp3 beside it. It never appears in the list, and the one message about
        ' it is answered with No.
        File.WriteAllBytes(Path.Combine(strFolder, "Two.cdg"), {})
        File.WriteAllBytes(strCdg, {})
        ' Three.CDG gets its .mp3, so it can be listed once subdirectories are searched.
        File.WriteAllBytes(Path.ChangeExtension(strCdg, ".mp3"), {})
        Dim lstCounts As New List(Of String)
        Dim bClosed As Boolean

        App.Run(Sub() App.Main.btnSearchImport.PerformClick(),
                App.Drive(Sub(f)
                              Dim fi As frmImport = CType(f, frmImport)
                              fi.txtSearchPath.Text = strFolder
                              ' Without subdirectories only One.ZIP qualifies, which gives the
                              ' count of 1.
                              fi.cbLoadSubdirectories.Checked = False
                              fi.btnSearch.PerformClick()
                              ' A close while the search runs is refused, and the search finishes.
                              AddHandler fi.FormClosed, Sub() bClosed = True
                              ' While the second search runs, a close is posted as soon as the
                              ' status reads "Searching Files". bClosed stops any further posts,
                              ' and the FormClosed handler would set it if the close went through.
                              AddHandler fi.lblImportStatus.TextChanged, Sub()
                                                                             If fi.lblImportStatus.Text = "Searching Files" AndAlso Not bClosed Then fi.BeginInvoke(New Action(AddressOf fi.Close))
                                                                         End Sub
                              fi.btnSearch.PerformClick()
                              ' "1/True" shows that the search finished with its count and the
                              ' form stayed visible, so the close was refused.
                              lstCounts.Add(fi.lblSongCount.Text & "/" & fi.Visible)
                              bClosed = True
                              fi.cbLoadSubdirectories.Checked = True
                              fi.btnSearch.PerformClick()
                              lstCounts.Add(fi.lblSongCount.Text)
                              ' Sub-items 0, 1 and 3 are song, artist and disk. Three has no disk
                              ' prefix in its name, so its disk is blank.
                              lstCounts.Add(String.Join("|", fi.lvSearchResults.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(0).Text & "/" & i.SubItems(1).Text & "/" & i.SubItems(3).Text)))
                              fi.btnImportAll.PerformClick()
                              ' Searching again and importing all again reports 2 songs a second
                              ' time. Locations still ends with two rows, one per location.
                              fi.btnSearch.PerformClick()
                              fi.btnImportAll.PerformClick()
                              fi.btnSearch.PerformClick()
                              fi.lvSearchResults.Items(0).Selected = True
                              ' Importing the selected row reports 1 song and drops that row from
                              ' the list, which leaves the count of 1 recorded next.
                              fi.btnImportSelected.PerformClick()
                              lstCounts.Add(fi.lvSearchResults.Items.Count.ToString)
                              fi.Close()
                          End Sub),
                App.Click("No"), App.Click("OK"), App.Click("OK"), App.Click("OK"))

        ' The fourth entry is the list count after Import Selected.
        Assert.Equal({"1/True", "2", "One/Band/SC1|Three/Band/", "1"}, lstCounts)
        Assert.StartsWith("Could not locate a corresponding MP3 file for '" & Path.Combine(strFolder, "Two.cdg"), App.Messages(1))
        Assert.Equal({"Imported 2 songs into the database.", "Imported 2 songs into the database.", "Imported 1 songs into the database."}, App.Messages.Skip(2))
        Assert.Equal({strZip, strCdg}, Locations())
    End Sub

    <Fact>
    Public Sub ImportStopsAtOneHundredSongsInTheDemo()
        ' 101 files, one more than the demo's limit of 100.
        For i As Integer = 1 To 101
            File.WriteAllBytes(Path.Combine(strFolder, "Song " & i & ".zip"), {})
        Next
        App.Run(Sub() App.Main.btnSearchImport.PerformClick(),
                App.Drive(Sub(f)
                              Dim fi As frmImport = CType(f, frmImport)
                              fi.txtSearchPath.Text = strFolder
                              fi.btnSearch.PerformClick()
                              fi.btnImportAll.PerformClick()
                              fi.Close()
                          End Sub),
                App.Click("OK"), App.Click("OK"))
        ' The import stops at 100 with a demo message answered OK. The next message and the table
        ' both show exactly 100 songs.
        Assert.StartsWith("This is a demo version.  Imports are limited to 100 songs at a time.", App.Messages(1))
        Assert.Equal("Imported 100 songs into the database.", App.Messages(2))
        Assert.Equal(100, Locations.Length)
    End Sub

    <Fact>
    Public Sub ImportRefusesAnEmptyPathAMissingFolderAndAnEmptyList()
        App.Run(Sub() App.Main.btnSearchImport.PerformClick(),
                App.Drive(Sub(f)
                              Dim fi As frmImport = CType(f, frmImport)
                              ' Four refusals in a row: an empty path, a folder that does not
                              ' exist, Import All with an empty list, and Import Selected with
                              ' nothing selected. Each shows a message and imports nothing.
                              fi.txtSearchPath.Text = ""
                              fi.btnSearch.PerformClick()
                              fi.txtSearchPath.Text = Path.Combine(strFolder, "missing")
                              fi.btnSearch.PerformClick()
                              fi.btnImportAll.PerformClick()
                              fi.btnImportSelected.PerformClick()
                              fi.Close()
                          End Sub),
                App.Click("OK"), App.Click("OK"), App.Click("OK"), App.Click("OK"))
        Assert.Equal({"Please enter or select a path to search.",
                      "'" & Path.Combine(strFolder, "missing") & "' is not a directory or does not exist.  Please select a different path.",
                      "The song search list is empty.  Nothing will be imported.",
                      "No songs have been selected.  Nothing will be imported."}, App.Messages.Skip(1))
        Assert.Empty(Locations())
    End Sub

    <Fact>
    Public Sub SingersAreAddedUnlessTheNameExistsAndTheTickedOnesDeleted()
        Dim lstLists As New List(Of String)
        App.Run(Sub() App.Main.btnSearchFiles.PerformClick(),
                App.Drive(Sub(f)
                              Dim fs As frmFileSelect = CType(f, frmFileSelect)
                              ' Edit Singers opens frmSingerEdit while this click is still
                              ' running. The next answer drives that dialog, and cbSinger is read
                              ' after it closes.
                              fs.btnEditSingers.PerformClick()
                              lstLists.Add(String.Join("|", fs.cbSinger.Items.Cast(Of String)))
                              fs.btnCancel.PerformClick()
                          End Sub),
                App.Drive(Sub(f)
                              Dim se As frmSingerEdit = CType(f, frmSingerEdit)
                              ' "Ann" is offered twice. The second attempt is refused with "Singer
                              ' 'Ann' already exists", and that message is answered by the last
                              ' OK.
                              For Each strName As String In {"Joanne", "Ann", "Bob", "Carl", "Ann"}
                                  se.txtNewSinger.Text = strName
                                  se.btnAdd.PerformClick()
                              Next
                              lstLists.Add(String.Join("|", se.lvSingers.Items.Cast(Of ListViewItem).Select(Function(i) i.Text)))
                              ' The list is kept sorted by name, so items 1 and 2 are Bob and
                              ' Carl, and Delete removes only ticked entries.
                              se.lvSingers.Items(1).Checked = True
                              se.lvSingers.Items(2).Checked = True
                              se.btnDelete.PerformClick()
                              lstLists.Add(String.Join("|", se.lvSingers.Items.Cast(Of ListViewItem).Select(Function(i) i.Text)))
                              se.btnDone.PerformClick()
                          End Sub),
                App.Click("OK"))
        Assert.Equal("Singer 'Ann' already exists", App.Messages(2))
        ' The third entry shows that frmFileSelect's singer list matches what was left in the
        ' editor.
        Assert.Equal({"Ann|Bob|Carl|Joanne", "Ann|Joanne", "Ann|Joanne"}, lstLists)
    End Sub

End Class
