' Stand-in for the Access database engine: runs the program's Access SQL on SQLite. The "?" marks
' bind the parameters by position, and a + beside a string literal concatenates, as in Access.
Imports System.Text
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Implements IDisposable

        Public Property Connection As OleDbConnection
        Public Property CommandType As CommandType = CommandType.Text
        Public Property CommandText As String = ""
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(ToSqlite().ExecuteReader())
        End Function

        Public Function ExecuteScalar() As Object
            Return ToSqlite().ExecuteScalar()
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return ToSqlite().ExecuteNonQuery()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        ''' <summary>
        ''' Makes the SQLite command: outside string literals each "?" becomes the named parameter
        ''' @p0, @p1, ... in turn, and a + with a string literal on either side becomes ||.
        ''' </summary>
        Private Function ToSqlite() As SqliteCommand
            Dim sbSql As New StringBuilder
            Dim bInLiteral As Boolean = False
            Dim intMarks As Integer = 0

            For i As Integer = 0 To CommandText.Length - 1
                Dim c As Char = CommandText(i)
                If c = "'"c Then
                    bInLiteral = Not bInLiteral
                    sbSql.Append(c)
                ElseIf bInLiteral Then
                    sbSql.Append(c)
                ElseIf c = "?"c Then
                    sbSql.Append("@p" & intMarks)
                    intMarks += 1
                ElseIf c = "+"c AndAlso (CommandText.Substring(0, i).TrimEnd.EndsWith("'") OrElse CommandText.Substring(i + 1).TrimStart.StartsWith("'")) Then
                    sbSql.Append("||")
                Else
                    sbSql.Append(c)
                End If
            Next

            Dim cmdSqlite As New SqliteCommand(sbSql.ToString, Connection.Connection)
            For i As Integer = 0 To Math.Min(intMarks, Parameters.Values.Count) - 1
                cmdSqlite.Parameters.AddWithValue("@p" & i, Parameters.Values(i))
            Next
            Return cmdSqlite
        End Function

    End Class

End Namespace
