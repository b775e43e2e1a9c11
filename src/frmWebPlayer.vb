''' <summary>
''' Form with an empty load handler and an empty PlayFlash method.
''' </summary>
Public Class frmWebPlayer

    Private Sub frmWebPlayer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub PlayFlash()


    End Sub
End Class
