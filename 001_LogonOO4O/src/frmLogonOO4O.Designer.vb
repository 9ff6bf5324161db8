Partial Class frmLogonOO4O
    Inherits System.Windows.Forms.Form
#Region " Windows フォーム デザイナで生成されたコード "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents chkNoWait As System.Windows.Forms.CheckBox
    Friend WithEvents cmdOption As System.Windows.Forms.Button
    Friend WithEvents grpMode As System.Windows.Forms.GroupBox
    Friend WithEvents optVB As System.Windows.Forms.RadioButton
    Friend WithEvents cmdLogon As System.Windows.Forms.Button
    Friend WithEvents optOracle As System.Windows.Forms.RadioButton
    Friend WithEvents optNoReFetch As System.Windows.Forms.RadioButton
    Friend WithEvents txtPasswd As System.Windows.Forms.TextBox

    Friend WithEvents txtService As System.Windows.Forms.TextBox
    Friend WithEvents lblPasswd As System.Windows.Forms.Label
    Friend WithEvents lblService As System.Windows.Forms.Label
    Friend WithEvents lblUserID As System.Windows.Forms.Label
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox

    'この呼び出しは Windows フォーム デザイナで必要です。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblUserID = New System.Windows.Forms.Label
        Me.txtUserID = New System.Windows.Forms.TextBox
        Me.txtPasswd = New System.Windows.Forms.TextBox
        Me.lblPasswd = New System.Windows.Forms.Label
        Me.txtService = New System.Windows.Forms.TextBox
        Me.lblService = New System.Windows.Forms.Label
        Me.cmdLogon = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOption = New System.Windows.Forms.Button
        Me.grpMode = New System.Windows.Forms.GroupBox
        Me.optNoReFetch = New System.Windows.Forms.RadioButton
        Me.optOracle = New System.Windows.Forms.RadioButton
        Me.optVB = New System.Windows.Forms.RadioButton
        Me.chkNoWait = New System.Windows.Forms.CheckBox
        Me.grpMode.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblUserID
        '
        Me.lblUserID.Location = New System.Drawing.Point(24, 16)
        Me.lblUserID.Name = "lblUserID"
        Me.lblUserID.Size = New System.Drawing.Size(80, 16)
        Me.lblUserID.TabIndex = 0
        Me.lblUserID.Text = "ユーザID(&U):"
        Me.lblUserID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUserID
        '
        Me.txtUserID.Location = New System.Drawing.Point(104, 16)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(216, 19)
        Me.txtUserID.TabIndex = 1
        Me.txtUserID.Text = "txtUserID"
        '
        'txtPasswd
        '
        Me.txtPasswd.Location = New System.Drawing.Point(104, 48)
        Me.txtPasswd.Name = "txtPasswd"
        Me.txtPasswd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPasswd.Size = New System.Drawing.Size(216, 19)
        Me.txtPasswd.TabIndex = 3
        Me.txtPasswd.Text = "txtPasswd"
        '
        'lblPasswd
        '
        Me.lblPasswd.Location = New System.Drawing.Point(24, 48)
        Me.lblPasswd.Name = "lblPasswd"
        Me.lblPasswd.Size = New System.Drawing.Size(80, 16)
        Me.lblPasswd.TabIndex = 2
        Me.lblPasswd.Text = "パスワード(&P):"
        Me.lblPasswd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtService
        '
        Me.txtService.Location = New System.Drawing.Point(104, 80)
        Me.txtService.Name = "txtService"
        Me.txtService.Size = New System.Drawing.Size(216, 19)
        Me.txtService.TabIndex = 5
        Me.txtService.Text = "txtService"
        '
        'lblService
        '
        Me.lblService.Location = New System.Drawing.Point(24, 80)
        Me.lblService.Name = "lblService"
        Me.lblService.Size = New System.Drawing.Size(80, 16)
        Me.lblService.TabIndex = 4
        Me.lblService.Text = "サービス(&S):"
        Me.lblService.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdLogon
        '
        Me.cmdLogon.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdLogon.Location = New System.Drawing.Point(16, 120)
        Me.cmdLogon.Name = "cmdLogon"
        Me.cmdLogon.Size = New System.Drawing.Size(96, 24)
        Me.cmdLogon.TabIndex = 6
        Me.cmdLogon.Text = "ログオン(&L)"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(128, 120)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(96, 24)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "取消(&C)"
        '
        'cmdOption
        '
        Me.cmdOption.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdOption.Location = New System.Drawing.Point(240, 120)
        Me.cmdOption.Name = "cmdOption"
        Me.cmdOption.Size = New System.Drawing.Size(96, 24)
        Me.cmdOption.TabIndex = 9
        Me.cmdOption.Text = "オプション(&O)>>"
        '
        'grpMode
        '
        Me.grpMode.Controls.AddRange(New System.Windows.Forms.Control() {Me.optNoReFetch, Me.optOracle, Me.optVB})
        Me.grpMode.Location = New System.Drawing.Point(16, 160)
        Me.grpMode.Name = "grpMode"
        Me.grpMode.Size = New System.Drawing.Size(320, 56)
        Me.grpMode.TabIndex = 10
        Me.grpMode.TabStop = False
        Me.grpMode.Text = "デフォルト値の扱い"
        '
        'optNoReFetch
        '
        Me.optNoReFetch.Location = New System.Drawing.Point(214, 16)
        Me.optNoReFetch.Name = "optNoReFetch"
        Me.optNoReFetch.Size = New System.Drawing.Size(88, 32)
        Me.optNoReFetch.TabIndex = 2
        Me.optNoReFetch.Text = "Oracle(NoReFetch)"
        '
        'optOracle
        '
        Me.optOracle.Location = New System.Drawing.Point(111, 16)
        Me.optOracle.Name = "optOracle"
        Me.optOracle.Size = New System.Drawing.Size(88, 32)
        Me.optOracle.TabIndex = 1
        Me.optOracle.Text = "Oracle"
        '
        'optVB
        '
        Me.optVB.Checked = True
        Me.optVB.Location = New System.Drawing.Point(8, 16)
        Me.optVB.Name = "optVB"
        Me.optVB.Size = New System.Drawing.Size(88, 32)
        Me.optVB.TabIndex = 0
        Me.optVB.Text = "VisualBasic"
        '
        'chkNoWait
        '
        Me.chkNoWait.Location = New System.Drawing.Point(24, 232)
        Me.chkNoWait.Name = "chkNoWait"
        Me.chkNoWait.Size = New System.Drawing.Size(304, 16)
        Me.chkNoWait.TabIndex = 11
        Me.chkNoWait.Text = "ロック非待機モード"
        '
        'frmLogonOO4O
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(354, 268)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkNoWait, Me.grpMode, Me.cmdOption, Me.cmdCancel, Me.cmdLogon, Me.txtService, Me.lblService, Me.txtPasswd, Me.lblPasswd, Me.txtUserID, Me.lblUserID})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmLogonOO4O"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Logon OO4O"
        Me.grpMode.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
