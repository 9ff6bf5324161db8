Partial Class frmSQLAreaOO4O
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents mnuVwRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents tmrLoad As System.Windows.Forms.Timer
    Friend WithEvents mnuVw As System.Windows.Forms.MenuItem
    Friend WithEvents txtSQL As System.Windows.Forms.TextBox
    Friend WithEvents mnuForm As System.Windows.Forms.MainMenu

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.txtSQL = New System.Windows.Forms.TextBox
        Me.mnuForm = New System.Windows.Forms.MainMenu
        Me.mnuVw = New System.Windows.Forms.MenuItem
        Me.mnuVwRefresh = New System.Windows.Forms.MenuItem
        Me.tmrLoad = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'txtSQL
        '
        Me.txtSQL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSQL.Multiline = True
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.ReadOnly = True
        Me.txtSQL.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSQL.Size = New System.Drawing.Size(392, 233)
        Me.txtSQL.TabIndex = 6
        Me.txtSQL.Text = "txtSQL"
        Me.txtSQL.WordWrap = False
        '
        'mnuForm
        '
        Me.mnuForm.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVw})
        '
        'mnuVw
        '
        Me.mnuVw.Index = 0
        Me.mnuVw.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVwRefresh})
        Me.mnuVw.Text = "表示(&V)"
        '
        'mnuVwRefresh
        '
        Me.mnuVwRefresh.Index = 0
        Me.mnuVwRefresh.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.mnuVwRefresh.Text = "最新の状態に更新(&R)"
        '
        'tmrLoad
        '
        Me.tmrLoad.Interval = 1
        '
        'frmSQLAreaOO4O
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(392, 233)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtSQL})
        Me.Menu = Me.mnuForm
        Me.Name = "frmSQLAreaOO4O"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "V$SQLAREA"
        Me.ResumeLayout(False)

    End Sub

End Class
