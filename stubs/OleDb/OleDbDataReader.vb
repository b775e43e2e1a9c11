' Stand-in for the Access database engine: the rows of a query, read from SQLite.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Hands each call straight to the wrapped SQLite reader.
    ''' </summary>
    Public Class OleDbDataReader

        Private ReadOnly rdrRows As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            rdrRows = reader
        End Sub

        Public Function Read() As Boolean
            Return rdrRows.Read()
        End Function

        Public ReadOnly Property HasRows As Boolean
            Get
                Return rdrRows.HasRows
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return rdrRows(name)
            End Get
        End Property

        Public Sub Close()
            rdrRows.Close()
        End Sub

    End Class

End Namespace
