' Entry point: shows the logon dialog modally and confirms completion with a message box only when
' the dialog returns OK.
Imports OracleInProcServer

Module basOO4O
    Public poraSess As OraSession
    Public poraDb As OraDatabase

    Sub main()
        Dim objLogon As Form = New frmLogonOO4O
        Dim ret As MsgBoxResult
        ret = objLogon.ShowDialog
        If ret = MsgBoxResult.Ok Then
            MsgBox("ログオン完了")
        End If
    End Sub

End Module
