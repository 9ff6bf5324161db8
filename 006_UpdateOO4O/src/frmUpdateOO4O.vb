' A Windows Forms window that shows one employee row through Oracle Objects for OLE and writes
' edits back to the database. Load clears the fields and starts a timer, and the timer's tick
' shows the logon dialog once the form is up. Cancelling that dialog closes the form. Query runs
' the SQL held in lblSQL read-only and fills the text boxes. Update runs the same SQL as an
' editable dynaset and writes the text boxes into it. Both buttons use the shared p_oraDb database
' object.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Microsoft.VisualBasic

Partial Public Class frmUpdateOO4O
   Inherits System.Windows.Forms.Form

   Public Sub New()
      MyBase.New()

      'This call is required by the Windows Form Designer.
      InitializeComponent()

      'Add any initialization after the InitializeComponent() call
      '

   End Sub

   <STAThread()> Public Shared Sub Main()
      Application.Run(New frmUpdateOO4O)
   End Sub

   Private Sub frmUpdateOO4O_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

      txtEMPNO.Text = ""
      txtENAME.Text = ""
      txtJOB.Text = ""
      txtHIREDATE.Text = ""
      txtSAL.Text = ""
      txtDEPTNO.Text = ""
      cmdUpdate.Enabled = False

      ' The logon is deferred to the timer so that it opens over the already shown form rather
      ' than during Load.
      tmrLoad.Enabled = True

   End Sub

   Private Sub tmrLoad_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrLoad.Tick

      Dim frmLogon As Form

      ' The timer is stopped first, so the logon dialog appears only once.
      tmrLoad.Enabled = False
      Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
      frmLogon = New frmLogonOO4O
      If frmLogon.ShowDialog = MsgBoxResult.Cancel Then
         Close()
      End If
      frmLogon.Dispose()
      frmLogon = Nothing
      Me.Cursor = System.Windows.Forms.Cursors.Default

   End Sub

   Private Sub cmdQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuery.Click

      Dim OraDynaset As OracleInProcServer.OraDynaset
      Dim strSQL As String
      Dim strErrMsg As String

      strSQL = lblSQL.Text.Trim
      Try
         Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
         ' Update stays disabled unless this query finds a row, so an empty result leaves it off.
         cmdUpdate.Enabled = False

         OraDynaset = p_oraDb.CreateDynaset(strSQL, OracleInProcServer.rdoCreateDynasetConstants.ORADYN_READONLY)

         With OraDynaset
            ' Only the first row of the result is shown.
            If Not .EOF Then
               ' The numbers are padded, for example EMPNO 12 shows as "0012", DEPTNO 7 as "07"
               ' and SAL 800 as "800.00".
               txtEMPNO.Text = Format(CLng(.Fields("EMPNO").value), "0000")
               txtENAME.Text = .Fields("ENAME").value
               txtJOB.Text = .Fields("JOB").value
               txtHIREDATE.Text = Format(CDate(.Fields("HIREDATE").value), "yyyy/MM/dd")
               txtSAL.Text = Format(CSng(.Fields("SAL").value), "####0.00")
               txtDEPTNO.Text = Format(CLng(.Fields("DEPTNO").value), "00")
               cmdUpdate.Enabled = True

            Else
               txtEMPNO.Text = ""
               txtENAME.Text = ""
               txtJOB.Text = ""
               txtHIREDATE.Text = ""
               txtSAL.Text = ""
               txtDEPTNO.Text = ""

            End If
         End With

      Catch
         ' Any failure, including a conversion of a null column, is reported here and the fields
         ' keep their earlier values.
         strErrMsg = ErrorToString()
         MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)

      Finally
         If OraDynaset IsNot Nothing Then OraDynaset = Nothing
         Me.Cursor = System.Windows.Forms.Cursors.Default

      End Try

   End Sub

   Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click

      Dim OraDynaset As OracleInProcServer.OraDynaset
      Dim strSQL As String
      Dim strErrMsg As String

      strSQL = lblSQL.Text.Trim
      Try
         Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
         ' A further update needs a fresh successful query to enable the button again.
         cmdUpdate.Enabled = False

         OraDynaset = p_oraDb.CreateDynaset(strSQL, OracleInProcServer.rdoCreateDynasetConstants.ORADYN_ORAMODE)
         ' An existing row is edited in place. With no row, a new one is added, keyed by the typed
         ' EMPNO. A non-numeric EMPNO makes CLng throw into the Catch.
         If Not OraDynaset.EOF Then
            OraDynaset.Edit()
         Else
            OraDynaset.AddNew()
            OraDynaset.Fields("EMPNO").value = CLng(txtEMPNO.Text)
         End If
         OraDynaset.Fields("ENAME").value = txtENAME.Text.Trim
         OraDynaset.Fields("JOB").value = txtJOB.Text.Trim
         OraDynaset.Fields("HIREDATE").value = txtHIREDATE.Text
         OraDynaset.Fields("SAL").value = txtSAL.Text.Trim
         OraDynaset.Fields("DEPTNO").value = txtDEPTNO.Text.Trim
         ' The changes reach the database only at this call.
         OraDynaset.Update()

      Catch
         strErrMsg = ErrorToString()
         MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)

      Finally
         If OraDynaset IsNot Nothing Then OraDynaset = Nothing
         Me.Cursor = System.Windows.Forms.Cursors.Default

      End Try

   End Sub

End Class
