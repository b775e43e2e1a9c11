''' <summary>
''' Checks the app right after start-up: the demo title and flag, an empty database search, a saved
''' starting volume of 40 and the CDG window's loop. It also checks that registration refuses codes,
''' that Help shows its message, and how song details are read from file names. The button names
''' given to App.Run follow the order in which the dialogs appear.
''' </summary>
<Collection("App")>
Public Class StartTests

    <Fact>
    Public Sub StartsAsDemoWithTheDatabaseOpenAndTheSavedVolume()
        Assert.EndsWith(" - DEMO Version (Not Registered)", App.Get(Function() App.Main.Text))
        Assert.True(DEMO_ONLY)
        App.Run(Sub() App.Main.btnSearchDatabase.PerformClick())
        Assert.Equal("0 Results", App.Get(Function() App.Main.lblSearchResultsCount.Text))
        Assert.Equal("40%", App.StartVolumeText)
        ' GetSetting reads the value Visual Basic stores for the app under PlayerSettings.
        Assert.Equal("40", GetSetting(App.Product, "PlayerSettings", "Volume", ""))
        App.WaitFor(Function() bCDGFormIsRunning, "the CDG window's loop")
    End Sub

    <Theory>
    <InlineData("")>
    <InlineData("ABCD-1234-EFGH")>
    Public Sub RegisterFromAboutRefusesEveryCode(ByVal code As String)
        App.Messages.Clear()
        App.Run(Sub() App.Main.btnAbout.PerformClick(),
                App.Click("Register"),
                App.Click("Register", Sub(f) CType(f, frmRegister).txtCode.Text = code),
                App.Click("OK"),
                App.Click("OK"))
        ' Both an empty code and a well-formed code end in "Registration failed.", after which the
        ' About dialog shows again.
        Assert.Equal({"About", "Registration", "Registration failed.", "About"}, App.Messages)
    End Sub

    <Fact>
    Public Sub HelpShowsItsMessage()
        App.Messages.Clear()
        App.Run(Sub() App.Main.btnHelp.PerformClick(), App.Click("OK"))
        Assert.StartsWith("Help File Coming Soon.", App.Messages.Single)
    End Sub

    ''' <summary>
    ''' The folder and extension are dropped. "SC8125-05" splits into disk and track number, and any
    ''' further " - " parts stay in the title. A name without dashes is all title, and AlbumName
    ''' stays empty.
    ''' </summary>
    <Theory>
    <InlineData("/songs/SC8125-05 - Abba - Waterloo.zip", "Waterloo", "Abba", "SC8125", "05")>
    <InlineData("Abba - Waterloo.cdg", "Waterloo", "Abba", "", "")>
    <InlineData("Waterloo.cdg", "Waterloo", "", "", "")>
    <InlineData("SC8125-05 - Abba - Waterloo - Live.zip", "Waterloo - Live", "Abba", "SC8125", "05")>
    Public Sub ReadsSongDetailsFromTheFileName(ByVal fileName As String, ByVal song As String, ByVal artist As String, ByVal disk As String, ByVal diskNum As String)
        Dim colInfo As Collection = GetSongInfoFromFileName(fileName)
        Assert.Equal({song, artist, disk, diskNum, ""}, {colInfo("SongName"), colInfo("ArtistName"), colInfo("DiskName"), colInfo("DiskNum"), colInfo("AlbumName")})
    End Sub

End Class
