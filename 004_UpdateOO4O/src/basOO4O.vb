' Declares project-wide OraSession and OraDatabase variables, which stay Nothing until assigned.
Option Explicit On
Imports OracleInProcServer
Module basOO4O
    'Public variables
    Public p_oraSess As OraSession
    Public p_oraDb As OraDatabase

End Module
