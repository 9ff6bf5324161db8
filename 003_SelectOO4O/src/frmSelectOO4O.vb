' Shows one employee row fetched through the shared database handle in basOO4O. On load the form
' clears its six fields and starts a timer. The first tick stops the timer and shows a logon
' dialog, closing the form if that dialog returns Cancel. The query button runs the SQL text held
' in a label as a read-only dynaset. It fills the fields from the first row, or clears them when
' no row comes back, and reports any error in a message box titled with the form caption.
Option Strict Off
Option Explicit On

Public Class frmSelectOO4O

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

#End Region

    Private Sub frmSelectOO4O_Load( _
     ByVal sender As Object, _
     ByVal e As System.EventArgs _
     ) Handles MyBase.Load

        txtEMPNO.Text = ""
        txtENAME.Text = ""
        txtJOB.Text = ""
        txtHIREDATE.Text = ""
        txtSAL.Text = ""
        txtDEPTNO.Text = ""

        ' The timer moves logon out of Load, so the dialog opens from a later tick.
        tmrLoad.Enabled = True

    End Sub

    Private Sub tmrLoad_Tick( _
     ByVal sender As Object, _
     ByVal e As System.EventArgs _
     ) Handles tmrLoad.Tick

        Dim frm As Form = New frmLogonOO4O
        Dim enuReturn As MsgBoxResult

        ' Disabling first stops further ticks from opening a second logon dialog while this one is
        ' modal.
        tmrLoad.Enabled = False
        Cursor = Cursors.WaitCursor

        enuReturn = frm.ShowDialog
        frm.Dispose()
        frm = Nothing

        Cursor = Cursors.Default

        If enuReturn = MsgBoxResult.Cancel Then Close()

    End Sub

    Private Sub cmdQuery_Click( _
     ByVal sender As Object, _
     ByVal e As System.EventArgs _
     ) Handles cmdQuery.Click

        Dim strMessage, strSQL As String
        Dim dynSet As OracleInProcServer.OraDynaset

        strSQL = lblSQL.Text.Trim

        Try

            Cursor = Cursors.WaitCursor
            dynSet = p_oraDb.CreateDynaset(strSQL, OracleInProcServer.rdoCreateDynasetConstants.ORADYN_READONLY)

            If Not dynSet.EOF Then
                ' Only the first row is read, for example EMPNO 12 gives "0012" and SAL 800 gives
                ' "800.00"; a null column fails conversion and lands in Catch.
                txtEMPNO.Text = Format(CLng(dynSet.Fields("EMPNO").value), "0000")
                txtENAME.Text = CStr(dynSet.Fields("ENAME").value)
                txtJOB.Text = CStr(dynSet.Fields("JOB").value)
                txtHIREDATE.Text = Format(CDate(dynSet.Fields("HIREDATE").value), "yyyy/MM/dd")
                txtSAL.Text = Format(CSng(dynSet.Fields("SAL").value), "####0.00")
                txtDEPTNO.Text = Format(CLng(dynSet.Fields("DEPTNO").value), "00")
            Else
                txtEMPNO.Text = ""
                txtENAME.Text = ""
                txtJOB.Text = ""
                txtHIREDATE.Text = ""
                txtSAL.Text = ""
                txtDEPTNO.Text = ""
            End If

        Catch
            ' ErrorToString with no argument returns the current Err message.
            strMessage = ErrorToString()
            MsgBox(strMessage, MsgBoxStyle.Exclamation, Text)
        Finally
            If dynSet IsNot Nothing Then dynSet = Nothing
            Cursor = Cursors.Default
        End Try

    End Sub

End Class
