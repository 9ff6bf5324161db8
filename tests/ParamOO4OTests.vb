Imports Param_OO4O

' 005: the parameter query and update, and the SQL area window.
Public Class ParamOO4OTests
    Inherits FormTests

    ' Each Query binds :VAR afresh, so each path must have removed it.
    <Fact>
    Public Sub QueryBindsTheParameterOnEveryPath()
        ResetEmp()
        Dim form As frmParamOO4O = Start(New frmParamOO4O)
        ' The parameter box starts at 7876.
        Assert.Equal("7876", form.txtParam.Text)
        form.cmdQuery.PerformClick()
        Assert.Equal({"7876", "ADAMS", "CLERK", "1987/05/23", "1100.00", "20"}, Boxes(form))
        Assert.Equal({False, True}, {form.txtParam.Enabled, form.cmdUpdate.Enabled})
        form.txtParam.Text = "1"
        form.cmdQuery.PerformClick()
        ' EMPNO 1 finds no row, so the boxes clear and the form goes back to query mode.
        Assert.Equal({"", "", "", "", "", ""}, Boxes(form))
        Assert.Equal({True, False}, {form.txtParam.Enabled, form.cmdUpdate.Enabled})
        form.txtParam.Text = "x"
        form.cmdQuery.PerformClick()
        ' A value that is not a number makes the query fail with one message.
        Assert.Single(Messages)
        form.txtParam.Text = "7788"
        ' The query after the failure still succeeds with no second message; OraParameters.Add
        ' throws on a name already present, so this shows that the failing path also removed :VAR.
        form.cmdQuery.PerformClick()
        Assert.Equal("SCOTT", form.txtENAME.Text)
        Assert.Single(Messages)
    End Sub

    <Fact>
    Public Sub UpdateWritesTheNamedRowOrInsertsItAndReturnsToQueryMode()
        ResetEmp()
        Dim form As frmParamOO4O = Start(New frmParamOO4O)
        form.cmdQuery.PerformClick()
        form.txtENAME.Text = "ADAMSON"
        form.txtSAL.Text = "1200.75"
        ' Update writes the changed boxes and returns to query mode, and the next Query reads the
        ' saved values back.
        form.cmdUpdate.PerformClick()
        Assert.Equal({True, False}, {form.txtParam.Enabled, form.cmdUpdate.Enabled})
        form.cmdQuery.PerformClick()
        Assert.Equal({"7876", "ADAMSON", "CLERK", "1987/05/23", "1200.75", "20"}, Boxes(form))
        Scalar("DELETE FROM scott.emp WHERE empno=@p0", 7876)
        ' With the row deleted by another connection, Update inserts the boxes as a new row.
        form.cmdUpdate.PerformClick()
        Assert.Equal({"ADAMSON", "1200.75", "20"}, {Emp(7876, "ename"), Emp(7876, "sal::text"), Emp(7876, "deptno::text")})
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub SqlAreaListsTheStatementsAndRefreshReadsThemAgain()
        Dim form As frmParamOO4O = Start(New frmParamOO4O)
        form.cmdQuery.PerformClick()
        form.cmdGetSQLAREA.PerformClick()
        Dim area As frmSQLAreaOO4O = Application.OpenForms.OfType(Of frmSQLAreaOO4O)().Single()
        ' The SQL area loads from a timer, so messages are pumped until the timer stops.
        Pump(Function() Not area.tmrLoad.Enabled)
        Assert.Contains("SELECT * FROM SCOTT.EMP WHERE EMPNO=$1" & vbCrLf, area.txtSQL.Text)
        ' Emptying the box first means the next check sees only what the refresh loaded, which
        ' then includes the area's own query.
        area.txtSQL.Text = ""
        area.mnuVwRefresh.PerformClick()
        Pump(Function() Not area.tmrLoad.Enabled)
        Assert.Contains("SELECT SQL_TEXT FROM V$SQLAREA ORDER BY SQL_TEXT" & vbCrLf, area.txtSQL.Text)
        Assert.Empty(Messages)
    End Sub

End Class
