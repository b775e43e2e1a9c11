' Stand-in for the Access database engine (System.Data.OleDb with Microsoft.ACE.OLEDB.12.0), which
' does not exist under Mono. The file named by Data Source is an SQLite database, reached through
' Mono.Data.Sqlite. Only the members that the program calls are here.
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection

        Private ReadOnly strDataSource As String = ""
        Friend Connection As SqliteConnection

        ''' <summary>
        ''' Reads the Data Source from the connection string. Its backslashes become the platform's
        ''' separator; the provider and the password options are ignored.
        ''' </summary>
        Public Sub New(ByVal connectionString As String)
            For Each strOption As String In connectionString.Split(";"c)
                Dim intEquals As Integer = strOption.IndexOf("="c)
                If intEquals > 0 AndAlso strOption.Substring(0, intEquals).Trim.ToLower = "data source" Then
                    strDataSource = strOption.Substring(intEquals + 1).Trim.Replace("\"c, Path.DirectorySeparatorChar)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Fails when the file is missing, as the engine does, rather than making a new database.
        ''' </summary>
        Public Sub Open()
            If Not File.Exists(strDataSource) Then
                Throw New FileNotFoundException("Could not find file '" & Path.GetFullPath(strDataSource) & "'.", strDataSource)
            End If
            Connection = New SqliteConnection("Data Source=" & strDataSource & ";Version=3")
            Connection.Open()
        End Sub

        Public Sub Close()
            If Connection IsNot Nothing Then
                Connection.Close()
                Connection = Nothing
            End If
        End Sub

    End Class

End Namespace
