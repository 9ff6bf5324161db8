Imports System.Threading
Imports System.Threading.Tasks
Imports Update_OO4O

' UpdateOO4O (004 + 006): the logon dialog with options that 002 and 005 share, Query and Update.
Public Class UpdateOO4OTests
    Inherits FormTests

    ''' <summary>
    ''' Each case's flags are the mode's value (VB 0, Oracle 1 or NoReFetch 4) plus 2 for no-wait,
    ''' so optOracle with no-wait gives 1 + 2 = 3; Edit reads bit 2, and Update reads bits 1 and 4.
    ''' </summary>
    <Theory>
    <InlineData("optVB", False, 0)>
    <InlineData("optOracle", False, 1)>
    <InlineData("optNoReFetch", False, 4)>
    <InlineData("optVB", True, 2)>
    <InlineData("optOracle", True, 3)>
    <InlineData("optNoReFetch", True, 6)>
    Public Sub LogonOpensTheDatabaseWithTheOptionsFlags(ByVal mode As String, ByVal noWait As Boolean, ByVal flags As Integer)
        Answer("frmLogonOO4O", Sub(dialog)
                                   Dim withOptions As frmLogonOO4O = CType(dialog, frmLogonOO4O)
                                   ' The options must be shown first, because until then the mode
                                   ' group and the no-wait box are disabled.
                                   withOptions.cmdOption.PerformClick()
                                   CType(withOptions.grpMode.Controls(mode), RadioButton).Checked = True
                                   withOptions.chkNoWait.Checked = noWait
                                   LogOn(withOptions)
                               End Sub)
        Dim logonDialog As New frmLogonOO4O
        Assert.Equal(DialogResult.OK, logonDialog.ShowDialog())
        ' p_oraDb holds the database that the successful logon opened.
        Assert.Equal(flags, p_oraDb.Options)
    End Sub

    <Fact>
    Public Sub WrongPasswordShowsTheServerErrorAndKeepsTheDialogOpen()
        Dim stillOpen As Boolean
        Answer("frmLogonOO4O", Sub(dialog)
                                   LogOn(dialog, "wrong")
                                   ' This is read before Cancel closes the dialog, since a failed
                                   ' logon must leave the dialog open.
                                   stillOpen = dialog.Visible
                                   CType(dialog, frmLogonOO4O).cmdCancel.PerformClick()
                               End Sub)
        Dim logonDialog As New frmLogonOO4O
        Assert.Equal(DialogResult.Cancel, logonDialog.ShowDialog())
        Assert.True(stillOpen)
        Assert.Contains("password authentication failed", Assert.Single(Messages))
    End Sub

    <Theory>
    <InlineData(GetType(frmUpdateOO4O))>
    <InlineData(GetType(Dataset_OO4O.frmDatasetOO4O))>
    <InlineData(GetType(Param_OO4O.frmParamOO4O))>
    <InlineData(GetType(Select_OO4O.frmSelectOO4O))>
    Public Sub CancelOnTheLogonEndsTheProgram(ByVal program As Type)
        Dim mainForm As String = Nothing
        Answer("frmLogonOO4O", Sub(dialog)
                                   ' This is read while the logon dialog is up, so the first open
                                   ' form is the program's main form, which shows that the main
                                   ' form appears before the logon.
                                   mainForm = Application.OpenForms(0).Name
                                   CType(dialog.Controls("cmdCancel"), Button).PerformClick()
                               End Sub)
        ' Invoke returns only once the program ends, so Cancel on the logon must end it.
        program.Assembly.EntryPoint.Invoke(Nothing, Nothing)
        Assert.Equal(program.Name, mainForm)
    End Sub

    <Fact>
    Public Sub QueryShowsTheRowFormattedOrClearsTheBoxes()
        ResetEmp()
        Dim form As frmUpdateOO4O = Start(New frmUpdateOO4O)
        Assert.False(form.cmdUpdate.Enabled)
        form.cmdQuery.PerformClick()
        Assert.Equal({"7876", "ADAMS", "CLERK", "1987/05/23", "1100.00", "20"}, Boxes(form))
        Assert.True(form.cmdUpdate.Enabled)
        Scalar("DELETE FROM scott.emp WHERE empno=@p0", 7876)
        form.cmdQuery.PerformClick()
        ' Once the row is deleted elsewhere, Query clears the boxes and disables Update again.
        Assert.Equal({"", "", "", "", "", ""}, Boxes(form))
        Assert.False(form.cmdUpdate.Enabled)
    End Sub

    <Fact>
    Public Sub UpdateWritesTheBoxesAndInsertsTheRowWhenItIsGone()
        ResetEmp()
        Dim form As frmUpdateOO4O = Start(New frmUpdateOO4O)
        form.cmdQuery.PerformClick()
        form.txtENAME.Text = "SMITHERS"
        form.txtJOB.Text = "ANALYST"
        form.txtHIREDATE.Text = "2001/02/03"
        form.txtSAL.Text = "1234.50"
        form.txtDEPTNO.Text = "30"
        form.cmdUpdate.PerformClick()
        ' The slash date typed in the box is stored as a date and read back in the server's ISO
        ' form.
        Assert.Equal({"SMITHERS", "ANALYST", "2001-02-03", "1234.50", "30"},
                     {Emp(7876, "ename"), Emp(7876, "job"), Emp(7876, "hiredate::text"), Emp(7876, "sal::text"), Emp(7876, "deptno::text")})
        ' Querying again makes the form show the row before another connection deletes it; Update
        ' then inserts the row and keeps the HIREDATE from the boxes.
        form.cmdQuery.PerformClick()
        Scalar("DELETE FROM scott.emp WHERE empno=@p0", 7876)
        form.txtENAME.Text = "REBORN"
        form.cmdUpdate.PerformClick()
        Assert.Equal({"REBORN", "2001-02-03"}, {Emp(7876, "ename"), Emp(7876, "hiredate::text")})
        Assert.Empty(Messages)
    End Sub

    ' Edit locks the row: with no-wait a row that another session holds fails at once, else Update waits.
    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub UpdateOfARowThatAnotherSessionLocks(ByVal noWait As Boolean)
        ResetEmp()
        Dim form As frmUpdateOO4O = Start(New frmUpdateOO4O, Sub(dialog) CType(dialog, frmLogonOO4O).chkNoWait.Checked = noWait)
        form.cmdQuery.PerformClick()
        form.txtENAME.Text = "LOCKED"
        ' A second session takes the row lock in an open transaction.
        Using other As Npgsql.NpgsqlConnection = Connect()
            Dim transaction As Npgsql.NpgsqlTransaction = other.BeginTransaction()
            Dim lock As New Npgsql.NpgsqlCommand("SELECT 1 FROM scott.emp WHERE empno=@p0 FOR UPDATE", other)
            lock.Parameters.AddWithValue("p0", 7876)
            lock.ExecuteNonQuery()
            ' The commit runs on another thread after 500 ms, because the click blocks this thread
            ' while it waits for the lock.
            Dim release As Task = Task.Run(Sub()
                                               Thread.Sleep(500)
                                               transaction.Commit()
                                           End Sub)
            form.cmdUpdate.PerformClick()
            ' Waiting makes sure the commit has finished before the other connection is closed.
            release.Wait()
        End Using
        If noWait Then
            ' 55P03 is PostgreSQL's lock-not-available error, which NOWAIT raises at once; Edit
            ' rolls back, so ENAME keeps its old value.
            Assert.Contains("55P03", Assert.Single(Messages))
            Assert.Equal("ADAMS", Emp(7876, "ename"))
        Else
            Assert.Empty(Messages)
            ' Without no-wait, Edit waited for the commit and then wrote the name.
            Assert.Equal("LOCKED", Emp(7876, "ename"))
        End If
    End Sub

End Class
