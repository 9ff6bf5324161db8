' Stand-in for Oracle Objects for OLE's OraSession: OpenDatabase logs on to the PostgreSQL server that
' stands in for Oracle (stubs/oradb.sh), on OO4O_PGHOST:OO4O_PGPORT, this machine unless set.
Public Class OraSession

    Public Function OpenDatabase(ByVal DatabaseName As String, ByVal ConnectString As String, ByVal Options As Object) As OraDatabase
        ' "user/password"; Oracle ignores the case of the service and of the user.
        Dim logon() As String = ConnectString.Split("/"c)
        Dim builder As New NpgsqlConnectionStringBuilder()
        builder.Host = If(Environment.GetEnvironmentVariable("OO4O_PGHOST"), "127.0.0.1")
        builder.Port = CInt(If(Environment.GetEnvironmentVariable("OO4O_PGPORT"), "15432"))
        builder.Database = DatabaseName.ToLowerInvariant()
        builder.Username = logon(0).ToLowerInvariant()
        builder.Password = If(logon.Length > 1, logon(1), "")
        Dim connection As New NpgsqlConnection(builder.ConnectionString)
        connection.Open()
        Return New OraDatabase(connection, CInt(Options))
    End Function

End Class

' The two names under which the parts create a session.
Public Class OraSessionClass
    Inherits OraSession
End Class

Public Class OraSessionClassClass
    Inherits OraSession
End Class

Public Enum paramMode
    ORAPARM_INPUT = 1
End Enum

Public Enum rdoCreateDynasetConstants
    ORADYN_READONLY = 4
    ORADYN_ORAMODE = 16
End Enum
