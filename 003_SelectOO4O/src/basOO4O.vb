' Shared Oracle session and database handles for the program's forms.
Option Strict Off
Option Explicit On

Imports OracleInProcServer

Module basOO4O
    Public p_oraSess As OraSession
    Public p_oraDb As OraDatabase
End Module
