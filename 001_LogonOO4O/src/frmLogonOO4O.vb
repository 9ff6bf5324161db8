''' <summary>
''' Logon form with a collapsible options area whose state is the window height itself; the mode
''' group and no-wait box are enabled only while expanded.
''' </summary>
Public Class frmLogonOO4O

    Private Const pclngHeightMin As Long = 192
    Private Const pclngHeightMax As Long = 300

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Private Sub frmLogonOO4O_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Starting collapsed means the first Options click expands the form.
        Me.Height = pclngHeightMin
        grpMode.Enabled = False
        chkNoWait.Enabled = False

    End Sub

    Private Sub cmdOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOption.Click
        ' Any height other than the minimum counts as expanded, so the click collapses it.
        If Me.Height = pclngHeightMin Then
            Me.Height = pclngHeightMax
            cmdOption.Text = "オプション(&O)<<"
            grpMode.Enabled = True
            chkNoWait.Enabled = True
        Else
            Me.Height = pclngHeightMin
            cmdOption.Text = "オプション(&O)>>"
            grpMode.Enabled = False
            chkNoWait.Enabled = False
        End If

    End Sub

End Class
