' Logon dialog that opens an Oracle database through an OO4O session and keeps the session and
' database in p_oraSess and p_oraDb. The options button switches the form between a short and a
' tall height, enabling the mode controls only when tall. Logon builds open flags from those
' controls and calls OpenDatabase. Success returns OK and closes the form, while failure shows the
' error and leaves the form open.
Imports OracleInProcServer

Public Class frmLogonOO4O

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

#End Region

#Region " フォームレベル変数宣言 "

    ''' <summary>
    ''' Collapsed height; the mode controls are disabled at this size.
    ''' </summary>
    Private Const pclngHeightMin As Long = 192
    Private Const pclngHeightMax As Long = 300

#End Region

#Region " フォームイベント "

    Private Sub frmLogonOO4O_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Height = pclngHeightMin
        Me.grpMode.Enabled = False
        Me.chkNoWait.Enabled = False

    End Sub

#End Region

#Region " ボタンイベント "

    ' オプションボタンを押した時のメソッド
    Private Sub cmdOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOption.Click

        ' An exact match with the collapsed height expands the form; any other height collapses
        ' it.
        If Me.Height = pclngHeightMin Then
            ' 標準位置の時
            Me.Height = pclngHeightMax
            Me.cmdOption.Text = "オプション(&O)<<"
            Me.grpMode.Enabled = True
            Me.chkNoWait.Enabled = True
        Else
            ' オプション位置の時
            Me.Height = pclngHeightMin
            Me.cmdOption.Text = "オプション(&O)>>"
            Me.grpMode.Enabled = False
            Me.chkNoWait.Enabled = False
        End If

    End Sub

    ' ログオンボタンを押した時のイベント
    Private Sub cmdLogon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogon.Click
        Dim lngFlags As Integer         ' オープンモード
        Dim strStatus As String         ' ステータス
        Dim strService As String        ' サービス
        Dim strUserId As String         ' ユーザＩＤ

        ' ローカル変数設定
        strService = Me.txtService.Text.Trim
        ' User ID and password are joined as "user/pass" for OpenDatabase.
        strUserId = (Me.txtUserID.Text.Trim & "/" & Me.txtPasswd.Text.Trim)

        Try
            ' オブジェクト生成
            Me.Cursor = Cursors.WaitCursor
            p_oraSess = New OraSessionClassClass

            ' ReFetch Mode設定
            lngFlags = CInt(IIf(Me.optOracle.Checked = True, 1L, IIf(Me.optNoReFetch.Checked = True, 4L, 0)))

            ' ロックフラグ設定
            lngFlags = CInt(lngFlags Or IIf(Me.chkNoWait.Checked = True, 2L, 0))

            ' オープンDBの取得方法
            p_oraDb = p_oraSess.OpenDatabase(strService, strUserId, lngFlags)

            ' This is set only after OpenDatabase succeeds, so the caller sees OK only on success.
            Me.DialogResult = DialogResult.OK

            Me.Close()
        Catch ex As Exception
            strStatus = ErrorToString()
            MsgBox(strStatus, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#End Region

End Class
