Imports Select_OO4O

' 003: the plain logon and the Select query.
Public Class SelectOO4OTests
    Inherits FormTests

    <Fact>
    Public Sub PlainLogonRetriesAfterAWrongPasswordAndOpensWithNoOptions()
        ' The first logon fails with the server's error and leaves the dialog open for the second,
        ' correct one.
        Answer("frmLogonOO4O", Sub(dialog)
                                   LogOn(dialog, "wrong")
                                   LogOn(dialog)
                               End Sub)
        Dim logonDialog As New frmLogonOO4O
        Assert.Equal(DialogResult.OK, logonDialog.ShowDialog())
        Assert.Contains("password authentication failed", Assert.Single(Messages))
        ' This dialog has no options, so the database opens with flags 0.
        Assert.Equal(0, p_oraDb.Options)
    End Sub

    <Fact>
    Public Sub QueryShowsTheRowFormatted()
        ResetEmp()
        Dim form As frmSelectOO4O = Start(New frmSelectOO4O)
        form.cmdQuery.PerformClick()
        ' The date shows with slashes and the salary with two decimals.
        Assert.Equal({"7876", "ADAMS", "CLERK", "1987/05/23", "1100.00", "20"}, Boxes(form))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub QueryClearsTheBoxesOnNoRowAndShowsAnError()
        ResetEmp()
        Dim form As frmSelectOO4O = Start(New frmSelectOO4O)
        ' A NULL JOB makes the query report one error, while ENAME still shows ADAMS.
        Scalar("UPDATE scott.emp SET job=NULL WHERE empno=@p0", 7876)
        form.cmdQuery.PerformClick()
        Assert.Single(Messages)
        Assert.Equal("ADAMS", form.txtENAME.Text)
        Scalar("DELETE FROM scott.emp WHERE empno=@p0", 7876)
        form.cmdQuery.PerformClick()
        ' With the row gone, the boxes clear without a further message.
        Assert.Equal({"", "", "", "", "", ""}, Boxes(form))
        Assert.Single(Messages)
    End Sub

End Class
