<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSingerEdit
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
        Me.lvSingers = New System.Windows.Forms.ListView()
        Me.colSinger = New System.Windows.Forms.ColumnHeader()
        Me.lblNewSinger = New System.Windows.Forms.Label()
        Me.txtNewSinger = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnDone = New System.Windows.Forms.Button()
        Me.colSingerID = New System.Windows.Forms.ColumnHeader()
        Me.SuspendLayout()
        '
        'lvSingers
        '
        Me.lvSingers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvSingers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvSingers.CheckBoxes = True
        Me.lvSingers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colSinger, Me.colSingerID})
        Me.lvSingers.FullRowSelect = True
        Me.lvSingers.GridLines = True
        Me.lvSingers.HideSelection = False
        Me.lvSingers.Location = New System.Drawing.Point(2, 51)
        Me.lvSingers.Name = "lvSingers"
        Me.lvSingers.ShowGroups = False
        Me.lvSingers.Size = New System.Drawing.Size(271, 237)
        Me.lvSingers.TabIndex = 2
        Me.lvSingers.UseCompatibleStateImageBehavior = False
        Me.lvSingers.View = System.Windows.Forms.View.Details
        '
        'colSinger
        '
        Me.colSinger.Text = "Singers"
        Me.colSinger.Width = 269
        '
        'lblNewSinger
        '
        Me.lblNewSinger.AutoSize = True
        Me.lblNewSinger.Location = New System.Drawing.Point(-1, 9)
        Me.lblNewSinger.Name = "lblNewSinger"
        Me.lblNewSinger.Size = New System.Drawing.Size(72, 13)
        Me.lblNewSinger.TabIndex = 3
        Me.lblNewSinger.Text = "Add A Singer:"
        '
        'txtNewSinger
        '
        Me.txtNewSinger.Location = New System.Drawing.Point(2, 25)
        Me.txtNewSinger.Name = "txtNewSinger"
        Me.txtNewSinger.Size = New System.Drawing.Size(178, 20)
        Me.txtNewSinger.TabIndex = 4
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(191, 24)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "Add Singer"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(7, 294)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(92, 23)
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "Delete Selected"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnDone
        '
        Me.btnDone.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnDone.Location = New System.Drawing.Point(191, 294)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(75, 23)
        Me.btnDone.TabIndex = 7
        Me.btnDone.Text = "Done"
        Me.btnDone.UseVisualStyleBackColor = True
        '
        'colSingerID
        '
        Me.colSingerID.Text = "SingerID"
        Me.colSingerID.Width = 0
        '
        'frmSingerEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(273, 322)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtNewSinger)
        Me.Controls.Add(Me.lblNewSinger)
        Me.Controls.Add(Me.lvSingers)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmSingerEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Singers"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvSingers As System.Windows.Forms.ListView
    Friend WithEvents colSinger As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblNewSinger As System.Windows.Forms.Label
    Friend WithEvents txtNewSinger As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnDone As System.Windows.Forms.Button
    Friend WithEvents colSingerID As System.Windows.Forms.ColumnHeader
End Class
