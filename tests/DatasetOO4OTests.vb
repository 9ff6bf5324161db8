Imports Dataset_OO4O

' 002: the grid's Query and its write-back.
Public Class DatasetOO4OTests
    Inherits FormTests

    ''' <summary>
    ''' Update starts disabled; a successful Query fills the grid and enables it, and a failing one
    ''' reports the error and disables it again.
    ''' </summary>
    <Fact>
    Public Sub QueryFillsTheGridAndAFailingQueryLeavesUpdateOff()
        ResetEmp()
        Dim form As frmDatasetOO4O = Start(New frmDatasetOO4O)
        Assert.False(form.cmdUpdate.Enabled)
        form.cmdQuery.PerformClick()
        Dim table As DataTable = CType(form.dgrdDataset.DataSource, DataTable)
        ' The freshly reset table gives 14 rows and 8 columns, and the first four values of row
        ' 7876 are compared as text.
        Assert.Equal({14, 8}, {table.Rows.Count, table.Columns.Count})
        Assert.Equal({"7876", "ADAMS", "CLERK", "7788"}, table.Select("EMPNO='7876'")(0).ItemArray.Take(4))
        Assert.True(form.cmdUpdate.Enabled)
        form.lblSQL.Text = "SELECT * FROM SCOTT.NOSUCH"
        form.cmdQuery.PerformClick()
        ' The server folds the unquoted table name to lower case, so its one error message names
        ' nosuch.
        Assert.Contains("nosuch", Assert.Single(Messages))
        Assert.False(form.cmdUpdate.Enabled)
    End Sub

    ' A new grid row whose EMPNO the table has already is written as an edit of that row.
    <Fact>
    Public Sub UpdateWritesChangedNewAndDeletedRows()
        ResetEmp()
        Dim form As frmDatasetOO4O = Start(New frmDatasetOO4O)
        form.cmdQuery.PerformClick()
        Dim table As DataTable = CType(form.dgrdDataset.DataSource, DataTable)
        table.Select("EMPNO='7876'")(0)("SAL") = "1500.25"
        table.Select("EMPNO='7934'")(0).Delete()
        ' Row 1234 is new to the table and is inserted, while the next row reuses EMPNO 7369.
        table.Rows.Add("1234", "NEWBIE", "CLERK", "7788", "2020/01/02", "999.50", Nothing, "20")
        table.Rows.Add("7369", "AGAIN", "CLERK", "7902", "1980/12/17", "800", Nothing, "20")
        form.cmdUpdate.PerformClick()
        Assert.Empty(Messages)
        Assert.Equal({"1500.25", "ADAMS", "1987-05-23"}, {Emp(7876, "sal::text"), Emp(7876, "ename"), Emp(7876, "hiredate::text")})
        Assert.Null(Emp(7934, "ename"))
        Assert.Equal({"NEWBIE", "2020-01-02", "999.50"}, {Emp(1234, "ename"), Emp(1234, "hiredate::text"), Emp(1234, "sal::text")})
        Assert.Equal("AGAIN", Emp(7369, "ename"))
        ' The count is 14 again because the one deletion and the one insert cancel out, and the
        ' 7369 row changed the existing row instead of adding one.
        Assert.Equal(14L, Scalar("SELECT count(*) FROM scott.emp"))
        Assert.Equal(DataRowState.Unchanged, table.Rows(0).RowState)
    End Sub

End Class
