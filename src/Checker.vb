''' <summary>
''' The licence check. No key scheme is part of this code: Check always answers "not registered",
''' so the program runs as the DEMO version, and Register refuses every code. GDBP hands back its
''' argument as given and decodes nothing (the stand-in database takes no password).
''' </summary>
Public Class Checker

    Public Shared ReadOnly Property RegisteredUserName As String
        Get
            Return ""
        End Get
    End Property

    Public Shared Function Check(ByVal connection As OleDb.OleDbConnection) As Boolean
        Return False
    End Function

    Public Shared Function Register(ByVal code As String, ByVal connection As OleDb.OleDbConnection) As Boolean
        Return False
    End Function

    Public Shared Function GDBP(ByVal text As String) As String
        Return text
    End Function

End Class
