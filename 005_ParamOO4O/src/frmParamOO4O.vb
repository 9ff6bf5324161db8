''' <summary>
''' Windows form that looks up one employee row through OO4O and writes the user's edits back to it.
''' The SQL text comes from lblSQL, and its bind parameter VAR comes from txtParam. On load, the
''' fields are cleared and a timer is started. The timer's tick runs the logon dialog, then copies
''' the shared database object from Update_OO4O.basOO4O into basOO4O.p_oraDb, which every query and
''' update below relies on. A successful query enables Update and locks the parameter box, and a
''' successful update reverses that. Each handler adds VAR before executing and removes it in
''' Finally, so the next click can add it again.
''' </summary>
Public Class frmParamOO4O
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    '-------------------------------------------------------------------------------
    ' エントリーポイント
    '-------------------------------------------------------------------------------
    <System.STAThread()> Public Shared Sub Main()
        ' The form passed to Application.Run becomes the main form, so closing it ends the
        ' application.
        System.Windows.Forms.Application.Run(New frmParamOO4O())
    End Sub

    '-------------------------------------------------------------------------------
    ' フォームロード
    '-------------------------------------------------------------------------------
    Private Sub frmParamOO4O_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '初期化
        txtParam.Text = "7876"
        txtEMPNO.Text = ""
        txtENAME.Text = ""
        txtJOB.Text = ""
        txtHIREDATE.Text = ""
        txtSAL.Text = ""
        txtDEPTNO.Text = ""
        ' Update stays unavailable until a query returns a row.
        cmdUpdate.Enabled = False

        'タイマコントロールの起動
        tmrLoad.Enabled = True
    End Sub

    '-------------------------------------------------------------------------------
    ' ロードタイマー処理
    '-------------------------------------------------------------------------------
    Private Sub tmrLoad_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrLoad.Tick
        ' The tick stops its own timer before showing the modal logon, so the dialog runs once and
        ' appears only after the form has loaded.
        Dim fLogonOO4O As System.Windows.Forms.Form
        Dim iResponse As MsgBoxResult

        'タイマーコントロールの停止
        tmrLoad.Enabled = False

        'ORACLEへのログオン
        fLogonOO4O = New frmLogonOO4O()

        Cursor = Cursors.WaitCursor
        iResponse = fLogonOO4O.ShowDialog()
        fLogonOO4O.Dispose()
        fLogonOO4O = Nothing
        Cursor = Cursors.Default

        ' Cancel closes the main form, which ends the program, and the Return skips the database
        ' copy.
        If iResponse = MsgBoxResult.Cancel Then
            'キャンセル・閉じるボタン時アプリ終了
            Me.Close()
            Return
        End If
        ' From here on, queries and updates in this form go through basOO4O.p_oraDb.
        basOO4O.p_oraDb = Update_OO4O.basOO4O.p_oraDb
    End Sub

    '-------------------------------------------------------------------------------
    ' 検索ボタンクリック
    '-------------------------------------------------------------------------------
    Private Sub cmdQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuery.Click
        Dim oraDs As OracleInProcServer.OraDynaset
        Dim sSql As String
        Dim sErr As String

        'SQL文を取得
        sSql = lblSQL.Text.Trim()

        Try
            Cursor = Cursors.WaitCursor

            ' Disabling Update first means an error or an empty result leaves it off.
            cmdUpdate.Enabled = False

            'パラメータ設定
            basOO4O.p_oraDb.Parameters.Add("VAR", txtParam.Text.Trim(), OracleInProcServer.paramMode.ORAPARM_INPUT)

            'SQL文を実行してオブジェクト変数にセット
            oraDs = basOO4O.p_oraDb.CreateDynaset(sSql, OracleInProcServer.rdoCreateDynasetConstants.ORADYN_READONLY)

            '検索結果０件の場合
            If oraDs.EOF Then
                ' With no rows, the fields are blanked and the parameter box is unlocked. The
                ' Return still runs Finally, so VAR is removed and the cursor is restored.
                txtEMPNO.Text = ""
                txtENAME.Text = ""
                txtJOB.Text = ""
                txtHIREDATE.Text = ""
                txtSAL.Text = ""
                txtDEPTNO.Text = ""
                txtParam.Enabled = True
                Return
            End If

            'フィールドデータを表示
            txtEMPNO.Text = Format(CLng(oraDs.Fields("EMPNO").value), "0000")
            txtENAME.Text = oraDs.Fields("ENAME").value
            txtJOB.Text = oraDs.Fields("JOB").value
            ' The format strings pad and round the values: EMPNO 42 shows as "0042", SAL 1100 as
            ' "1100.00", DEPTNO 5 as "05", and HIREDATE shows as year/month/day.
            txtHIREDATE.Text = Format(CDate(oraDs.Fields("HIREDATE").value), "yyyy/MM/dd")
            txtSAL.Text = Format(CSng(oraDs.Fields("SAL").value), "####0.00")
            txtDEPTNO.Text = Format(CLng(oraDs.Fields("DEPTNO").value), "00")

            'パラメータ入力とUPDATE
            cmdUpdate.Enabled = True
            ' Locking the parameter means Update re-selects the same row that is on screen.
            txtParam.Enabled = False

        Catch
            ' Any failure, such as a conversion of an empty field, is reported here, and Finally
            ' still clears VAR.
            sErr = ErrorToString()
            MsgBox(sErr, MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, Me.Text)
            Return

        Finally
            'パラメータ設定解除
            basOO4O.p_oraDb.Parameters.Remove("VAR")

            Cursor = Cursors.Default
        End Try
    End Sub

    '-------------------------------------------------------------------------------
    ' 更新ボタンクリック
    '    備考  :ユニークキーを更新した場合はRequery()で更新するのじゃなくて
    '           一旦閉じて更新後のRequery()が必要なので要注意！！
    '-------------------------------------------------------------------------------
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim oraDs As OracleInProcServer.OraDynaset
        Dim sSql As String
        Dim sErr As String

        'SQL文を取得
        sSql = lblSQL.Text.Trim()

        Try
            Cursor = Cursors.WaitCursor

            'パラメータ設定
            basOO4O.p_oraDb.Parameters.Add("VAR", txtParam.Text.Trim(), OracleInProcServer.paramMode.ORAPARM_INPUT)

            'SQL文を実行してオブジェクト変数にセット
            oraDs = basOO4O.p_oraDb.CreateDynaset(sSql, OracleInProcServer.rdoCreateDynasetConstants.ORADYN_ORAMODE)

            ' Update runs the same SQL and parameter again, this time as an updatable
            ' ORADYN_ORAMODE dynaset. An existing row is edited; otherwise a new row is added.
            If oraDs.EOF = False Then
                '更新
                oraDs.Edit()
            Else
                '追加
                oraDs.AddNew()
                ' Only new rows take EMPNO from the text box. For example, "0042" converts to 42,
                ' while blank text raises an error and goes to Catch.
                oraDs.Fields("EMPNO").value = CType(txtEMPNO.Text, Long)
            End If

            'フィールドデータを設定
            oraDs.Fields("ENAME").value = txtENAME.Text.Trim()
            oraDs.Fields("JOB").value = txtJOB.Text.Trim()
            ' HIREDATE is passed untrimmed as the displayed text, and its conversion is left to
            ' the OO4O field.
            oraDs.Fields("HIREDATE").value = txtHIREDATE.Text
            oraDs.Fields("SAL").value = txtSAL.Text.Trim()
            oraDs.Fields("DEPTNO").value = txtDEPTNO.Text.Trim()

            '明示的に確定
            oraDs.Update()

            'パラメータ入力可 UPDATE不可
            cmdUpdate.Enabled = False
            ' After a successful Update, the form returns to query mode.
            txtParam.Enabled = True

        Catch
            sErr = ErrorToString()
            ' On failure, Update stays enabled and the parameter stays locked, so the same edit
            ' can be retried.
            MsgBox(sErr, MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, Me.Text)
            Return

        Finally
            'パラメータ設定解除
            basOO4O.p_oraDb.Parameters.Remove("VAR")

            Cursor = Cursors.Default
        End Try
    End Sub

    '-------------------------------------------------------------------------------
    ' SQLエリアボタンクリック
    '-------------------------------------------------------------------------------
    Private Sub cmdGetSQLAREA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetSQLAREA.Click
        ' Each click opens a new, modeless SQL area form.
        Dim fSQLAreaOO4O As System.Windows.Forms.Form

        'SQLエリア照会起動
        fSQLAreaOO4O = New frmSQLAreaOO4O()
        fSQLAreaOO4O.Show()
    End Sub

 End Class
