<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCDGWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCDGWindow))
        Me.pbCDGScreen = New System.Windows.Forms.PictureBox()
        Me.cmCDGWindowMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiChangeScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.Screen1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Screen2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Screen3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Screen4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Screen5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Screen6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Screen7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Screen8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFullScreenToggle = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlwaysOnTopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmrCDGController = New System.Windows.Forms.Timer(Me.components)
        Me.lblFrameRate = New System.Windows.Forms.Label()
        Me.tmrScreenRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.lblNextSong = New System.Windows.Forms.Label()
        Me.lblNextSinger = New System.Windows.Forms.Label()
        Me.lblCustomMessage = New System.Windows.Forms.Label()
        Me.pbIntermission = New System.Windows.Forms.PictureBox()
        CType(Me.pbCDGScreen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmCDGWindowMenu.SuspendLayout()
        CType(Me.pbIntermission, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbCDGScreen
        '
        Me.pbCDGScreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pbCDGScreen.ContextMenuStrip = Me.cmCDGWindowMenu
        Me.pbCDGScreen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbCDGScreen.Location = New System.Drawing.Point(0, 0)
        Me.pbCDGScreen.Name = "pbCDGScreen"
        Me.pbCDGScreen.Size = New System.Drawing.Size(689, 613)
        Me.pbCDGScreen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbCDGScreen.TabIndex = 0
        Me.pbCDGScreen.TabStop = False
        '
        'cmCDGWindowMenu
        '
        Me.cmCDGWindowMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiChangeScreen, Me.tsmiFullScreenToggle, Me.AlwaysOnTopToolStripMenuItem})
        Me.cmCDGWindowMenu.Name = "cmCDGWindowMenu"
        Me.cmCDGWindowMenu.Size = New System.Drawing.Size(155, 70)
        '
        'tsmiChangeScreen
        '
        Me.tsmiChangeScreen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Screen1ToolStripMenuItem, Me.Screen2ToolStripMenuItem, Me.Screen3ToolStripMenuItem, Me.Screen4ToolStripMenuItem, Me.Screen5ToolStripMenuItem, Me.Screen6ToolStripMenuItem, Me.Screen7ToolStripMenuItem, Me.Screen8ToolStripMenuItem})
        Me.tsmiChangeScreen.Name = "tsmiChangeScreen"
        Me.tsmiChangeScreen.Size = New System.Drawing.Size(154, 22)
        Me.tsmiChangeScreen.Text = "Change Screen"
        '
        'Screen1ToolStripMenuItem
        '
        Me.Screen1ToolStripMenuItem.Name = "Screen1ToolStripMenuItem"
        Me.Screen1ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.Screen1ToolStripMenuItem.Tag = "1"
        Me.Screen1ToolStripMenuItem.Text = "Screen 1"
        '
        'Screen2ToolStripMenuItem
        '
        Me.Screen2ToolStripMenuItem.Name = "Screen2ToolStripMenuItem"
        Me.Screen2ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.Screen2ToolStripMenuItem.Tag = "2"
        Me.Screen2ToolStripMenuItem.Text = "Screen 2"
        '
        'Screen3ToolStripMenuItem
        '
        Me.Screen3ToolStripMenuItem.Name = "Screen3ToolStripMenuItem"
        Me.Screen3ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.Screen3ToolStripMenuItem.Tag = "3"
        Me.Screen3ToolStripMenuItem.Text = "Screen 3"
        '
        'Screen4ToolStripMenuItem
        '
        Me.Screen4ToolStripMenuItem.Name = "Screen4ToolStripMenuItem"
        Me.Screen4ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.Screen4ToolStripMenuItem.Tag = "4"
        Me.Screen4ToolStripMenuItem.Text = "Screen 4"
        '
        'Screen5ToolStripMenuItem
        '
        Me.Screen5ToolStripMenuItem.Name = "Screen5ToolStripMenuItem"
        Me.Screen5ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.Screen5ToolStripMenuItem.Tag = "5"
        Me.Screen5ToolStripMenuItem.Text = "Screen 5"
        '
        'Screen6ToolStripMenuItem
        '
        Me.Screen6ToolStripMenuItem.Name = "Screen6ToolStripMenuItem"
        Me.Screen6ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.Screen6ToolStripMenuItem.Tag = "6"
        Me.Screen6ToolStripMenuItem.Text = "Screen 6"
        '
        'Screen7ToolStripMenuItem
        '
        Me.Screen7ToolStripMenuItem.Name = "Screen7ToolStripMenuItem"
        Me.Screen7ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.Screen7ToolStripMenuItem.Tag = "7"
        Me.Screen7ToolStripMenuItem.Text = "Screen 7"
        '
        'Screen8ToolStripMenuItem
        '
        Me.Screen8ToolStripMenuItem.Name = "Screen8ToolStripMenuItem"
        Me.Screen8ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.Screen8ToolStripMenuItem.Tag = "8"
        Me.Screen8ToolStripMenuItem.Text = "Screen 8"
        '
        'tsmiFullScreenToggle
        '
        Me.tsmiFullScreenToggle.Name = "tsmiFullScreenToggle"
        Me.tsmiFullScreenToggle.Size = New System.Drawing.Size(154, 22)
        Me.tsmiFullScreenToggle.Text = "Full Screen"
        '
        'AlwaysOnTopToolStripMenuItem
        '
        Me.AlwaysOnTopToolStripMenuItem.Name = "AlwaysOnTopToolStripMenuItem"
        Me.AlwaysOnTopToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.AlwaysOnTopToolStripMenuItem.Text = "Always On Top"
        '
        'tmrCDGController
        '
        Me.tmrCDGController.Interval = 1000
        '
        'lblFrameRate
        '
        Me.lblFrameRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFrameRate.AutoSize = True
        Me.lblFrameRate.BackColor = System.Drawing.Color.Silver
        Me.lblFrameRate.Location = New System.Drawing.Point(632, 594)
        Me.lblFrameRate.Name = "lblFrameRate"
        Me.lblFrameRate.Size = New System.Drawing.Size(51, 13)
        Me.lblFrameRate.TabIndex = 1
        Me.lblFrameRate.Text = "FPS: 100"
        Me.lblFrameRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrScreenRefresh
        '
        '
        'lblNextSong
        '
        Me.lblNextSong.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNextSong.BackColor = System.Drawing.Color.Transparent
        Me.lblNextSong.ContextMenuStrip = Me.cmCDGWindowMenu
        Me.lblNextSong.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNextSong.ForeColor = System.Drawing.SystemColors.Control
        Me.lblNextSong.Location = New System.Drawing.Point(12, 13)
        Me.lblNextSong.Name = "lblNextSong"
        Me.lblNextSong.Size = New System.Drawing.Size(665, 123)
        Me.lblNextSong.TabIndex = 2
        Me.lblNextSong.Text = "Intermission Screen Active"
        Me.lblNextSong.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNextSong.Visible = False
        '
        'lblNextSinger
        '
        Me.lblNextSinger.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNextSinger.BackColor = System.Drawing.Color.Transparent
        Me.lblNextSinger.ContextMenuStrip = Me.cmCDGWindowMenu
        Me.lblNextSinger.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblNextSinger.Location = New System.Drawing.Point(12, 136)
        Me.lblNextSinger.Name = "lblNextSinger"
        Me.lblNextSinger.Size = New System.Drawing.Size(665, 123)
        Me.lblNextSinger.TabIndex = 3
        Me.lblNextSinger.Text = "Label1"
        Me.lblNextSinger.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNextSinger.Visible = False
        '
        'lblCustomMessage
        '
        Me.lblCustomMessage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCustomMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomMessage.ContextMenuStrip = Me.cmCDGWindowMenu
        Me.lblCustomMessage.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblCustomMessage.Location = New System.Drawing.Point(12, 259)
        Me.lblCustomMessage.Name = "lblCustomMessage"
        Me.lblCustomMessage.Size = New System.Drawing.Size(665, 335)
        Me.lblCustomMessage.TabIndex = 4
        Me.lblCustomMessage.Text = "Label1"
        Me.lblCustomMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCustomMessage.Visible = False
        '
        'pbIntermission
        '
        Me.pbIntermission.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbIntermission.ContextMenuStrip = Me.cmCDGWindowMenu
        Me.pbIntermission.Location = New System.Drawing.Point(0, 0)
        Me.pbIntermission.Name = "pbIntermission"
        Me.pbIntermission.Size = New System.Drawing.Size(689, 613)
        Me.pbIntermission.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbIntermission.TabIndex = 5
        Me.pbIntermission.TabStop = False
        Me.pbIntermission.WaitOnLoad = True
        '
        'frmCDGWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(689, 613)
        Me.ContextMenuStrip = Me.cmCDGWindowMenu
        Me.ControlBox = False
        Me.Controls.Add(Me.lblFrameRate)
        Me.Controls.Add(Me.lblCustomMessage)
        Me.Controls.Add(Me.lblNextSinger)
        Me.Controls.Add(Me.lblNextSong)
        Me.Controls.Add(Me.pbIntermission)
        Me.Controls.Add(Me.pbCDGScreen)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCDGWindow"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CDG Viewer"
        Me.TopMost = True
        CType(Me.pbCDGScreen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmCDGWindowMenu.ResumeLayout(False)
        CType(Me.pbIntermission, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmCDGWindowMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiChangeScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Screen1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Screen2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Screen3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Screen4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Screen5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Screen6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Screen7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Screen8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFullScreenToggle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbCDGScreen As System.Windows.Forms.PictureBox
    Friend WithEvents tmrCDGController As System.Windows.Forms.Timer
    Friend WithEvents lblFrameRate As System.Windows.Forms.Label
    Friend WithEvents tmrScreenRefresh As System.Windows.Forms.Timer
    Friend WithEvents AlwaysOnTopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblNextSong As System.Windows.Forms.Label
    Friend WithEvents lblNextSinger As System.Windows.Forms.Label
    Friend WithEvents lblCustomMessage As System.Windows.Forms.Label
    Friend WithEvents pbIntermission As System.Windows.Forms.PictureBox
End Class
