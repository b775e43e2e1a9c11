' Shows CDG karaoke graphics in a window while a song plays, and between songs shows an
' intermission screen with next song, next singer, a custom message, rotating background images
' and background music. A timer tick starts UpdateCDGLoop, which keeps running on the UI thread,
' pumping messages with DoEvents, until bMainFormIsRunning goes false. Each pass it reads shared
' flags such as mStop, mPaused and the various settings-changed flags, then either renders the CDG
' frame for the current BASS stream position or refreshes the intermission screen. Window
' placement, full-screen and always-on-top state are read from and written to application settings
' through GetSetting and SaveSetting.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports Un4seen.Bass

Public Class frmCDGWindow

    ''' <summary>
    ''' Records whether the user wants full screen. AutoSizeWindow and LoadCDGWindowSettings set it,
    ''' SaveCDGSettings persists it as FullScreen, and ShowCDGWindow and ShowIntermissionScreen use
    ''' it to re-enter full screen after a hide.
    ''' </summary>
    Public bIsFullScreen As Boolean
    ''' <summary>
    ''' Set only by MakeTopMost and MakeNotTopMost. CDGWindow_SizeChanged uses it to restore TopMost
    ''' after leaving the maximized state, and it is saved as AlwaysOnTop.
    ''' </summary>
    Public bAlwaysOnTop As Boolean

    ''' <summary>
    ''' Shared by the random music pick and the random background pick.
    ''' </summary>
    Public rangen As New Random

    ''' <summary>
    ''' Plays the intermission music. It is stopped whenever settings are reloaded and when the
    ''' intermission screen is hidden.
    ''' </summary>
    Private IntermissionPlayer As New WMPLib.WindowsMediaPlayer
    ''' <summary>
    ''' The indexes start at -1 so that the first sequential advance lands on slot 0. The counts
    ''' hold how many settings entries are not "NONE".
    ''' </summary>
    Private IntermissionMusicIndex As Integer = -1
    Private IntermissionMusicCount As Integer = 0
    Private IntermissionBGCount As Integer = 0
    Private IntermissionBGIndex As Integer = -1

    ''' <summary>
    ''' Passed together so that SetWindowPos keeps the current size and position and changes only
    ''' the z-order. The zero coordinates are then ignored.
    ''' </summary>
    Private Const SWP_NOSIZE As Integer = 1
    Private Const SWP_NOMOVE As Integer = 2

    ''' <summary>
    ''' These are the Win32 special insert-after handles for placing a window above, or back among,
    ''' other windows.
    ''' </summary>
    Private Shared ReadOnly HWND_TOPMOST As New IntPtr(-1)
    Private Shared ReadOnly HWND_NOTOPMOST As New IntPtr(-2)

    <DllImport("user32.dll", EntryPoint:="SetWindowPos", SetLastError:=True)> _
    Private Shared Function SetWindowPos(ByVal hWnd As IntPtr,
       ByVal hWndInsertAfter As IntPtr, ByVal X As Int32, ByVal Y As Int32,
       ByVal cx As Int32, ByVal cy As Int32, ByVal uFlags As Int32) _
       As Boolean
    End Function

    ''' <summary>
    ''' Returns the Boolean result of SetWindowPos. No return type is declared, so callers receive
    ''' it as Object.
    ''' </summary>
    Public Function MakeTopMost()

        bAlwaysOnTop = True
        Return SetWindowPos(Me.Handle, HWND_TOPMOST, 0, 0, 0, 0, SWP_NOSIZE Or SWP_NOMOVE)

    End Function

    Public Function MakeNotTopMost()

        bAlwaysOnTop = False
        Return SetWindowPos(Me.Handle, HWND_NOTOPMOST, 0, 0, 0, 0, SWP_NOSIZE Or SWP_NOMOVE)

    End Function

    ''' <summary>
    ''' Double-clicking the form toggles full screen.
    ''' </summary>
    Private Sub CDGWindow_DoubleClick(sender As Object, e As System.EventArgs) Handles Me.DoubleClick
        AutoSizeWindow()
    End Sub

    ''' <summary>
    ''' Routes double-clicks on the child controls to the same toggle, so a double-click anywhere on
    ''' the display works.
    ''' </summary>
    Private Sub pbCDGScreen_DoubleClick(sender As Object, e As System.EventArgs) Handles pbCDGScreen.DoubleClick, lblNextSong.DoubleClick, lblNextSinger.DoubleClick, lblCustomMessage.DoubleClick, pbIntermission.DoubleClick
        AutoSizeWindow()
    End Sub

    ''' <summary>
    ''' Maximized with no border fills the monitor the form is on. TopMost keeps it above other
    ''' windows.
    ''' </summary>
    Public Sub MakeCDGWindowFullScreen()

        Me.WindowState = FormWindowState.Maximized
        Me.FormBorderStyle = FormBorderStyle.None
        Me.TopMost = True
        Me.Refresh()

    End Sub

    Public Sub QuitCDGWindowFullScreen()

        Me.WindowState = FormWindowState.Normal
        Me.FormBorderStyle = FormBorderStyle.SizableToolWindow
        Me.TopMost = False
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Toggles based on the current WindowState: Normal enters full screen, and any other state
    ''' leaves it. Entering and leaving set TopMost directly, so the always-on-top choice from the
    ''' menu is applied again afterwards.
    ''' </summary>
    Private Sub AutoSizeWindow()

        If WindowState = FormWindowState.Normal Then
            bIsFullScreen = True
            MakeCDGWindowFullScreen()
        Else
            bIsFullScreen = False
            QuitCDGWindowFullScreen()
        End If

        If AlwaysOnTopToolStripMenuItem.Checked Then
            Me.MakeTopMost()
        Else
            Me.MakeNotTopMost()
        End If

    End Sub

    ''' <summary>
    ''' Keeps the border and TopMost consistent when the window is maximized or restored by any
    ''' means. On restore it falls back to the saved always-on-top choice.
    ''' </summary>
    Private Sub CDGWindow_SizeChanged(sender As Object, e As System.EventArgs) Handles Me.SizeChanged
        If WindowState = FormWindowState.Maximized Then
            FormBorderStyle = FormBorderStyle.None
            TopMost = True
        Else
            FormBorderStyle = FormBorderStyle.Sizable
            TopMost = bAlwaysOnTop
        End If
    End Sub

    ''' <summary>
    ''' screennum is 1-based, matching the menu tags and the DefaultScreen setting, so 2 selects
    ''' AllScreens(1). A maximized window is first restored, then moved to the target monitor's
    ''' top-left corner, then maximized again so it fills the new monitor. bIsFullScreen ends up
    ''' True after the two toggles.
    ''' </summary>
    Public Sub SwitchScreen(screennum As Integer)

        If WindowState = FormWindowState.Maximized Then
            AutoSizeWindow()
            Location = Screen.AllScreens(screennum - 1).Bounds.Location
            AutoSizeWindow()
        Else
            Location = Screen.AllScreens(screennum - 1).Bounds.Location
        End If

    End Sub

    ''' <summary>
    ''' Menu items are paired with monitors by position. An item is shown only if that monitor
    ''' exists, and it is checked if it is the monitor holding the window. For example, with two
    ''' monitors items 3 to 8 are hidden.
    ''' </summary>
    Private Sub cmCDGWindowMenu_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles cmCDGWindowMenu.Opening

        Dim itm As ToolStripMenuItem
        Dim scount As Integer = 0
        For Each itm In tsmiChangeScreen.DropDownItems
            If scount < Screen.AllScreens.Length Then
                itm.Visible = True
                If Screen.FromControl(Me).Bounds = Screen.AllScreens(scount).Bounds Then
                    itm.Checked = True
                Else
                    itm.Checked = False
                End If
            Else
                itm.Visible = False
                itm.Checked = False
            End If
            scount += 1
        Next

        ' The toggle text reflects the current state just before the menu appears.
        If WindowState = FormWindowState.Maximized Then
            tsmiFullScreenToggle.Text = "Exit Full Screen"
        Else
            tsmiFullScreenToggle.Text = "Full Screen"
        End If

    End Sub

    Private Sub tsmiFullScreenToggle_Click(sender As System.Object, e As System.EventArgs) Handles tsmiFullScreenToggle.Click

        ' Raising OnDoubleClick runs CDGWindow_DoubleClick, so the menu toggle follows the same
        ' AutoSizeWindow path.
        OnDoubleClick(e)

    End Sub

    Private Sub ScreenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Screen1ToolStripMenuItem.Click, Screen2ToolStripMenuItem.Click, Screen3ToolStripMenuItem.Click, Screen4ToolStripMenuItem.Click, Screen5ToolStripMenuItem.Click, Screen6ToolStripMenuItem.Click, Screen7ToolStripMenuItem.Click, Screen8ToolStripMenuItem.Click

        ' Each screen item's Tag holds its 1-based screen number.
        SwitchScreen(CInt(CType(sender, ToolStripMenuItem).Tag))

    End Sub

    ''' <summary>
    ''' The handler blocks inside this loop until bMainFormIsRunning is false, then saves the window
    ''' settings. Setting bCDGFormIsRunning tells LoadCDGWindowSettings that the loop is active.
    ''' </summary>
    Public Sub UpdateCDGLoop()

        bCDGFormIsRunning = True
        ' CDGFrameIndex remembers the mFrameCount last rendered. intFrameCount counts passes for
        ' the FPS display and resets while stopped.
        Dim CDGFrameIndex As Integer = 0
        Dim intFrameCount As Integer = 0
        Dim strCDGFile As String = ""
        Dim fpsRate As Single

        ' Forcing the flag to True makes the first pass apply the saved always-on-top choice.
        bCDGSettingsChanged = True

        Do While bMainFormIsRunning

            If bCDGSettingsChanged Then
                bCDGSettingsChanged = False
                ' The test is inverted because the click handler flips Checked. With the default
                ' setting 1 the item is left unchecked here, and the click then checks it and
                ' calls MakeTopMost.
                If GetSetting(Application.ProductName, "CDGWindow", "AlwaysOnTop", 1) = 1 Then
                    AlwaysOnTopToolStripMenuItem.Checked = False
                Else
                    AlwaysOnTopToolStripMenuItem.Checked = True
                End If
                AlwaysOnTopToolStripMenuItem_Click(Me, New System.EventArgs())
            End If

            If Not mStop Then

                ' The first pass after playback starts switches the window into playing mode.
                If strCDGScreenMode <> "Playing" Then ShowCDGWindow()
                ' Converts the BASS byte position into milliseconds.
                currentpos = Bass.BASS_ChannelBytes2Seconds(mMP3Stream, Bass.BASS_ChannelGetPosition(mMP3Stream)) * 1000
                ' mFrameCount is incremented at the bottom of each pass and copied here. Unless
                ' something else changes it, this test therefore holds on each following pass, so
                ' one frame is rendered per iteration.
                If CDGFrameIndex < mFrameCount Then
                    CDGFrameIndex = mFrameCount
                    If mCDGFile IsNot Nothing And mMP3Stream <> Nothing Then
                        ' Renders 75 ms ahead of the audio. At 12.000 s of playback, the frame for
                        ' 12075 ms is drawn.
                        mCDGFile.renderAtPosition(CLng(Bass.BASS_ChannelBytes2Seconds(mMP3Stream, Bass.BASS_ChannelGetPosition(mMP3Stream)) * 1000 + 75))
                    End If
                    ' Invalidate followed by Refresh forces pbCDGScreen_Paint to run right away
                    ' instead of waiting for the message queue.
                    Me.pbCDGScreen.Invalidate()
                    Me.pbCDGScreen.Refresh()
                End If

                ' While paused, the loop spins here pumping messages, so no frames advance but the
                ' UI still responds.
                While mPaused
                    Application.DoEvents()
                End While

                mFrameCount = mFrameCount + 1
                intFrameCount = intFrameCount + 1
                ' FPS is the number of passes divided by the seconds of playback. For example, 300
                ' passes at 12000 ms gives 25.0.
                fpsRate = Math.Round((intFrameCount / (currentpos / 1000)), 1)
                lblFrameRate.Visible = bCDGPreviewEnabled
                lblFrameRate.Text = "FPS: " & fpsRate.ToString
            Else
                ' Playback is stopped. The counters reset so the next song's FPS starts fresh, and
                ' the intermission refreshes about every 300 ms.
                intFrameCount = 0
                CDGFrameIndex = 0
                UpdateIntermissionScreen()
                ' HideCDGWindow ends by calling ShowIntermissionScreen, so leaving playing mode or
                ' changing an intermission setting rebuilds the intermission display. The flag is
                ' cleared only after UpdateIntermissionScreen has reloaded with it set.
                If strCDGScreenMode <> "Intermission" Or bIntermissionSettingsChanged Then
                    HideCDGWindow()
                    bIntermissionSettingsChanged = False
                ElseIf Me.Visible And (GetSetting(Application.ProductName, "IntermissionScreen", "ShowIntermission", 0) = 0) Then
                    HideCDGWindow()
                End If
                ' Both are called every pass. They start a new track or image only when nothing is
                ' currently playing or shown.
                PlayIntermissionMusic()
                ShowIntermissionBG()
                Threading.Thread.Sleep(300)
            End If

            ' Another part of the program sets this flag to ask for the saved placement to be
            ' reapplied.
            If bResetCDGScreenPos Then
                LoadCDGWindowSettings()
                bResetCDGScreenPos = False
            End If

            Application.DoEvents()

        Loop

        SaveCDGSettings()

    End Sub

    ''' <summary>
    ''' Draws the whole current CDG image scaled into the picture box. The quality settings favour
    ''' speed, except for bilinear interpolation, which smooths the scaling.
    ''' </summary>
    Private Sub pbCDGScreen_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbCDGScreen.Paint
        If Not mStop Then
            e.Graphics.SmoothingMode = SmoothingMode.HighSpeed
            e.Graphics.InterpolationMode = InterpolationMode.HighQualityBilinear
            e.Graphics.PixelOffsetMode = PixelOffsetMode.HighSpeed
            e.Graphics.CompositingMode = CompositingMode.SourceOver
            e.Graphics.CompositingQuality = CompositingQuality.HighSpeed
            Dim dest As New Rectangle(pbCDGScreen.Location.X, pbCDGScreen.Location.Y, pbCDGScreen.Width, pbCDGScreen.Height)
            e.Graphics.DrawImage(mCDGFile.RGBImage(False), dest)
        End If
    End Sub

    ''' <summary>
    ''' Draws the image onto a new 16-bit RGB555 bitmap of the same size. The caller receives the
    ''' bitmap and is responsible for it.
    ''' </summary>
    Function ConvertTo16bpp(img As Image) As Bitmap
        Dim bmp As New Bitmap(img.Width, img.Height, Imaging.PixelFormat.Format16bppRgb555)
        Dim gr As Graphics = Graphics.FromImage(bmp)
        gr.DrawImage(img, New Rectangle(0, 0, img.Width, img.Height))
        gr.Dispose()
        Return bmp
    End Function

    Private Sub frmCDGWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Randomize()

        ' Parenting the labels to the background picture box makes them draw over the image.
        lblCustomMessage.Parent = pbIntermission
        lblNextSinger.Parent = pbIntermission
        lblNextSong.Parent = pbIntermission

        ' Enabling the timer leads to the loop starting. Hiding the window also switches to
        ' intermission mode, which shows the window again if the intermission is enabled.
        LoadCDGWindowSettings()
        tmrCDGController.Enabled = True
        HideCDGWindow()

    End Sub

    Public Sub LoadCDGWindowSettings()
        ' Leaves full screen first so that the saved position and size apply to a normal window.
        QuitCDGWindowFullScreen()

        IntermissionPlayer.controls.stop()

        ' The saved Screen index is 0-based. If that monitor no longer exists, for example a saved
        ' 2 with only two monitors attached, the window goes to the first monitor at 20,20.
        If GetSetting(Application.ProductName, "CDGWindow", "Screen", 0) < Screen.AllScreens.Length Then
            Location = New Point(CInt(GetSetting(Application.ProductName, "CDGWindow", "X", 20)), CInt(GetSetting(Application.ProductName, "CDGWindow", "Y", 20)))
        Else
            SwitchScreen(1)
            Me.Top = 20
            Me.Left = 20
        End If
        Me.Width = CInt(GetSetting(Application.ProductName, "CDGWindow", "Width", 400))
        Me.Height = CInt(GetSetting(Application.ProductName, "CDGWindow", "Height", 400))

        ' Full screen is re-entered immediately only when the loop is running and the window is
        ' visible. Otherwise only the flag is set, and ShowCDGWindow or ShowIntermissionScreen
        ' applies it later.
        If GetSetting(Application.ProductName, "CDGWindow", "FullScreen", 0) = 1 Then
            bIsFullScreen = True
            If bCDGFormIsRunning = True And Me.Visible Then
                Application.DoEvents()
                MakeCDGWindowFullScreen()
            End If
        Else
            bIsFullScreen = False
        End If

        ' Uses the same inverted test as in UpdateCDGLoop, because the click handler flips the
        ' check.
        If GetSetting(Application.ProductName, "CDGWindow", "AlwaysOnTop", 1) = 1 Then
            AlwaysOnTopToolStripMenuItem.Checked = False
        Else
            AlwaysOnTopToolStripMenuItem.Checked = True
        End If
        AlwaysOnTopToolStripMenuItem_Click(Me, New System.EventArgs())

    End Sub

    Public Sub SaveCDGSettings()

        ' Stores the 0-based index of the monitor whose bounds match the form's monitor, unlike
        ' the 1-based numbers used by SwitchScreen.
        For index = 0 To Screen.AllScreens.Length - 1
            If Screen.FromControl(Me).Bounds = Screen.AllScreens(index).Bounds Then
                SaveSetting(Application.ProductName, "CDGWindow", "Screen", CStr(index))
            End If
        Next

        SaveSetting(Application.ProductName, "CDGWindow", "X", CStr(Me.Location.X))
        SaveSetting(Application.ProductName, "CDGWindow", "Y", CStr(Me.Location.Y))
        SaveSetting(Application.ProductName, "CDGWindow", "Width", CStr(Me.Width))
        SaveSetting(Application.ProductName, "CDGWindow", "Height", CStr(Me.Height))

        If bIsFullScreen Then
            SaveSetting(Application.ProductName, "CDGWindow", "FullScreen", "1")
        Else
            SaveSetting(Application.ProductName, "CDGWindow", "FullScreen", "0")
        End If

        If bAlwaysOnTop Then
            SaveSetting(Application.ProductName, "CDGWindow", "AlwaysOnTop", "1")
        Else
            SaveSetting(Application.ProductName, "CDGWindow", "AlwaysOnTop", "0")
        End If

    End Sub

    ''' <summary>
    ''' Starts the loop only once: the timer disables itself, then the handler blocks in
    ''' UpdateCDGLoop. When the loop returns, the handler clears bMainFormIsRunning and closes the
    ''' form.
    ''' </summary>
    Private Sub tmrCDGController_Tick(sender As System.Object, e As System.EventArgs) Handles tmrCDGController.Tick
        If Not bCDGFormIsRunning Then
            tmrCDGController.Enabled = False
            UpdateCDGLoop()
            bMainFormIsRunning = False
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Leaves full screen but keeps bIsFullScreen, so the next show re-enters it. It then saves the
    ''' settings and moves to intermission mode, which may show the window again.
    ''' </summary>
    Public Sub HideCDGWindow()
        If bIsFullScreen Then QuitCDGWindowFullScreen()
        Me.Hide()
        pbCDGScreen.Visible = False
        SaveCDGSettings()

        ShowIntermissionScreen()

    End Sub

    Public Sub ShowCDGWindow()

        ' The mode is set first so that UpdateCDGLoop stops calling this method on later passes.
        strCDGScreenMode = "Playing"

        HideIntermissionScreen()

        pbCDGScreen.Visible = True

        ' DefaultScreen is 1-based, and "None" means no preference. AndAlso keeps Integer.Parse
        ' from ever seeing "None".
        If (GetSetting(Application.ProductName, "CDGWindow", "DefaultScreen", "None") <> "None") AndAlso (Screen.AllScreens.Length >= Integer.Parse(GetSetting(Application.ProductName, "CDGWindow", "DefaultScreen", "None"))) Then
            SwitchScreen(CInt(GetSetting(Application.ProductName, "CDGWindow", "DefaultScreen", "None")))
        End If

        Me.Show()

        ' Enters full screen if the user was in full screen or if the DefaultFullScreen setting
        ' asks for it.
        If bIsFullScreen Or GetSetting(Application.ProductName, "CDGWindow", "DefaultFullScreen", 0) = 1 Then
            MakeCDGWindowFullScreen()
        End If

    End Sub

    Private Sub tmrScreenRefresh_Tick(sender As System.Object, e As System.EventArgs) Handles tmrScreenRefresh.Tick

    End Sub

    Private Sub frmCDGWindow_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        SaveCDGSettings()

    End Sub

    ''' <summary>
    ''' Flips the check, applies the matching z-order and persists it. The load paths call this with
    ''' a new EventArgs to apply the saved choice.
    ''' </summary>
    Private Sub AlwaysOnTopToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AlwaysOnTopToolStripMenuItem.Click

        If AlwaysOnTopToolStripMenuItem.Checked = True Then
            AlwaysOnTopToolStripMenuItem.Checked = False
            MakeNotTopMost()
        Else
            AlwaysOnTopToolStripMenuItem.Checked = True
            MakeTopMost()
        End If

        SaveCDGSettings()

    End Sub

    Private Sub pbCDGScreen_Click(sender As System.Object, e As System.EventArgs) Handles pbCDGScreen.Click, lblNextSong.Click, lblNextSinger.Click, lblCustomMessage.Click, pbIntermission.Click

    End Sub

    ''' <summary>
    ''' The mode is set even when the intermission is disabled, so the loop stays on its stopped
    ''' path. When the intermission is disabled, the music stops and the window stays hidden.
    ''' </summary>
    Private Sub ShowIntermissionScreen()

        strCDGScreenMode = "Intermission"

        If GetSetting(Application.ProductName, "IntermissionScreen", "ShowIntermission", 0) = 0 Then
            StopIntermissionMusic()
            Me.Hide()
            Exit Sub
        End If

        ' Uses the same 1-based DefaultScreen handling as in ShowCDGWindow.
        If (GetSetting(Application.ProductName, "CDGWindow", "DefaultScreen", "None") <> "None") AndAlso (Screen.AllScreens.Length >= Integer.Parse(GetSetting(Application.ProductName, "CDGWindow", "DefaultScreen", "None"))) Then
            SwitchScreen(CInt(GetSetting(Application.ProductName, "CDGWindow", "DefaultScreen", "None")))
        End If

        UpdateIntermissionScreen()

        Me.Show()
        If bIsFullScreen Or GetSetting(Application.ProductName, "CDGWindow", "DefaultFullScreen", 0) = 1 Then
            MakeCDGWindowFullScreen()
        End If

    End Sub

    ''' <summary>
    ''' Clears the intermission labels, music and background, leaves full screen while keeping the
    ''' flag, and hides the window before saving.
    ''' </summary>
    Private Sub HideIntermissionScreen()

        lblNextSong.Visible = False
        lblNextSinger.Visible = False
        lblCustomMessage.Visible = False

        StopIntermissionMusic()
        HideIntermissionBG()

        If bIsFullScreen Then QuitCDGWindowFullScreen()
        Me.Hide()
        SaveCDGSettings()

    End Sub

    ''' <summary>
    ''' Runs on every stopped pass. It keeps the player's mute and volume in step, and shows each
    ''' label only when its setting is on and its text is not empty. The expensive reload of fonts
    ''' and file lists happens only while bIntermissionSettingsChanged is set.
    ''' </summary>
    Private Sub UpdateIntermissionScreen()

        If Mute_Active Then
            IntermissionPlayer.settings.mute = True
        Else
            IntermissionPlayer.settings.volume = intPlayerVolumeLevel
            IntermissionPlayer.settings.mute = False
        End If

        If GetSetting(Application.ProductName, "IntermissionScreen", "ShowNextSong", 1) = 1 Then
            If NextSongName <> "" Then
                lblNextSong.Text = "Next Song: " & NextSongName
                lblNextSong.Visible = True
            Else
                lblNextSong.Visible = False
            End If
        Else
            lblNextSong.Visible = False
        End If

        If GetSetting(Application.ProductName, "IntermissionScreen", "ShowNextSinger", 1) = 1 Then
            If NextSingerName <> "" Then
                lblNextSinger.Text = "Next Singer: " & NextSingerName
                lblNextSinger.Visible = True
            Else
                lblNextSinger.Visible = False
            End If
        Else
            lblNextSinger.Visible = False
        End If

        If GetSetting(Application.ProductName, "IntermissionScreen", "ShowCustomMessage", 0) = 1 Then
            If CustomMessage <> "" Then
                lblCustomMessage.Text = CustomMessage
                lblCustomMessage.Visible = True
            Else
                lblCustomMessage.Visible = False
            End If
        Else
            lblCustomMessage.Visible = False
        End If

        If bIntermissionSettingsChanged Then

            LoadFonts()

            IntermissionBGCount = 0
            Dim intCounter As Integer
            ' Reads up to 25 background entries in order and counts those that are not "NONE".
            ' Selection later uses only slots 0 to count-1, so if File1 and File3 are set, the
            ' count is 2 and slots 0 and 1 are the ones used.
            For intCounter = 1 To 25
                Dim tmpIntermissionBG As String = GetSetting(Application.ProductName, "IntermissionScreenBackground", "File" & intCounter.ToString, "NONE")
                IntermissionBGFiles(intCounter - 1) = tmpIntermissionBG
                If tmpIntermissionBG <> "NONE" Then
                    IntermissionBGCount += 1
                End If
            Next

            IntermissionMusicCount = 0
            ' Reads up to 200 music entries, with the same counting and slot rule as the
            ' backgrounds.
            For intCounter = 1 To 200
                Dim tmpIntermissionMusic As String = GetSetting(Application.ProductName, "IntermissionScreenMusic", "File" & intCounter.ToString, "NONE")
                IntermissionMusicFiles(intCounter - 1) = tmpIntermissionMusic
                If tmpIntermissionMusic <> "NONE" Then
                    IntermissionMusicCount += 1
                End If
            Next

            If (GetSetting(Application.ProductName, "IntermissionScreen", "PlayMusic", 0) = 1 And GetSetting(Application.ProductName, "IntermissionScreen", "ShowIntermission", 0) = 1) Then
                PlayIntermissionMusic()
            Else
                StopIntermissionMusic()
            End If

            If (GetSetting(Application.ProductName, "IntermissionScreen", "ShowBackgroundImages", 0) = 1) Then
                ShowIntermissionBG()
            Else
                HideIntermissionBG()
            End If

        End If

    End Sub

    Public Sub PlayIntermissionMusic()

        ' Music stops when there are no tracks, when music is off, or when the intermission is
        ' off.
        If (IntermissionMusicCount = 0 Or GetSetting(Application.ProductName, "IntermissionScreen", "PlayMusic", 0) = 0 Or GetSetting(Application.ProductName, "IntermissionScreen", "ShowIntermission", 0) = 0) Then
            StopIntermissionMusic()
            Exit Sub
        End If

        ' When nothing is playing, the method waits one second on the UI thread and checks again.
        ' A new track starts only if the player is still idle after the pause.
        If IntermissionPlayer.playState <> WMPLib.WMPPlayState.wmppsPlaying And strCDGScreenMode = "Intermission" Then
            Threading.Thread.Sleep(1000)
        End If

        If IntermissionPlayer.playState <> WMPLib.WMPPlayState.wmppsPlaying And strCDGScreenMode = "Intermission" Then

            Dim tmpMusicFileName As String

            ' In random mode it redraws until the pick differs from the last track, provided there
            ' is more than one; with 3 tracks and a last pick of 1, it draws until it gets 0 or 2.
            ' Sequential mode wraps around, so with 3 tracks index 2 is followed by 0.
            If GetSetting(Application.ProductName, "IntermissionScreen", "RandomizeMusic", 0) = 1 Then
                Dim i As Integer = rangen.Next(0, IntermissionMusicCount)
                While i = IntermissionMusicIndex And IntermissionMusicCount > 1
                    i = rangen.Next(0, IntermissionMusicCount)
                End While
                IntermissionMusicIndex = i
            Else
                IntermissionMusicIndex = IntermissionMusicIndex + 1
                If IntermissionMusicIndex > IntermissionMusicCount - 1 Then IntermissionMusicIndex = 0
            End If

            tmpMusicFileName = IntermissionMusicFiles(IntermissionMusicIndex)
            CurrentIntermissionSong = Path.GetFileNameWithoutExtension(tmpMusicFileName)
            ' Nothing plays if the file is missing, and the song name is cleared. The next pass
            ' moves on to another pick.
            If IntermissionPlayer.URL <> "NONE" And File.Exists(tmpMusicFileName) Then

                IntermissionPlayer.URL = tmpMusicFileName
                CurrentIntermissionSong = Path.GetFileNameWithoutExtension(tmpMusicFileName)

                IntermissionPlayer.controls.play()
            Else
                CurrentIntermissionSong = ""
            End If
        End If

    End Sub
    Public Sub StopIntermissionMusic()

        IntermissionPlayer.controls.stop()

    End Sub
    Public Sub ShowIntermissionBG()

        If IntermissionBGCount = 0 Or GetSetting(Application.ProductName, "IntermissionScreen", "ShowBackgroundImages", 0) = 0 Then
            HideIntermissionBG()
            Exit Sub
        End If

        ' A new image is picked only while the picture box is hidden, so one image stays up until
        ' HideIntermissionBG runs.
        If pbIntermission.Visible = False And strCDGScreenMode = "Intermission" Then

            ' Chooses the next image with the same random or wrapping rules as the music.
            If GetSetting(Application.ProductName, "IntermissionScreen", "RandomizeImages", 0) = 1 Then
                Dim i As Integer = rangen.Next(0, IntermissionBGCount)
                While i = IntermissionBGIndex And IntermissionBGCount > 1
                    i = rangen.Next(0, IntermissionBGCount)
                End While
                IntermissionBGIndex = i
            Else
                IntermissionBGIndex = IntermissionBGIndex + 1
                If IntermissionBGIndex > IntermissionBGCount - 1 Then IntermissionBGIndex = 0
            End If

            If IntermissionBGFiles(IntermissionBGIndex) <> "NONE" And File.Exists(IntermissionBGFiles(IntermissionBGIndex)) Then
                pbIntermission.ImageLocation = IntermissionBGFiles(IntermissionBGIndex)
                ' The labels move onto the picture box so they draw over the shown image.
                lblCustomMessage.Parent = pbIntermission
                lblNextSinger.Parent = pbIntermission
                lblNextSong.Parent = pbIntermission
                pbIntermission.SizeMode = PictureBoxSizeMode.StretchImage
                pbIntermission.Visible = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Moves the labels back to the form, because children of a hidden picture box would be hidden
    ''' too.
    ''' </summary>
    Public Sub HideIntermissionBG()
        lblCustomMessage.Parent = Me
        lblNextSinger.Parent = Me
        lblNextSong.Parent = Me
        pbIntermission.Visible = False
    End Sub
    ''' <summary>
    ''' Builds the three label fonts from settings. Styles are stored as FontStyle integers and
    ''' colours as Win32 colour values. The defaults are Arial, size 12, and colour 0, which is
    ''' black. The fonts are also stored in the shared NextSongFont, NextSingerFont and
    ''' CustomMessageFont fields.
    ''' </summary>
    Public Sub LoadFonts()
        Dim NewFontStyle As System.Drawing.FontStyle

        NewFontStyle = CType(GetSetting(Application.ProductName, "IntermissionFont", "SongFontStyle", 0), System.Drawing.FontStyle)
        NextSongFont = New Font(GetSetting(Application.ProductName, "IntermissionFont", "SongFontName", "Arial"), Single.Parse(GetSetting(Application.ProductName, "IntermissionFont", "SongFontSize", "12")), NewFontStyle)
        lblNextSong.Font = NextSongFont
        lblNextSong.ForeColor = ColorTranslator.FromWin32(CType(GetSetting(Application.ProductName, "IntermissionFont", "SongFontColor", 0), Integer))

        NewFontStyle = CType(GetSetting(Application.ProductName, "IntermissionFont", "SingerFontStyle", 0), System.Drawing.FontStyle)
        NextSingerFont = New Font(GetSetting(Application.ProductName, "IntermissionFont", "SingerFontName", "Arial"), Single.Parse(GetSetting(Application.ProductName, "IntermissionFont", "SingerFontSize", "12")), NewFontStyle)
        lblNextSinger.Font = NextSingerFont
        lblNextSinger.ForeColor = ColorTranslator.FromWin32(CType(GetSetting(Application.ProductName, "IntermissionFont", "SingerFontColor", 0), Integer))

        NewFontStyle = CType(GetSetting(Application.ProductName, "IntermissionFont", "CustomMsgFontStyle", 0), System.Drawing.FontStyle)
        CustomMessageFont = New Font(GetSetting(Application.ProductName, "IntermissionFont", "CustomMsgFontName", "Arial"), Single.Parse(GetSetting(Application.ProductName, "IntermissionFont", "CustomMsgFontSize", "12")), NewFontStyle)
        lblCustomMessage.Font = CustomMessageFont
        lblCustomMessage.ForeColor = ColorTranslator.FromWin32(CType(GetSetting(Application.ProductName, "IntermissionFont", "CustomMsgFontColor", 0), Integer))

    End Sub

End Class
