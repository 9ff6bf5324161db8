Imports Logon_OO4O

' 001: the logon dialog's options, and the program that opens it.
Public Class LogonOO4OTests
    Inherits FormTests

    <Fact>
    Public Sub OptionsGrowTheDialogAndEnableTheModes()
        Dim dialog As New frmLogonOO4O
        dialog.Show()
        ' Negating CInt of a boolean gives 1 for True and 0 for False, so the height and both
        ' enabled states compare in one array; with the options hidden, the dialog is 192 high and
        ' both are disabled.
        Assert.Equal({192, 0, 0}, {dialog.Height, -CInt(dialog.grpMode.Enabled), -CInt(dialog.chkNoWait.Enabled)})
        dialog.cmdOption.PerformClick()
        Assert.Equal({300, 1, 1}, {dialog.Height, -CInt(dialog.grpMode.Enabled), -CInt(dialog.chkNoWait.Enabled)})
        Assert.Equal("オプション(&O)<<", dialog.cmdOption.Text)
        dialog.cmdOption.PerformClick()
        Assert.Equal({192, 0, 0}, {dialog.Height, -CInt(dialog.grpMode.Enabled), -CInt(dialog.chkNoWait.Enabled)})
    End Sub

    <Theory>
    <InlineData("cmdLogon", "ログオン完了")>
    <InlineData("cmdCancel", Nothing)>
    Public Sub LogonSaysSoAndCancelEndsSilently(ByVal button As String, ByVal message As String)
        Answer("frmLogonOO4O", Sub(dialog) CType(dialog.Controls(button), Button).PerformClick())
        ' The program runs on this thread from its entry point, and the Answer timer clicks the
        ' button inside the dialog's modal loop; Logon leaves one message and Cancel none.
        GetType(frmLogonOO4O).Assembly.EntryPoint.Invoke(Nothing, Nothing)
        Assert.Equal(If(message Is Nothing, New String() {}, {message}), Messages)
    End Sub

End Class
