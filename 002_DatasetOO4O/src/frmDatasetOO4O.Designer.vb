Partial Public Class frmDatasetOO4O
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' Define an internal dataset for all Oracle dynasets.
    Friend WithEvents dsOracle As System.Data.DataSet

    Friend WithEvents tmrLoad As System.Windows.Forms.Timer
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdQuery As System.Windows.Forms.Button
    Friend WithEvents lblSQL As System.Windows.Forms.Label
    Friend WithEvents dgrdDataset As System.Windows.Forms.DataGrid

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tmrLoad = New System.Windows.Forms.Timer(Me.components)
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdQuery = New System.Windows.Forms.Button
        Me.lblSQL = New System.Windows.Forms.Label
        Me.dgrdDataset = New System.Windows.Forms.DataGrid
        Me.dsOracle = New System.Data.DataSet
        CType(Me.dgrdDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsOracle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrLoad
        '
        Me.tmrLoad.Interval = 1
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdate.Location = New System.Drawing.Point(312, 256)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(72, 24)
        Me.cmdUpdate.TabIndex = 15
        Me.cmdUpdate.Text = "&Update"
        '
        'cmdQuery
        '
        Me.cmdQuery.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdQuery.Location = New System.Drawing.Point(312, 4)
        Me.cmdQuery.Name = "cmdQuery"
        Me.cmdQuery.Size = New System.Drawing.Size(72, 24)
        Me.cmdQuery.TabIndex = 1
        Me.cmdQuery.Text = "&Query"
        '
        'lblSQL
        '
        Me.lblSQL.Location = New System.Drawing.Point(8, 4)
        Me.lblSQL.Name = "lblSQL"
        Me.lblSQL.Size = New System.Drawing.Size(296, 22)
        Me.lblSQL.TabIndex = 0
        Me.lblSQL.Text = "SELECT * FROM SCOTT.EMP"
        Me.lblSQL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgrdDataset
        '
        Me.dgrdDataset.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgrdDataset.DataMember = ""
        Me.dgrdDataset.DataSource = Me.dsOracle
        Me.dgrdDataset.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgrdDataset.Location = New System.Drawing.Point(0, 40)
        Me.dgrdDataset.Name = "dgrdDataset"
        Me.dgrdDataset.Size = New System.Drawing.Size(392, 208)
        Me.dgrdDataset.TabIndex = 16
        '
        'dsOracle
        '
        Me.dsOracle.DataSetName = "NewDataSet"
        Me.dsOracle.Locale = New System.Globalization.CultureInfo("ja-JP")
        '
        'frmDatasetOO4O
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(392, 294)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.dgrdDataset, Me.cmdUpdate, Me.cmdQuery, Me.lblSQL})
        Me.Name = "frmDatasetOO4O"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "OO4O + Dataset Read/Write"
        CType(Me.dgrdDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsOracle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
