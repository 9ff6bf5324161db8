' Lists the text of every statement in Oracle's V$SQLAREA view in a text box, sorted by that text.
' Loading the form and choosing Refresh only enable a timer. Its tick turns the timer off, then
' runs one read-only query through the shared p_oraDb, so each request fetches the list once.
Option Strict Off
Option Explicit On

Public Class frmSQLAreaOO4O
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

#End Region

    Private Sub frmSQLAreaOO4O_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        tmrLoad.Enabled = True

    End Sub


    Private Sub mnuVwRefresh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuVwRefresh.Click

        tmrLoad.Enabled = True

    End Sub


    Private Sub tmrLoad_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrLoad.Tick

        Dim rsSQLArea As OracleInProcServer.OraDynaset
        Dim strErr As String
        Dim strSQL As String
        Dim strRes As String

        strSQL = "SELECT SQL_TEXT FROM V$SQLAREA ORDER BY SQL_TEXT"
        strRes = ""

        tmrLoad.Enabled = False

        Try

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            rsSQLArea = p_oraDb.CreateDynaset(strSQL, OracleInProcServer.rdoCreateDynasetConstants.ORADYN_READONLY)

            txtSQL.Text = ""

            With rsSQLArea
                Do While Not .EOF
                    ' Each row adds its first column plus CR/LF, so the box shows one statement
                    ' per line once the loop finishes.
                    strRes = strRes & .Fields(0).value & vbCrLf
                    .MoveNext()
                Loop
            End With

            txtSQL.Text = strRes

        Catch

            ' If the query itself fails, the box keeps its old text. Later failures leave it
            ' empty.
            strErr = ErrorToString()
            MsgBox(strErr, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)

        Finally

            rsSQLArea = Nothing
            ' Runs whether or not the query failed, so the wait cursor never stays.
            Me.Cursor = System.Windows.Forms.Cursors.Default

        End Try

    End Sub

End Class
