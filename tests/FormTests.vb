Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Npgsql

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives the programs' forms on the test's own thread: message boxes are closed and their texts kept,
' modal dialogs are answered from a timer, and the table is reset and read through a connection of its own.
Public MustInherit Class FormTests
    Implements IDisposable

    Protected ReadOnly Messages As New List(Of String)
    Private ReadOnly catcher As New Windows.Forms.Timer With {.Interval = 20}
    Private answers As Integer

    Protected Sub New()
        AddHandler catcher.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                    Messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                    box.Close()
                Next
            End Sub
        catcher.Start()
    End Sub

    ' Runs answer on the form of that name once the program shows it, from a timer that also ticks
    ' inside the program's modal loops.
    Protected Sub Answer(ByVal name As String, ByVal answer As Action(Of Form))
        Dim timer As New Windows.Forms.Timer With {.Interval = 20}
        answers += 1
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Name = name AndAlso f.Visible)
                If dialog Is Nothing Then Return
                timer.Dispose()
                answer(dialog)
                ' A dialog that the answer left open would hold the test for ever.
                If dialog.Visible Then dialog.Close()
                answers -= 1
            End Sub
        timer.Start()
    End Sub

    Protected Shared Sub LogOn(ByVal dialog As Form, Optional ByVal password As String = "tiger")
        dialog.Controls("txtUserID").Text = "scott"
        dialog.Controls("txtPasswd").Text = password
        dialog.Controls("txtService").Text = "orcl"
        CType(dialog.Controls("cmdLogon"), Button).PerformClick()
    End Sub

    ' Shows a program's main form, whose load timer opens the logon dialog, and logs on as scott / tiger / orcl.
    Protected Function Start(Of T As Form)(ByVal form As T, Optional ByVal options As Action(Of Form) = Nothing) As T
        Answer("frmLogonOO4O", Sub(dialog)
                                   If options IsNot Nothing Then options(dialog)
                                   LogOn(dialog)
                               End Sub)
        form.Show()
        Pump(Function() answers = 0)
        Return form
    End Function

    ' The six boxes in which the Select, Update and Parameter forms show a row.
    Protected Shared Function Boxes(ByVal form As Form) As String()
        Return {"txtEMPNO", "txtENAME", "txtJOB", "txtHIREDATE", "txtSAL", "txtDEPTNO"}.Select(Function(name) form.Controls(name).Text).ToArray()
    End Function

    Protected Shared Sub Pump(ByVal done As Func(Of Boolean))
        Dim limit As Date = Date.Now.AddSeconds(30)
        Do Until done()
            Assert.True(Date.Now < limit, "timed out")
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    Protected Shared Function Connect() As NpgsqlConnection
        Dim connection As New NpgsqlConnection("Host=" & If(Environment.GetEnvironmentVariable("OO4O_PGHOST"), "127.0.0.1") &
            ";Port=" & If(Environment.GetEnvironmentVariable("OO4O_PGPORT"), "15432") & ";Username=scott;Password=tiger;Database=orcl")
        connection.Open()
        Return connection
    End Function

    ' Runs SQL on its own connection, with values bound as @p0, @p1, ...
    Protected Shared Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using connection As NpgsqlConnection = Connect()
            Dim command As New NpgsqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("p" & i, values(i))
            Next
            Return command.ExecuteScalar()
        End Using
    End Function

    Protected Shared Function Emp(ByVal empno As Integer, ByVal column As String) As Object
        Return Scalar("SELECT " & column & " FROM scott.emp WHERE empno=@p0", empno)
    End Function

    ' The 14 rows of the demo, as the stand-in database loads them.
    Protected Shared Sub ResetEmp()
        Scalar(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "emp.sql")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        catcher.Dispose()
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Dispose()
        Next
    End Sub

End Class
