' Stand-in for the Access database engine: the parameters of an OleDbCommand. As with OleDb, they
' bind to the "?" marks by position and their names are ignored.
Namespace Global.System.Data.OleDb

    Public Class OleDbParameterCollection

        Friend ReadOnly Values As New Collections.Generic.List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Values.Add(value)
        End Sub

        Public Sub Clear()
            Values.Clear()
        End Sub

    End Class

End Namespace
