Option Explicit On

Imports OracleInProcServer

Partial Public Class frmDatasetOO4O

    Public Sub New()
        MyBase.New()

        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()

    End Sub

    '*****************************************************************************
    '*                                                                           *
    '* This sample illustrates how to retrieve data from an Oracle database and  *
    '* display records in a DataGrid object.  Grid data is read-only, but chang- *
    '* es can be made and saved to the database using the cmdUpdate button.      *
    '*                                                                           *
    '* SQL statement features a restricted WHERE clause which may be extended to *
    '* include more complex conditions like date, range, list, and pattern       *
    '* matching.  The statement also specifies which columns and rows to display *
    '* in the DataGrid and their respective order.                               *
    '*                                                                           *
    '* Editing features a simple INSERT/UPDATE/DELETE action for the EMP table.  *
    '* Data validation and index verification features have been deliberately    *
    '* left out for the sake of clarity and brevity, but can easily be added.    *
    '* To put referential data integrity and cascaded updates into play with     *
    '* this sample, apply the following ALTER TABLE statements to the Oracle    *
    '* Demo database.  Remember to add these constraints as enabled rather than *
    '* 'validated' when adding constraints in Enterprise Manager or SQL*Plus.    *
    '*                                                                           *
    '*      ALTER TABLE scott.emp ADD CONSTRAINT emp_mgr_fk                      *
    '*          FOREIGN KEY (mgr) REFERENCES scott.emp(empno)                    *
    '*          ON DELETE CASCADE;                                               *
    '*      ALTER TABLE scott.dept ADD CONSTRAINT dept_mgr_fk                    *
    '*          FOREIGN KEY (deptno) REFERENCES scott.emp(deptno)                *
    '*          ON DELETE CASCADE;                                               *
    '*      ALTER TABLE scott.salgrade ADD CONSTRAINT grade_pk                   *
    '*          PRIMARY KEY (grade);                                             *
    '*                                                                           *
    '*****************************************************************************
    '* Module basOO4O initializes Oracle Objects for OLE.  The objects and       *
    '* declarations are used through-out the sample.
    '*****************************************************************************

    ' Entry point for this example.

    <STAThread()> _
    Public Shared Sub Main()
        ' Runs the form on an STA thread, which the COM-based OO4O objects and the WinForms
        ' controls require.
        System.Windows.Forms.Application.Run(New frmDatasetOO4O())
    End Sub

    Private Sub frmDatasetOO4O_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Update stays disabled until a query has loaded a table, because the update code
        ' reads table 0.
        cmdUpdate.Enabled = False
        ' Defers the logon dialog to the first tick, so it opens after the form's message loop
        ' is running instead of inside Load.
        tmrLoad.Enabled = True

    End Sub

    ' Set Logon ID in this timer event.
    Private Sub tmrLoad_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrLoad.Tick
        ' Disable this timer event as it has fulfilled it's purpose.

        Dim objLogon As System.Windows.Forms.Form = New frmLogonOO4O()
        Dim nResult As MsgBoxResult
        ' Stop the timer before the modal dialog. The dialog's message loop would otherwise
        ' keep delivering ticks and open more logon forms.
        tmrLoad.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Use an OO4O object to get the LogonID and Password.
        nResult = objLogon.ShowDialog()
        objLogon.Dispose()
        objLogon = Nothing
        Me.Cursor = Cursors.Default
        ' ShowDialog returns a DialogResult. The comparison works because DialogResult.Cancel
        ' and MsgBoxResult.Cancel are both 2.
        If nResult = MsgBoxResult.Cancel Then
            ' Exit this program by closing the form.
            Me.Close()
        End If

    End Sub

    ' Button event to query for a new dataset using the SQL select statement.

    Private Sub cmdQuery_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdQuery.Click

        ' Refresh the display with new data.

        Dim _nCol As Integer            ' Column index.
        Dim _oraDyn As OraDynaset       ' OraDynaset object variable.
        Dim sSql As String              ' SQL select statement.

        Dim dr As DataRow               ' DataRow object.
        Dim sError As String            ' Error description.

        ' The label must hold a SELECT with no WHERE clause, since the update code appends "
        ' WHERE EMPNO=:EMPNO" to this same text.
        sSql = lblSQL.Text.Trim    ' Set SQL select statement.

        ' Create a table in an internal DataSet object that inherits the Oracle dynaset definition.

        With dsOracle.Tables()           ' ADO.Net DataTable object.

            Try

                Me.Cursor = Cursors.WaitCursor
                ' Re-enabled only after the whole fill succeeds, so a failed query leaves
                ' Update off.
                cmdUpdate.Enabled = False

                ' Initialize internal DataSet object.

                Do While .Count > 0
                    ' Empties the Tables collection so that Item(0) always means the table
                    ' added by this query.
                    .RemoveAt(.Count - 1)
                Loop

                ' Read-only cursor type allows data to be viewed only.

                _oraDyn = p_oraDb.CreateDynaset(sSql, rdoCreateDynasetConstants.ORADYN_READONLY)

                ' Create a table in an internal DataSet object that inherits the Oracle dynaset definition.

                If _oraDyn.Fields.Count > 0 Then

                    ' A table with the query's columns is added even when no row returns.
                    .Add() ' Add a table if one does not already exist. This sample uses only one table. 

                    ' Add columns from the OraDynaset to the DataSet.

                    For _nCol = 0 To _oraDyn.Fields.Count - 1
                        ' Columns are added by name only, so they take the default String
                        ' type. Every field value is stored as text.
                        .Item(0).Columns.Add(_oraDyn.Fields(_nCol).Name)
                    Next

                    ' Display the table data on the form by not setting DataGrid.DataMember in the designer.
                    dgrdDataset.DataSource = .Item(0)

                End If

                ' Fill the internal DataSet object from the OraDynaset object.

                Do While _oraDyn.EOF = False

                    dr = .Item(0).NewRow

                    ' Loop through all the columns and stuff each value into the internal DataSet object.

                    For _nCol = 0 To _oraDyn.Fields.Count - 1
                        ' Assignment is by ordinal. This holds because the columns were added
                        ' in field order.
                        dr(_nCol) = _oraDyn.Fields(_nCol).Value
                    Next

                    .Item(0).Rows.Add(dr)  ' Add this row to the DataSet object.
                    ' Without MoveNext, EOF never becomes True and the loop never ends.
                    _oraDyn.MoveNext()      ' Move to the next row of data in the Oracle dynaset.

                Loop

                ' Set the modified flag to false. The dataset is updated below.
                .Item(0).AcceptChanges()

                ' Refresh this form to display the new dataset.
                dgrdDataset.Refresh()

                ' Update and Query are mutually exclusive choices. Prevent a query
                ' when there are changes that are not  commited.

                cmdUpdate.Enabled = True

            Catch

                ' Handle an error here.
                sError = ErrorToString()
                MsgBox(sError, MsgBoxStyle.Exclamation, Me.Text)

            Finally
                If _oraDyn IsNot Nothing Then
                    ' This drops the reference only. The dynaset is released when COM frees
                    ' it.
                    _oraDyn = Nothing
                End If
                Me.Cursor = Cursors.Default

            End Try

        End With

    End Sub


    ' Button event to update the EMP table with new values from the dataset.
    ' foreign keys, deferrable constraints, server code, triggers, and contig-
    ' uous values in the Oracle table will also be updated and must be turned
    ' OFF in Enterprise Manager or SQL*Plus for this example to work.

    Private Sub cmdUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click

        ' Issue SQL update statements based on changes made in the DataGrid.

        Dim _nCol As Integer            ' Column index.
        Dim _oraDyn As OraDynaset       ' OraDynaset object variable.
        Dim dr As DataRow                ' DataRow object.

        Dim sSql As String              ' SQL delete statement.
        Dim sError As String             ' Error description.

        With dsOracle.Tables()           ' ADO.Net DataTable object.

            Try

                Me.Cursor = Cursors.WaitCursor
                ' Define bind variables inside Oracle Objects for OLE (OO4O).

                p_oraDb.Parameters.Add("EMPNO", 1, paramMode.ORAPARM_INPUT)

                ' Evaluate each row of the DataSet object for modifications.
                For Each dr In .Item(0).Rows

                    ' Examine the current state of the row in the DataSet object: added,
                    ' modified, deleted, unchanged, or detached. Detached rows are pend-
                    ' ing insert or document instance rows that may be abandoned later.
                    ' detached rows were not included in the DataSet table.

                    Select Case dr.RowState      ' DataRowState enumeration.

                        Case DataRowState.Unchanged

                            ' No action needed.

                        Case DataRowState.Added, DataRowState.Modified
                            ' SQL statement to confirm the existence of this ROWID in the database.
                            sSql = lblSQL.Text.Trim & " WHERE EMPNO=:EMPNO"
                            ' Column 0 of the grid must be EMPNO, because its value is bound
                            ' as the key.
                            p_oraDb.Parameters("EMPNO").Value = dr.Item(0)

                            ' Read-write cursor type allows data to be updated or added.
                            _oraDyn = p_oraDb.CreateDynaset(sSql, rdoCreateDynasetConstants.ORADYN_ORAMODE)

                            ' A row with this EMPNO exists, so it is edited, even if the grid
                            ' row was Added. Field 0 is the key and is set only on insert.
                            ' Fields 1 onward are copied by position, so the grid columns must
                            ' stay in dynaset order.
                            If _oraDyn.EOF = False Then

                                ' Update the column data in the dynaset.
                                _oraDyn.Edit() ' Mark for editing.

                            Else

                                ' Since this row is not in the database, let's add it.
                                _oraDyn.AddNew() ' Allocate a new row.

                                ' Put the new value in the keyword index column.
                                _oraDyn.Fields("EMPNO").value = dr.Item(0)

                            End If

                            ' We now wish to update all of the table.
                            ' Cycle through each column and save the values to the dataset.
                            For _nCol = 1 To _oraDyn.Fields.Count - 1

                                ' For illustration do not change the value of a row column.
                                ' It can only be changed by first delete the row then add a new one.
                                _oraDyn.Fields(_nCol).value = dr.Item(_nCol)

                            Next

                            ' Writes the edited or new row to the database.
                            _oraDyn.Update() ' Save all changes.
                            ' Closes this row's dynaset before the next row opens its own.
                            _oraDyn.Close()
                            _oraDyn = Nothing

                        ' Deleted rows throw on a current-value read, so RejectChanges below
                        ' restores the row before Item(0) is read.
                        Case DataRowState.Deleted

                            ' Since this row is deleted, let's remove it from the dataset and database.
                            dr.RejectChanges()
                            sSql = "DELETE FROM EMP WHERE EMPNO=:EMPNO"

                            ' Reuses the EMPNO bind parameter added before the loop.
                            p_oraDb.Parameters("EMPNO").Value = dr.Item(0)
                            p_oraDb.ExecuteSQL(sSql)
                            ' Marks the row deleted again, so the AcceptChanges after the loop
                            ' removes it from the grid.
                            dr.Delete()

                            ' Note that a deleted row in the DataSet becomes detached after it is
                            ' committed. If RejectChanges() were called, the deletion is abandoned
                            ' all together and the row's original state is restored.

                    End Select

                Next dr

                ' Set the modified flag to false.
                .Item(0).AcceptChanges()

            Catch

                ' Handle an error here.
                sError = ErrorToString()
                MsgBox(sError, MsgBoxStyle.Exclamation, Me.Text)

            Finally

                ' Removes the parameter this click added, so the next click starts without it.
                p_oraDb.Parameters.Remove("EMPNO")

                ' Close the Oracle Objects for OLE (OO4O) dynaset that an error left open.
                If Not _oraDyn Is Nothing Then
                    _oraDyn.Close()
                    _oraDyn = Nothing
                End If
                ' The cursor is restored whether the update succeeded or failed.
                Me.Cursor = Cursors.Default
            End Try

        End With

    End Sub

End Class
