<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHistory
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
        Me.lvPlayListHistory = New System.Windows.Forms.ListView()
        Me.colPLHSinger = New System.Windows.Forms.ColumnHeader()
        Me.colPLHSongName = New System.Windows.Forms.ColumnHeader()
        Me.colPLHArtist = New System.Windows.Forms.ColumnHeader()
        Me.colPLHKey = New System.Windows.Forms.ColumnHeader()
        Me.colPLHFileLocation = New System.Windows.Forms.ColumnHeader()
        Me.colPLHSongType = New System.Windows.Forms.ColumnHeader()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnAddToPlaylist = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lvPlayListHistory
        '
        Me.lvPlayListHistory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvPlayListHistory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvPlayListHistory.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colPLHSinger, Me.colPLHSongName, Me.colPLHArtist, Me.colPLHKey, Me.colPLHFileLocation, Me.colPLHSongType})
        Me.lvPlayListHistory.FullRowSelect = True
        Me.lvPlayListHistory.GridLines = True
        Me.lvPlayListHistory.Location = New System.Drawing.Point(3, 25)
        Me.lvPlayListHistory.MultiSelect = False
        Me.lvPlayListHistory.Name = "lvPlayListHistory"
        Me.lvPlayListHistory.Size = New System.Drawing.Size(524, 338)
        Me.lvPlayListHistory.TabIndex = 2
        Me.lvPlayListHistory.UseCompatibleStateImageBehavior = False
        Me.lvPlayListHistory.View = System.Windows.Forms.View.Details
        '
        'colPLHSinger
        '
        Me.colPLHSinger.Text = "Singer"
        Me.colPLHSinger.Width = 100
        '
        'colPLHSongName
        '
        Me.colPLHSongName.Text = "Song Name"
        Me.colPLHSongName.Width = 200
        '
        'colPLHArtist
        '
        Me.colPLHArtist.Text = "Artist"
        Me.colPLHArtist.Width = 100
        '
        'colPLHKey
        '
        Me.colPLHKey.Text = "Key"
        Me.colPLHKey.Width = 40
        '
        'colPLHFileLocation
        '
        Me.colPLHFileLocation.Text = "File Location"
        Me.colPLHFileLocation.Width = 0
        '
        'colPLHSongType
        '
        Me.colPLHSongType.Width = 0
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(442, 369)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnAddToPlaylist
        '
        Me.btnAddToPlaylist.Location = New System.Drawing.Point(12, 369)
        Me.btnAddToPlaylist.Name = "btnAddToPlaylist"
        Me.btnAddToPlaylist.Size = New System.Drawing.Size(134, 23)
        Me.btnAddToPlaylist.TabIndex = 4
        Me.btnAddToPlaylist.Text = "Add Selected To Playlist"
        Me.btnAddToPlaylist.UseVisualStyleBackColor = True
        '
        'frmHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(529, 395)
        Me.Controls.Add(Me.btnAddToPlaylist)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lvPlayListHistory)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "frmHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Playlist History"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvPlayListHistory As System.Windows.Forms.ListView
    Friend WithEvents colPLHSinger As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPLHSongName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPLHArtist As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPLHKey As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPLHFileLocation As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPLHSongType As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnAddToPlaylist As System.Windows.Forms.Button
End Class
