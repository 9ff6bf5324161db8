' Shares one Oracle session and database object; the SQL-area form runs its query through p_oraDb.
Option Strict Off
Option Explicit On

Imports OracleInProcServer

Module basOO4O

    Public p_oraSess As OraSession
    Public p_oraDb As OraDatabase

End Module
