' Stand-in for Oracle Objects for OLE's OraDynaset: the rows of a SELECT, read at once. Edit or AddNew,
' then field sets and Update, write the current row back to the table that the SELECT reads.
Imports System.Text.RegularExpressions

Public Class OraDynaset

    Private ReadOnly database As OraDatabase
    Private ReadOnly table As String
    ' Beside the fields, an updatable dynaset reads each row's identity (PostgreSQL's ctid, as Oracle's
    ' ROWID) as its first value, to find the row again on Update.
    Private ReadOnly first As Integer
    Private ReadOnly rows As New List(Of Object())
    Private position As Integer
    ' The edited or new row, and which of its fields were set; Nothing outside Edit and AddNew.
    Private buffer() As Object
    Private changed() As Boolean
    Private adding As Boolean
    Private transaction As NpgsqlTransaction

    Friend ReadOnly Names As New List(Of String)
    Public ReadOnly Property Fields As OraFields

    Friend Sub New(ByVal database As OraDatabase, ByVal sql As String, ByVal options As Integer)
        Me.database = database
        If (options And rdoCreateDynasetConstants.ORADYN_READONLY) = 0 Then
            table = Regex.Match(sql, "\bFROM\s+([\w.$]+)", RegexOptions.IgnoreCase).Groups(1).Value
            sql = Regex.Replace(sql, "^\s*SELECT\s", "SELECT ctid, ", RegexOptions.IgnoreCase)
            first = 1
        End If
        Using reader As NpgsqlDataReader = database.BoundCommand(sql).ExecuteReader()
            For i As Integer = first To reader.FieldCount - 1
                Names.Add(reader.GetName(i).ToUpperInvariant())
            Next
            Do While reader.Read()
                Dim values(reader.FieldCount - 1) As Object
                reader.GetValues(values)
                rows.Add(values)
            Loop
        End Using
        Fields = New OraFields(Me)
    End Sub

    Public ReadOnly Property EOF As Boolean
        Get
            Return position >= rows.Count
        End Get
    End Property

    Public Sub MoveNext()
        If Not EOF Then position += 1
    End Sub

    ' Locks the current row, as Oracle does; with the no-wait option (2) a row that another session
    ' holds fails at once, else Edit waits for it.
    Public Sub Edit()
        transaction = database.Connection.BeginTransaction()
        Try
            Dim lock As New NpgsqlCommand("SELECT 1 FROM " & table & " WHERE ctid=@rowid FOR UPDATE" &
                                          If((database.Options And 2) <> 0, " NOWAIT", ""), database.Connection)
            lock.Parameters.AddWithValue("rowid", rows(position)(0))
            lock.ExecuteNonQuery()
        Catch
            transaction.Rollback()
            transaction = Nothing
            Throw
        End Try
        buffer = CType(rows(position).Clone(), Object())
        changed = New Boolean(Names.Count - 1) {}
        adding = False
    End Sub

    Public Sub AddNew()
        buffer = Enumerable.Repeat(CObj(DBNull.Value), first + Names.Count).ToArray()
        changed = New Boolean(Names.Count - 1) {}
        adding = True
    End Sub

    ' Writes the set fields and commits. On a new row, Oracle mode (1) and NoReFetch (4) leave the fields
    ' not set to the table's defaults; VisualBasic mode (0) writes them as NULL.
    Public Sub Update()
        Dim command As New NpgsqlCommand("", database.Connection)
        Dim columns As New List(Of String)
        For i As Integer = 0 To Names.Count - 1
            If changed(i) OrElse (adding AndAlso (database.Options And 5) = 0) Then
                command.Parameters.Add(OraDatabase.Untyped("p" & i, buffer(first + i)))
                columns.Add(Names(i))
            End If
        Next
        If adding Then
            command.CommandText = "INSERT INTO " & table & " (" & String.Join(",", columns) & ") VALUES (" &
                String.Join(",", command.Parameters.Select(Function(p) "@" & p.ParameterName)) & ") RETURNING ctid"
        Else
            command.CommandText = "UPDATE " & table & " SET " &
                String.Join(",", columns.Select(Function(c, n) c & "=@" & command.Parameters(n).ParameterName)) &
                " WHERE ctid=@rowid RETURNING ctid"
            command.Parameters.AddWithValue("rowid", rows(position)(0))
        End If
        Try
            buffer(0) = command.ExecuteScalar()
            If transaction IsNot Nothing Then transaction.Commit()
        Catch
            If transaction IsNot Nothing Then transaction.Rollback()
            Throw
        Finally
            transaction = Nothing
        End Try
        ' The written row, with its new identity, becomes the current row.
        If adding Then rows.Insert(position, buffer) Else rows(position) = buffer
        buffer = Nothing
    End Sub

    ' Drops the rows, and an Edit that Update did not write with its row lock.
    Public Sub Close()
        If transaction IsNot Nothing Then transaction.Rollback()
        transaction = Nothing
        rows.Clear()
    End Sub

    Friend Property Value(ByVal index As Integer) As Object
        Get
            Return If(buffer, rows(position))(first + index)
        End Get
        Set(ByVal value As Object)
            buffer(first + index) = value
            changed(index) = True
        End Set
    End Property

End Class

' Stand-in for OraFields: the fields of the current row, by position or by name (case ignored).
Public Class OraFields

    Private ReadOnly dynaset As OraDynaset

    Friend Sub New(ByVal dynaset As OraDynaset)
        Me.dynaset = dynaset
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return dynaset.Names.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Index As Object) As OraField
        Get
            If TypeOf Index Is String Then
                Index = dynaset.Names.FindIndex(Function(n) String.Equals(n, CStr(Index), StringComparison.OrdinalIgnoreCase))
            End If
            Return New OraField(dynaset, CInt(Index))
        End Get
    End Property

End Class

Public Class OraField

    Private ReadOnly dynaset As OraDynaset
    Private ReadOnly index As Integer

    Friend Sub New(ByVal dynaset As OraDynaset, ByVal index As Integer)
        Me.dynaset = dynaset
        Me.index = index
    End Sub

    Public ReadOnly Property Name As String
        Get
            Return dynaset.Names(index)
        End Get
    End Property

    Public Property Value As Object
        Get
            Return dynaset.Value(index)
        End Get
        Set(ByVal value As Object)
            dynaset.Value(index) = value
        End Set
    End Property

End Class
