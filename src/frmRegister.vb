''' <summary>
''' Takes a registration code from the text box and passes it, with the main form's shared database
''' connection, to Checker.Register. Success restarts the application. A false result or any
''' exception shows the same failure message.
''' </summary>
Public Class frmRegister

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Try
            If Checker.Register(txtCode.Text, frmMain.connSongDB) Then
                MessageBox.Show("Registration was successful.  The program will now restart.", "Registration Successful")
                Application.Restart()
            Else
                MessageBox.Show("Registration failed.", "Registration Unsuccessful")
            End If
        Catch ex As Exception
            MessageBox.Show("Registration failed.", "Registration Unsuccessful")
        End Try

        ' Reached on every outcome, so the dialog reports OK to its caller and closes even when
        ' registration failed.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub


    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtCode.Focus()
    End Sub
End Class
