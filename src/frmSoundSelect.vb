''' <summary>
''' A dialog that assigns a sound file and description to a slot numbered 1 to 20. The caller calls
''' PrepForm first, which clears the form, fills the number list and stores the current values. It
''' then shows the dialog, and Load copies those values into the controls. OK validates the input,
''' writes it back to the public fields and returns DialogResult.OK for the caller to read.
''' </summary>
Public Class frmSoundSelect
    Public strSelectedFileName As String = ""
    Public strSelectedDescription As String = ""
    Public strSelectedNumber As String = ""


    Private Sub frmSoundSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbNumber.Text = strSelectedNumber
        txtDescription.Text = strSelectedDescription
        txtFileName.Text = strSelectedFileName
    End Sub

    ''' <summary>
    ''' Offers only free slots. Numbers already used in frmOptions.lvSoundList are removed, except
    ''' num. Example: if 3 and 5 are used and num is "5", then 3 is dropped and 5 stays.
    ''' </summary>
    Private Sub LoadNumbers(ByVal num As String)
        Dim iCount As Integer
        Dim lviFile As ListViewItem
        cbNumber.Items.Clear()
        For iCount = 1 To 20
            cbNumber.Items.Add(iCount.ToString())
        Next
        For Each lviFile In frmOptions.lvSoundList.Items
            If lviFile.Text <> num Then
                cbNumber.Items.Remove(lviFile.Text)
            End If
        Next
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        'Get a file to add, if valid file
        If Me.dlgGetFile.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
            'Set textbox to new file name
            Me.txtFileName.Text = dlgGetFile.FileName
            ' The description defaults to the bare file name, e.g. "C:\s\beep.wav" gives "beep".
            Me.txtDescription.Text = IO.Path.GetFileNameWithoutExtension(dlgGetFile.FileName)
        End If

    End Sub

    Public Sub ClearForm(ByVal num As String)
        txtFileName.Text = ""
        txtDescription.Text = ""
        cbNumber.Text = ""
        LoadNumbers(num)
        strSelectedFileName = ""
        strSelectedDescription = ""
        strSelectedNumber = ""
    End Sub

    Public Function PrepForm(ByVal filename As String, ByVal description As String, ByVal num As String) As Boolean
        ' ClearForm blanks the public fields, so they must be assigned after this call.
        ClearForm(num)

        strSelectedFileName = filename
        strSelectedDescription = description
        strSelectedNumber = num

        ' Always returns True.
        Return True
    End Function

    Private Function ValidateSoundFileData() As Boolean

        ' Or does not short-circuit, so File.Exists also runs on empty text and returns False
        ' there.
        If txtFileName.Text = "" Or IO.File.Exists(txtFileName.Text) = False Then
            MessageBox.Show("You must select a valid file.", "Invalid File")
            Return False
        End If

        ' Only checks that the text parses as an integer, so a typed value outside the list, e.g.
        ' "25", also passes.
        If cbNumber.Text = "" Or Int32.TryParse(cbNumber.Text, 0) = False Then
            MessageBox.Show("You must select a valid number assignment.", "Invalid Number")
            Return False
        End If

        Return True


    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If ValidateSoundFileData() = True Then
            strSelectedDescription = txtDescription.Text
            strSelectedFileName = txtFileName.Text
            strSelectedNumber = cbNumber.Text
            ' Setting DialogResult on a modal form ends ShowDialog with OK, which the caller
            ' reads.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
