Option Strict Off
Option Explicit On

Imports System.Math


Partial Public Class frmApplication
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The set of InitializeComponent methods is just too long to fit in one method.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeLiquifiedGasAdapterAndForm()

        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmApplication))

        '
        'btnCustomer
        '
        Me.btnCustomer.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'tmrSplash
        '
        Me.tmrSplash.Enabled = True
        Me.tmrSplash.Interval = 3000
        Me.tmrSplash.SynchronizingObject = Me
        '
        'OleDbDaLiquifiedGas
        '
        Me.OleDbDaLiquifiedGas.DeleteCommand = Me.OleDbDeleteCommand14
        Me.OleDbDaLiquifiedGas.InsertCommand = Me.OleDbInsertCommand15
        Me.OleDbDaLiquifiedGas.SelectCommand = Me.OleDbSelectCommand15
        Me.OleDbDaLiquifiedGas.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "LiquifiedGas", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AppIndex", "AppIndex"), New System.Data.Common.DataColumnMapping("Density", "Density"), New System.Data.Common.DataColumnMapping("DensityUnit", "DensityUnit"), New System.Data.Common.DataColumnMapping("Index", "Index"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("Viscosity", "Viscosity"), New System.Data.Common.DataColumnMapping("ViscosityUnit", "ViscosityUnit")})})
        Me.OleDbDaLiquifiedGas.UpdateCommand = Me.OleDbUpdateCommand14
        '
        'OleDbDeleteCommand14
        '
        Me.OleDbDeleteCommand14.CommandText = "DELETE FROM LiquifiedGas WHERE ([Index] = ?) AND (AppIndex = ? OR ? IS NULL AND " & _
            "AppIndex IS NULL) AND (Density = ? OR ? IS NULL AND Density IS NULL) AND (Densit" & _
            "yUnit = ? OR ? IS NULL AND DensityUnit IS NULL) AND (Name = ? OR ? IS NULL AND N" & _
            "ame IS NULL) AND (Viscosity = ? OR ? IS NULL AND Viscosity IS NULL) AND (Viscosi" & _
            "tyUnit = ? OR ? IS NULL AND ViscosityUnit IS NULL)"
        Me.OleDbDeleteCommand14.Connection = Me.OleDbConNewAppUpdate
        Me.OleDbDeleteCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Index", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Index", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex1", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Density", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Density", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Density1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Density", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DensityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DensityUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DensityUnit1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DensityUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Name1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Viscosity", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Viscosity", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Viscosity1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Viscosity", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ViscosityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ViscosityUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ViscosityUnit1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ViscosityUnit", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertCommand15
        '
        Me.OleDbInsertCommand15.CommandText = "INSERT INTO LiquifiedGas(AppIndex, Density, DensityUnit, Name, Viscosity, Viscosit" & _
            "yUnit) VALUES (?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand15.Connection = Me.OleDbConNewAppUpdate
        Me.OleDbInsertCommand15.Parameters.Add(New System.Data.OleDb.OleDbParameter("AppIndex", System.Data.OleDb.OleDbType.Integer, 0, "AppIndex"))
        Me.OleDbInsertCommand15.Parameters.Add(New System.Data.OleDb.OleDbParameter("Density", System.Data.OleDb.OleDbType.[Double], 0, "Density"))
        Me.OleDbInsertCommand15.Parameters.Add(New System.Data.OleDb.OleDbParameter("DensityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "DensityUnit"))
        Me.OleDbInsertCommand15.Parameters.Add(New System.Data.OleDb.OleDbParameter("Name", System.Data.OleDb.OleDbType.VarWChar, 50, "Name"))
        Me.OleDbInsertCommand15.Parameters.Add(New System.Data.OleDb.OleDbParameter("Viscosity", System.Data.OleDb.OleDbType.[Double], 0, "Viscosity"))
        Me.OleDbInsertCommand15.Parameters.Add(New System.Data.OleDb.OleDbParameter("ViscosityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "ViscosityUnit"))
        '
        'OleDbSelectCommand15
        '
        Me.OleDbSelectCommand15.CommandText = "SELECT AppIndex, Density, DensityUnit, [Index], Name, Viscosity, ViscosityUnit FRO" & _
            "M LiquifiedGas"
        Me.OleDbSelectCommand15.Connection = Me.OleDbConNewAppUpdate
        '
        'OleDbUpdateCommand14
        '
        Me.OleDbUpdateCommand14.CommandText = "UPDATE LiquifiedGas SET AppIndex = ?, Density = ?, DensityUnit = ?, Name = ?, Vis" & _
            "cosity = ?, ViscosityUnit = ? WHERE ([Index] = ?) AND (AppIndex = ? OR ? IS NULL" & _
            " AND AppIndex IS NULL) AND (Density = ? OR ? IS NULL AND Density IS NULL) AND (D" & _
            "ensityUnit = ? OR ? IS NULL AND DensityUnit IS NULL) AND (Name = ? OR ? IS NULL " & _
            "AND Name IS NULL) AND (Viscosity = ? OR ? IS NULL AND Viscosity IS NULL) AND (Vi" & _
            "scosityUnit = ? OR ? IS NULL AND ViscosityUnit IS NULL)"
        Me.OleDbUpdateCommand14.Connection = Me.OleDbConNewAppUpdate
        Me.OleDbUpdateCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("AppIndex", System.Data.OleDb.OleDbType.Integer, 0, "AppIndex"))
        Me.OleDbUpdateCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Density", System.Data.OleDb.OleDbType.[Double], 0, "Density"))
        Me.OleDbUpdateCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("DensityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "DensityUnit"))
        Me.OleDbUpdateCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Name", System.Data.OleDb.OleDbType.VarWChar, 50, "Name"))
        Me.OleDbUpdateCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Viscosity", System.Data.OleDb.OleDbType.[Double], 0, "Viscosity"))
        Me.OleDbUpdateCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("ViscosityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "ViscosityUnit"))
        Me.OleDbUpdateCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Index", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Index", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex1", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Density", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Density", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Density1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Density", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DensityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DensityUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DensityUnit1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DensityUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Name1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Viscosity", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Viscosity", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Viscosity1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Viscosity", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ViscosityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ViscosityUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ViscosityUnit1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ViscosityUnit", System.Data.DataRowVersion.Original, Nothing))
        '
        'frmApplication
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(656, 441)
        Me.Controls.Add(Me.btnCustomer)
        Me.Controls.Add(Me.gbSizedMeters)
        Me.Controls.Add(Me.sbStatus)
        Me.Controls.Add(Me.lblFluid)
        Me.Controls.Add(Me.txtApplicationName)
        Me.Controls.Add(Me.lblApplicationName)
        Me.Controls.Add(Me.gbProcessConditions)
        Me.Controls.Add(Me.gbPipingConfiguration)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSpecifyMeter)
        Me.Controls.Add(Me.btnDatabaseStore)
        Me.Controls.Add(Me.btnDatabaseLoad)
        Me.Controls.Add(Me.btnSizeMeters)
        Me.Controls.Add(Me.btnAddEditFluid)
        Me.Controls.Add(Me.cboFluid)
        Me.Controls.Add(Me.cboFluidType)
        Me.Controls.Add(Me.ToolBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmApplication"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vortex Meter Application"
        Me.gbPipingConfiguration.ResumeLayout(False)
        Me.gbProcessConditions.ResumeLayout(False)
        CType(Me.sbpHelp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpWarnings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSizedMeters.ResumeLayout(False)
        CType(Me.fgSizedMeters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tmrSplash, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
