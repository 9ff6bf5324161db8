' Stand-in for Oracle Objects for OLE's OraDatabase: one connection to the PostgreSQL server that stands
' in for Oracle, and the parameters that its SQL binds as :NAME.
Imports System.Globalization
Imports NpgsqlTypes

Public Class OraDatabase

    Friend ReadOnly Connection As NpgsqlConnection
    ' OpenDatabase's options: 1 Oracle mode, 2 no-wait, 4 NoReFetch.
    Friend ReadOnly Options As Integer

    Public ReadOnly Property Parameters As New OraParameters

    Friend Sub New(ByVal connection As NpgsqlConnection, ByVal options As Integer)
        Me.Connection = connection
        Me.Options = options
    End Sub

    Public Function CreateDynaset(ByVal SQL As String, ByVal Options As Object) As OraDynaset
        Return New OraDynaset(Me, SQL, CInt(Options))
    End Function

    ' Runs the statement with the bound parameters; outside Edit it commits at once.
    Public Function ExecuteSQL(ByVal SQL As String) As Integer
        Return BoundCommand(SQL).ExecuteNonQuery()
    End Function

    Friend Function BoundCommand(ByVal sql As String) As NpgsqlCommand
        Dim command As New NpgsqlCommand(sql, Connection)
        For Each parameter As OraParameter In Parameters.Values
            command.Parameters.Add(Untyped(parameter.Name, parameter.Value))
        Next
        Return command
    End Function

    ' Sent as text of no type, so that the server converts it to the type that the SQL wants, as Oracle
    ' converts "7876" or "1987/05/23"; an empty text is NULL, as in Oracle.
    Friend Shared Function Untyped(ByVal name As String, ByVal value As Object) As NpgsqlParameter
        Dim text As String = Nothing
        If TypeOf value Is Date Then
            text = CDate(value).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        ElseIf value IsNot Nothing AndAlso Not IsDBNull(value) Then
            text = Convert.ToString(value, CultureInfo.InvariantCulture)
        End If
        Dim parameter As New NpgsqlParameter(name, NpgsqlDbType.Unknown)
        parameter.Value = If(String.IsNullOrEmpty(text), CObj(DBNull.Value), text)
        Return parameter
    End Function

End Class

' Stand-in for OraParameters: bind parameters by name, case ignored; a name is added once.
Public Class OraParameters

    Private ReadOnly items As New Dictionary(Of String, OraParameter)(StringComparer.OrdinalIgnoreCase)

    Public Function Add(ByVal Name As String, ByVal Value As Object, ByVal IOType As Integer) As OraParameter
        Dim parameter As New OraParameter With {.Name = Name, .Value = Value}
        items.Add(Name, parameter)
        Return parameter
    End Function

    Default Public ReadOnly Property Item(ByVal Name As String) As OraParameter
        Get
            Return items(Name)
        End Get
    End Property

    Public Sub Remove(ByVal Name As String)
        items.Remove(Name)
    End Sub

    Friend ReadOnly Property Values As IEnumerable(Of OraParameter)
        Get
            Return items.Values
        End Get
    End Property

End Class

Public Class OraParameter
    Public Property Name As String
    Public Property Value As Object
End Class
