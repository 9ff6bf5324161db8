Option Strict Off
Option Explicit On
Imports OracleInProcServer

Public Class frmLogonOO4O
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	
	''' <summary>
	''' Opens the database with the entered service and credentials; success closes the dialog with
	''' OK, failure shows the error and keeps it open for retry.
	''' </summary>
	Private Sub cmdLogon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogon.Click
		Dim strService As String
		Dim strLogin As String
        Dim strMsg As String

        strService = txtService.Text.Trim
        ' Joined as "user/password" for OpenDatabase; trimming also drops leading or trailing
        ' spaces from the password.
        strLogin = txtUserID.Text.Trim + "/" + txtPasswd.Text.Trim

        Try
            Me.Cursor = Cursors.WaitCursor

            p_oraSess = New OraSessionClass
            ' Result is kept in p_oraSess and p_oraDb, which this class does not declare.
            p_oraDb = p_oraSess.OpenDatabase(strService, strLogin, 0)

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch
            ' ErrorToString without an argument gives the message of the caught error.
            strMsg = ErrorToString()
            MsgBox(strMsg, vbOKOnly + vbExclamation, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try


	End Sub
End Class
