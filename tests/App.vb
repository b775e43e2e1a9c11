Imports System.Collections.Generic
Imports System.Reflection
Imports System.Threading
Imports Mono.Data.Sqlite

''' <summary>
''' Runs the program's main window once for the whole test run, on a thread of its own, as a user
''' starts it: in a new working folder that holds a new song database, with a saved volume of 40.
''' The tests work it through its own controls, on that thread.
''' </summary>
Public NotInheritable Class App
    Implements IDisposable

    ''' <summary>
    ''' The name that the program's settings are saved under.
    ''' </summary>
    Public Const Product As String = "MP3GPlayer"
    Public Shared Main As frmMain
    ''' <summary>
    ''' The program's own history window, as frmMain reaches it (read it on the window's thread).
    ''' </summary>
    Public Shared ReadOnly Property History As frmHistory
        Get
            Return MP3GPlayer.My.MyProject.Forms.frmHistory
        End Get
    End Property
    Public Shared Folder As String
    ''' <summary>
    ''' The volume label as the window showed it when it had loaded.
    ''' </summary>
    Public Shared StartVolumeText As String
    ''' <summary>
    ''' The text of every dialog that an answer closed, in turn.
    ''' </summary>
    Public Shared ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' The dialogs that a Drive answer works until they close, and the first failure of a Run.
    ''' </summary>
    Private Shared ReadOnly Driven As New HashSet(Of Form)
    Private Shared Failure As Exception

    Public Sub New()
        Folder = Path.Combine(Path.GetTempPath(), "MP3GPlayer.Tests." & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Folder)
        Dim psiSqlite As New Diagnostics.ProcessStartInfo("sqlite3", """" & Path.Combine(Folder, "SongRepository.accdb") & """") With {
            .UseShellExecute = False, .RedirectStandardInput = True}
        Using prcSqlite As Diagnostics.Process = Diagnostics.Process.Start(psiSqlite)
            prcSqlite.StandardInput.Write(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SongRepository.sql")))
            prcSqlite.StandardInput.Close()
            prcSqlite.WaitForExit()
        End Using
        Directory.SetCurrentDirectory(Folder)

        Try
            DeleteSetting(Product)
        Catch
        End Try
        SaveSetting(Product, "PlayerSettings", "Volume", "40")

        Dim evtStarted As New ManualResetEvent(False)
        Dim exStart As Exception = Nothing
        Dim thrUi As New Thread(Sub()
                                    Try
                                        Main = MP3GPlayer.My.MyProject.Forms.frmMain
                                        Main.Show()
                                        StartVolumeText = Main.lblPlayerVolDisplay.Text
                                    Catch ex As Exception
                                        exStart = ex
                                    Finally
                                        evtStarted.Set()
                                    End Try
                                    If exStart Is Nothing Then Application.Run(Main)
                                End Sub)
        thrUi.SetApartmentState(ApartmentState.STA)
        thrUi.IsBackground = True
        thrUi.Start()
        evtStarted.WaitOne()
        If exStart IsNot Nothing Then Throw New Exception("The main window did not start", exStart)
        ' The CDG window's loop starts a second after the window and loads the intermission fonts.
        WaitFor(Function() NextSongFont IsNot Nothing, "the CDG window's loop")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Run(Sub() Main.Close())
    End Sub

    ''' <summary>
    ''' Runs action on the window's thread and waits for it. Each modal dialog that it opens goes in
    ''' turn to the next of answers; a dialog with no answer left, or an answer left over, fails.
    ''' </summary>
    Public Shared Sub Run(ByVal action As Action, ParamArray answers() As Action(Of Form))
        Dim qAnswers As New Queue(Of Action(Of Form))(answers)
        Failure = Nothing
        Dim arRun As IAsyncResult = Main.BeginInvoke(
            Sub()
                ' The open dialogs in the order they showed; only the newest is answered, once
                ' each time it comes to the top, unless an answer drives it.
                Dim lstOpen As New List(Of Form)
                Dim frmAnswered As Form = Nothing
                Dim ehHidden As EventHandler = Nothing
                ehHidden = Sub(sender, e)
                               If Not CType(sender, Form).Visible Then
                                   RemoveHandler CType(sender, Form).VisibleChanged, ehHidden
                                   lstOpen.Remove(CType(sender, Form))
                                   Driven.Remove(CType(sender, Form))
                                   frmAnswered = Nothing
                               End If
                           End Sub
                Dim tmrAnswer As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler tmrAnswer.Tick,
                    Sub()
                        For Each frmOpen As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
                            If frmOpen.Modal AndAlso frmOpen.Visible AndAlso Not lstOpen.Contains(frmOpen) Then
                                lstOpen.Add(frmOpen)
                                AddHandler frmOpen.VisibleChanged, ehHidden
                            End If
                        Next
                        If lstOpen.Count > 0 AndAlso lstOpen.Last IsNot frmAnswered AndAlso Not Driven.Contains(lstOpen.Last) Then
                            frmAnswered = lstOpen.Last
                            If qAnswers.Count = 0 Then
                                Failure = New Exception("Unexpected dialog: " & DialogText(frmAnswered))
                                frmAnswered.BeginInvoke(New Action(AddressOf frmAnswered.Close))
                            Else
                                Try
                                    qAnswers.Dequeue()(frmAnswered)
                                Catch ex As Exception
                                    If Failure Is Nothing Then Failure = ex
                                    frmAnswered.BeginInvoke(New Action(AddressOf frmAnswered.Close))
                                End Try
                            End If
                        End If
                    End Sub
                tmrAnswer.Start()
                Try
                    action()
                Catch ex As Exception
                    Failure = ex
                Finally
                    tmrAnswer.Dispose()
                    For Each frmOpen As Form In lstOpen
                        RemoveHandler frmOpen.VisibleChanged, ehHidden
                    Next
                End Try
            End Sub)
        Assert.True(arRun.AsyncWaitHandle.WaitOne(TimeSpan.FromSeconds(60)), "The window's thread did not finish in time")
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
        Assert.True(qAnswers.Count = 0, qAnswers.Count & " expected dialog(s) did not open")
    End Sub

    ''' <summary>
    ''' Runs SQL on the song database beside the program, for a test's own rows and checks.
    ''' </summary>
    Public Shared Function Sql(ByVal text As String, ParamArray values() As Object) As DataTable
        Using connDb As New SqliteConnection("Data Source=" & Path.Combine(Folder, "SongRepository.accdb"))
            connDb.Open()
            Dim cmdSql As SqliteCommand = connDb.CreateCommand()
            cmdSql.CommandText = text
            For Each objValue As Object In values
                cmdSql.Parameters.Add(New SqliteParameter With {.Value = objValue})
            Next
            Dim dtRows As New DataTable
            dtRows.Load(cmdSql.ExecuteReader())
            Return dtRows
        End Using
    End Function

    ''' <summary>
    ''' Reads a value on the window's thread.
    ''' </summary>
    Public Shared Function [Get](Of T)(ByVal value As Func(Of T)) As T
        Return CType(Main.Invoke(value), T)
    End Function

    ''' <summary>
    ''' Starts action on the window's thread without waiting, for a handler that plays a song.
    ''' </summary>
    Public Shared Sub Post(ByVal action As Action)
        Main.BeginInvoke(action)
    End Sub

    ''' <summary>
    ''' Waits, up to seconds, until condition holds on the window's thread.
    ''' </summary>
    Public Shared Sub WaitFor(ByVal condition As Func(Of Boolean), ByVal what As String, Optional ByVal seconds As Integer = 10)
        Dim dtEnd As Date = Now.AddSeconds(seconds)
        Do Until [Get](condition)
            Assert.True(Now < dtEnd, "Timed out waiting for " & what)
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' Opens Options from the Configure button, works it through steps and closes it with OK when
    ''' okay, else with Cancel.
    ''' </summary>
    Public Shared Sub InOptions(ByVal steps As Action(Of frmOptions), ByVal okay As Boolean, ParamArray answers() As Action(Of Form))
        Run(Sub() Main.btnConfigure.PerformClick(),
            {Drive(Sub(f)
                       steps(CType(f, frmOptions))
                       If okay Then CType(f, frmOptions).btnOK.PerformClick() Else CType(f, frmOptions).btnCancel.PerformClick()
                   End Sub)}.Concat(answers).ToArray)
    End Sub

    ''' <summary>
    ''' Adds rows to the playlist as the singer dialog does, for Ann, with the file's name as the song.
    ''' </summary>
    Public Shared Sub Queue(ParamArray songs() As String)
        Run(Sub()
                For Each strSong As String In songs
                    Main.lvPlayList.Items.Add(New ListViewItem({"Ann", Path.GetFileNameWithoutExtension(strSong), "Band", "0", strSong, "File"}))
                Next
            End Sub)
    End Sub

    ''' <summary>
    ''' Reads a value on the CDG window's own thread.
    ''' </summary>
    Public Shared Function Cdg(Of T)(ByVal value As Func(Of frmCDGWindow, T)) As T
        Dim frmCdg As frmCDGWindow = Main.mCDGWindow
        Dim arValue As IAsyncResult = frmCdg.BeginInvoke(Function() value(frmCdg))
        Assert.True(arValue.AsyncWaitHandle.WaitOne(TimeSpan.FromSeconds(30)), "The CDG window's thread did not answer in time")
        Return CType(frmCdg.EndInvoke(arValue), T)
    End Function

    ''' <summary>
    ''' The colour that a control shows at the middle of its client area, as it paints itself.
    ''' </summary>
    Public Shared Function MiddleColour(ByVal ctlShown As Control) As Integer
        Using bmpShown As New Bitmap(ctlShown.Width, ctlShown.Height)
            ctlShown.DrawToBitmap(bmpShown, New Rectangle(Point.Empty, bmpShown.Size))
            Return bmpShown.GetPixel(bmpShown.Width \ 2, bmpShown.Height \ 2).ToArgb
        End Using
    End Function

    ''' <summary>
    ''' Raises a control's or a timer's event the way Windows Forms does, through its protected On method.
    ''' </summary>
    Public Shared Sub Raise(ByVal target As Object, ByVal onMethod As String, ByVal args As EventArgs)
        target.GetType.GetMethod(onMethod, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {args.GetType}, Nothing).Invoke(target, {args})
    End Sub

    ''' <summary>
    ''' Waits, up to seconds, until condition holds on the CDG window's thread. (A wait on the main
    ''' window's thread must not call the CDG window, which may need that thread meanwhile.)
    ''' </summary>
    Public Shared Sub WaitForCdg(ByVal condition As Func(Of frmCDGWindow, Boolean), ByVal what As String, Optional ByVal seconds As Integer = 10)
        Dim dtEnd As Date = Now.AddSeconds(seconds)
        Do Until Cdg(condition)
            Assert.True(Now < dtEnd, "Timed out waiting for " & what)
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' An answer: fill sets the dialog's fields, then the button with that caption is clicked.
    ''' </summary>
    Public Shared Function Click(ByVal caption As String, Optional ByVal fill As Action(Of Form) = Nothing) As Action(Of Form)
        Return Sub(frmDialog)
                   Messages.Add(DialogText(frmDialog))
                   If fill IsNot Nothing Then fill(frmDialog)
                   frmDialog.BeginInvoke(Sub() FindButton(frmDialog, caption).PerformClick())
               End Sub
    End Function

    ''' <summary>
    ''' An answer that works the dialog through steps, which end by closing it; the dialogs that
    ''' the steps open go to the answers that follow.
    ''' </summary>
    Public Shared Function Drive(ByVal steps As Action(Of Form)) As Action(Of Form)
        Return Sub(frmDialog)
                   Messages.Add(DialogText(frmDialog))
                   Driven.Add(frmDialog)
                   frmDialog.BeginInvoke(Sub()
                                             Try
                                                 steps(frmDialog)
                                             Catch ex As Exception
                                                 If Failure Is Nothing Then Failure = ex
                                                 frmDialog.Close()
                                             End Try
                                         End Sub)
               End Sub
    End Function

    ''' <summary>
    ''' An answer for a file dialog: types the file's full path and clicks Open or Save.
    ''' </summary>
    Public Shared Function ChooseFile(ByVal fileName As String, ByVal caption As String) As Action(Of Form)
        Return Click(caption, Sub(f) FindControls(Of ComboBox)(f).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName)
    End Function

    Public Shared Function FindControls(Of T As Control)(ByVal ctlParent As Control) As List(Of T)
        Dim lstFound As New List(Of T)
        For Each ctlChild As Control In ctlParent.Controls
            If TypeOf ctlChild Is T Then lstFound.Add(CType(ctlChild, T))
            lstFound.AddRange(FindControls(Of T)(ctlChild))
        Next
        Return lstFound
    End Function

    Private Shared Function FindButton(ByVal ctlParent As Control, ByVal caption As String) As Button
        Return FindControls(Of Button)(ctlParent).First(Function(b) b.Text.Replace("&", "") = caption)
    End Function

    ''' <summary>
    ''' A message box's text, or another dialog's caption.
    ''' </summary>
    Private Shared Function DialogText(ByVal frmDialog As Form) As String
        Dim fiText As FieldInfo = frmDialog.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If fiText Is Nothing Then Return frmDialog.Text
        Return CStr(fiText.GetValue(frmDialog))
    End Function

End Class

<CollectionDefinition("App")>
Public Class AppCollection
    Implements ICollectionFixture(Of App)
End Class
