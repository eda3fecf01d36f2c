Partial Public Class frmDataBaseOpen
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

    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents dsApplicationReview As VortexSizer.dsApplicationReview
    Friend WithEvents dsAppOpenOnly As VortexSizer.dsApplicationReview
    Friend WithEvents dsDataSetCustomer As VortexSizer.dsCustomer
    Friend WithEvents dsOtherGas As VortexSizer.dsOtherGas
    Friend WithEvents dsOtherLiquid As VortexSizer.dsOtherLiquid
    Friend WithEvents OleDbConNewApps As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbDaNewApps As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConFluid As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbDaFluids As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand2 As System.Data.OleDb.OleDbCommand

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.btnOpen = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.dsApplicationReview = New VortexSizer.dsApplicationReview
        Me.dsAppOpenOnly = New VortexSizer.dsApplicationReview
        Me.dsDataSetCustomer = New VortexSizer.dsCustomer
        Me.dsOtherGas = New VortexSizer.dsOtherGas
        Me.dsOtherLiquid = New VortexSizer.dsOtherLiquid
        Me.OleDbConNewApps = New System.Data.OleDb.OleDbConnection
        Me.OleDbDaNewApps = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConFluid = New System.Data.OleDb.OleDbConnection
        Me.OleDbDaFluids = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDeleteCommand2 = New System.Data.OleDb.OleDbCommand
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGrid1
        '
        Me.DataGrid1.AllowSorting = False
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.Location = New System.Drawing.Point(8, 8)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.Size = New System.Drawing.Size(576, 256)
        Me.DataGrid1.TabIndex = 0
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(416, 272)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.TabIndex = 1
        Me.btnOpen.Text = "Open"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(504, 272)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'OleDbConNewApps
        '
        Me.OleDbConNewApps.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & System.Windows.Forms.Application.StartupPath & AppDataPath & "NewApps.mdb"
        '
        'OleDbDaNewApps
        '
        Me.OleDbDaNewApps.DeleteCommand = Me.OleDbDeleteCommand1
        Me.OleDbDaNewApps.SelectCommand = Me.OleDbSelectCommand1
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT application.* FROM application"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConNewApps
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM application WHERE ([Index] = ?)"
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConNewApps
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Index", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Index", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbConFluid
        '
        Me.OleDbConFluid.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & System.Windows.Forms.Application.StartupPath & AppDataPath & "DCsizing.mdb"
        '
        'OleDbDaFluids
        '
        Me.OleDbDaFluids.DeleteCommand = Me.OleDbDeleteCommand2
        Me.OleDbDaFluids.SelectCommand = Me.OleDbSelectCommand2
        '
        'OleDbSelectCommand2
        '
        Me.OleDbSelectCommand2.CommandText = "SELECT othergas.* FROM othergas"
        Me.OleDbSelectCommand2.Connection = Me.OleDbConFluid
        '
        'OleDbDeleteCommand2
        '
        Me.OleDbDeleteCommand2.CommandText = "DELETE FROM othergas WHERE ([Index] = ?)"
        Me.OleDbDeleteCommand2.Connection = Me.OleDbConFluid
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Index", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Index", System.Data.DataRowVersion.Original, Nothing))
        '
        'frmDataBaseOpen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(592, 304)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.DataGrid1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDataBaseOpen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Open From Database"
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
