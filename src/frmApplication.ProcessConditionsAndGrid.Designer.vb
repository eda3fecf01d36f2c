Partial Public Class frmApplication
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Continues InitializeComponent after Label5's Location: the process-condition controls, the
    ''' status bar and the pipe adapter.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeProcessConditionControls()
        Me.Label5.AutoSize = True
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 16)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "Velocity"
        '
        'lblViscosityUnits
        '
        Me.lblViscosityUnits.AutoSize = True
        Me.lblViscosityUnits.Location = New System.Drawing.Point(360, 152)
        Me.lblViscosityUnits.Name = "lblViscosityUnits"
        Me.lblViscosityUnits.TabIndex = 30
        '
        'lblDensityUnits
        '
        Me.lblDensityUnits.AutoSize = True
        Me.lblDensityUnits.Location = New System.Drawing.Point(360, 128)
        Me.lblDensityUnits.Name = "lblDensityUnits"
        Me.lblDensityUnits.TabIndex = 29
        '
        'lblViscosityMax
        '
        Me.lblViscosityMax.AutoSize = True
        Me.lblViscosityMax.Location = New System.Drawing.Point(272, 152)
        Me.lblViscosityMax.Name = "lblViscosityMax"
        Me.lblViscosityMax.TabIndex = 28
        Me.lblViscosityMax.Text = "No Data"
        '
        'lblViscosityNom
        '
        Me.lblViscosityNom.AutoSize = True
        Me.lblViscosityNom.Location = New System.Drawing.Point(192, 152)
        Me.lblViscosityNom.Name = "lblViscosityNom"
        Me.lblViscosityNom.TabIndex = 27
        Me.lblViscosityNom.Text = "No Data"
        '
        'lblViscosityMin
        '
        Me.lblViscosityMin.AutoSize = True
        Me.lblViscosityMin.Location = New System.Drawing.Point(104, 152)
        Me.lblViscosityMin.Name = "lblViscosityMin"
        Me.lblViscosityMin.TabIndex = 26
        Me.lblViscosityMin.Text = "No Data"
        '
        'lblViscosity
        '
        Me.lblViscosity.AutoSize = True
        Me.lblViscosity.Location = New System.Drawing.Point(16, 152)
        Me.lblViscosity.Name = "lblViscosity"
        Me.lblViscosity.TabIndex = 25
        Me.lblViscosity.Text = "Viscosity"
        '
        'lblDensityMax
        '
        Me.lblDensityMax.AutoSize = True
        Me.lblDensityMax.Location = New System.Drawing.Point(272, 128)
        Me.lblDensityMax.Name = "lblDensityMax"
        Me.lblDensityMax.TabIndex = 24
        Me.lblDensityMax.Text = "No Data"
        '
        'lblDensityNom
        '
        Me.lblDensityNom.AutoSize = True
        Me.lblDensityNom.Location = New System.Drawing.Point(192, 128)
        Me.lblDensityNom.Name = "lblDensityNom"
        Me.lblDensityNom.TabIndex = 23
        Me.lblDensityNom.Text = "No Data"
        '
        'lblDensityMin
        '
        Me.lblDensityMin.AutoSize = True
        Me.lblDensityMin.Location = New System.Drawing.Point(104, 128)
        Me.lblDensityMin.Name = "lblDensityMin"
        Me.lblDensityMin.TabIndex = 22
        Me.lblDensityMin.Text = "No Data"
        '
        'lblDensity
        '
        Me.lblDensity.AutoSize = True
        Me.lblDensity.Location = New System.Drawing.Point(16, 128)
        Me.lblDensity.Name = "lblDensity"
        Me.lblDensity.TabIndex = 21
        Me.lblDensity.Text = "Density"
        '
        'cboAbsoluteGuage
        '
        Me.cboAbsoluteGuage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAbsoluteGuage.Location = New System.Drawing.Point(444, 96)
        Me.cboAbsoluteGuage.Name = "cboAbsoluteGuage"
        Me.cboAbsoluteGuage.Size = New System.Drawing.Size(40, 21)
        Me.cboAbsoluteGuage.TabIndex = 13
        '
        'cboPressureUnit
        '
        Me.cboPressureUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPressureUnit.Location = New System.Drawing.Point(352, 96)
        Me.cboPressureUnit.Name = "cboPressureUnit"
        Me.cboPressureUnit.Size = New System.Drawing.Size(88, 21)
        Me.cboPressureUnit.TabIndex = 12
        '
        'txtPressureMax
        '
        Me.txtPressureMax.Location = New System.Drawing.Point(256, 96)
        Me.txtPressureMax.Name = "txtPressureMax"
        Me.txtPressureMax.Size = New System.Drawing.Size(72, 20)
        Me.txtPressureMax.TabIndex = 11
        Me.txtPressureMax.Text = ""
        '
        'txtPressureNom
        '
        Me.txtPressureNom.Location = New System.Drawing.Point(176, 96)
        Me.txtPressureNom.Name = "txtPressureNom"
        Me.txtPressureNom.Size = New System.Drawing.Size(72, 20)
        Me.txtPressureNom.TabIndex = 10
        Me.txtPressureNom.Text = ""
        '
        'txtPressureMin
        '
        Me.txtPressureMin.Location = New System.Drawing.Point(96, 96)
        Me.txtPressureMin.Name = "txtPressureMin"
        Me.txtPressureMin.Size = New System.Drawing.Size(72, 20)
        Me.txtPressureMin.TabIndex = 9
        Me.txtPressureMin.Text = ""
        '
        'lblPressure
        '
        Me.lblPressure.AutoSize = True
        Me.lblPressure.Location = New System.Drawing.Point(16, 98)
        Me.lblPressure.Name = "lblPressure"
        Me.lblPressure.TabIndex = 20
        Me.lblPressure.Text = "Pressure"
        '
        'cboTemperatureUnits
        '
        Me.cboTemperatureUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTemperatureUnits.Location = New System.Drawing.Point(352, 72)
        Me.cboTemperatureUnits.Name = "cboTemperatureUnits"
        Me.cboTemperatureUnits.Size = New System.Drawing.Size(88, 21)
        Me.cboTemperatureUnits.TabIndex = 8
        '
        'txtTemperatureMax
        '
        Me.txtTemperatureMax.Location = New System.Drawing.Point(256, 72)
        Me.txtTemperatureMax.Name = "txtTemperatureMax"
        Me.txtTemperatureMax.Size = New System.Drawing.Size(72, 20)
        Me.txtTemperatureMax.TabIndex = 7
        Me.txtTemperatureMax.Text = ""
        '
        'txtTemperatureNom
        '
        Me.txtTemperatureNom.Location = New System.Drawing.Point(176, 72)
        Me.txtTemperatureNom.Name = "txtTemperatureNom"
        Me.txtTemperatureNom.Size = New System.Drawing.Size(72, 20)
        Me.txtTemperatureNom.TabIndex = 6
        Me.txtTemperatureNom.Text = ""
        '
        'txtTemperatureMin
        '
        Me.txtTemperatureMin.Location = New System.Drawing.Point(96, 72)
        Me.txtTemperatureMin.Name = "txtTemperatureMin"
        Me.txtTemperatureMin.Size = New System.Drawing.Size(72, 20)
        Me.txtTemperatureMin.TabIndex = 5
        Me.txtTemperatureMin.Text = ""
        '
        'lblTemperature
        '
        Me.lblTemperature.AutoSize = True
        Me.lblTemperature.Location = New System.Drawing.Point(16, 74)
        Me.lblTemperature.Name = "lblTemperature"
        Me.lblTemperature.TabIndex = 19
        Me.lblTemperature.Text = "Temperature"
        '
        'lblUnits
        '
        Me.lblUnits.AutoSize = True
        Me.lblUnits.Location = New System.Drawing.Point(352, 24)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.TabIndex = 18
        Me.lblUnits.Text = "Units"
        '
        'cboFlowRateTime
        '
        Me.cboFlowRateTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFlowRateTime.Location = New System.Drawing.Point(444, 48)
        Me.cboFlowRateTime.Name = "cboFlowRateTime"
        Me.cboFlowRateTime.Size = New System.Drawing.Size(80, 21)
        Me.cboFlowRateTime.TabIndex = 4
        '
        'cboFlowRateUnit
        '
        Me.cboFlowRateUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFlowRateUnit.Location = New System.Drawing.Point(352, 48)
        Me.cboFlowRateUnit.Name = "cboFlowRateUnit"
        Me.cboFlowRateUnit.Size = New System.Drawing.Size(88, 21)
        Me.cboFlowRateUnit.TabIndex = 3
        '
        'lblMaximum
        '
        Me.lblMaximum.AutoSize = True
        Me.lblMaximum.Location = New System.Drawing.Point(256, 24)
        Me.lblMaximum.Name = "lblMaximum"
        Me.lblMaximum.TabIndex = 17
        Me.lblMaximum.Text = "Maximum"
        '
        'txtFlowRateMax
        '
        Me.txtFlowRateMax.Location = New System.Drawing.Point(256, 48)
        Me.txtFlowRateMax.Name = "txtFlowRateMax"
        Me.txtFlowRateMax.Size = New System.Drawing.Size(72, 20)
        Me.txtFlowRateMax.TabIndex = 2
        Me.txtFlowRateMax.Text = ""
        '
        'lblNominal
        '
        Me.lblNominal.AutoSize = True
        Me.lblNominal.Location = New System.Drawing.Point(176, 24)
        Me.lblNominal.Name = "lblNominal"
        Me.lblNominal.TabIndex = 16
        Me.lblNominal.Text = "Nominal"
        '
        'txtFlowRateNom
        '
        Me.txtFlowRateNom.Location = New System.Drawing.Point(176, 48)
        Me.txtFlowRateNom.Name = "txtFlowRateNom"
        Me.txtFlowRateNom.Size = New System.Drawing.Size(72, 20)
        Me.txtFlowRateNom.TabIndex = 1
        Me.txtFlowRateNom.Text = ""
        '
        'txtFlowRateMin
        '
        Me.txtFlowRateMin.Location = New System.Drawing.Point(96, 48)
        Me.txtFlowRateMin.Name = "txtFlowRateMin"
        Me.txtFlowRateMin.Size = New System.Drawing.Size(72, 20)
        Me.txtFlowRateMin.TabIndex = 0
        Me.txtFlowRateMin.Text = ""
        '
        'lblMinimum
        '
        Me.lblMinimum.AutoSize = True
        Me.lblMinimum.Location = New System.Drawing.Point(96, 24)
        Me.lblMinimum.Name = "lblMinimum"
        Me.lblMinimum.TabIndex = 15
        Me.lblMinimum.Text = "Minimum"
        '
        'lblFlowRate
        '
        Me.lblFlowRate.AutoSize = True
        Me.lblFlowRate.Location = New System.Drawing.Point(16, 50)
        Me.lblFlowRate.Name = "lblFlowRate"
        Me.lblFlowRate.TabIndex = 14
        Me.lblFlowRate.Text = "Flow Rate"
        '
        'sbStatus
        '
        Me.sbStatus.Location = New System.Drawing.Point(0, 419)
        Me.sbStatus.Name = "sbStatus"
        Me.sbStatus.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbpHelp, Me.sbpWarnings, Me.sbpDate})
        Me.sbStatus.ShowPanels = True
        Me.sbStatus.Size = New System.Drawing.Size(656, 22)
        Me.sbStatus.TabIndex = 14
        '
        'sbpHelp
        '
        Me.sbpHelp.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        '
        'sbpWarnings
        '
        Me.sbpWarnings.Width = 250
        '
        'sbpDate
        '
        Me.sbpDate.Width = 80
        '
        'OleDbDaPipes
        '
        Me.OleDbDaPipes.SelectCommand = Me.OleDbSelectCommand1
        Me.OleDbSelectCommand1.Connection = Me.oledbConnPipes
    End Sub

    ''' <summary>
    ''' The unit, fluid, defaults and application adapters. Their callers set the select text,
    ''' except UpdateApplicationTable, which fills and inserts through OleDbDaApplication's own.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeLookupAndApplicationAdapters()
        Me.OleDbDaUnits.SelectCommand = Me.OleDbSelectCommand2
        Me.OleDbSelectCommand2.Connection = Me.OleDbConUnits
        Me.OleDbDaFluids.SelectCommand = Me.OleDbSelectCommand3
        Me.OleDbSelectCommand3.Connection = Me.OleDbConFluid
        Me.OleDbDaDefaults.SelectCommand = Me.OleDbSelectCommand4
        Me.OleDbSelectCommand4.Connection = Me.OleDbConDefaults
        '
        'OleDbDaApplication
        '
        Me.OleDbDaApplication.InsertCommand = Me.OleDbInsertCommand6
        Me.OleDbDaApplication.SelectCommand = Me.OleDbSelectCommand6
        Me.OleDbDaApplication.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Application")})
        '
        'OleDbInsertCommand6
        '
        Me.OleDbInsertCommand6.CommandText = "INSERT INTO Application(Title, CreationDate, FluidType, Fluid, PipeType, Customer" & _
        "Id, CustomerName) VALUES (?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand6.Connection = Me.OleDbConNewAppUpdate
        Me.OleDbInsertCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("Title", System.Data.OleDb.OleDbType.VarWChar, 50, "Title"))
        Me.OleDbInsertCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("CreationDate", System.Data.OleDb.OleDbType.[Date], 0, "CreationDate"))
        Me.OleDbInsertCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("FluidType", System.Data.OleDb.OleDbType.VarWChar, 50, "FluidType"))
        Me.OleDbInsertCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("Fluid", System.Data.OleDb.OleDbType.VarWChar, 50, "Fluid"))
        Me.OleDbInsertCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("PipeType", System.Data.OleDb.OleDbType.VarWChar, 50, "PipeType"))
        Me.OleDbInsertCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("CustomerId", System.Data.OleDb.OleDbType.[Integer], 0, "CustomerId"))
        Me.OleDbInsertCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("CustomerName", System.Data.OleDb.OleDbType.VarWChar, 50, "CustomerName"))
        '
        'OleDbSelectCommand6
        '
        Me.OleDbSelectCommand6.CommandText = "SELECT [Index], Title, CreationDate, FluidType, Fluid, PipeType, CustomerId, Cust" & _
        "omerName FROM Application"
        Me.OleDbSelectCommand6.Connection = Me.OleDbConNewAppUpdate
        '
        'OleDbDaOtherLiquids
        '
        Me.OleDbDaOtherLiquids.DeleteCommand = Me.OleDbDeleteCommand8
        Me.OleDbDaOtherLiquids.InsertCommand = Me.OleDbInsertCommand8
        Me.OleDbDaOtherLiquids.SelectCommand = Me.OleDbSelectCommand8
    End Sub

    ''' <summary>
    ''' Finishes the process-parameter commands, then the saved-application readers, the meter
    ''' adapter, the sized-meters group and grid, the other-gas and accessory adapters and the
    ''' customer button.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeSizedMetersAndAdapters()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmApplication))
        Me.OleDbDeleteCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Minimum1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Minimum", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Nominal", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Nominal", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Nominal1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Nominal", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Unit0", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Unit0", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Unit01", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Unit0", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Unit1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Unit1", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Unit11", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Unit1", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertCommand10
        '
        Me.OleDbInsertCommand10.CommandText = "INSERT INTO ProcessParams(AppIndex, Maximum, Minimum, Nominal, Unit0, Unit1) VALU" & _
        "ES (?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand10.Connection = Me.OleDbConNewApps
        Me.OleDbInsertCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("AppIndex", System.Data.OleDb.OleDbType.[Integer], 0, "AppIndex"))
        Me.OleDbInsertCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Maximum", System.Data.OleDb.OleDbType.[Double], 0, "Maximum"))
        Me.OleDbInsertCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Minimum", System.Data.OleDb.OleDbType.[Double], 0, "Minimum"))
        Me.OleDbInsertCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Nominal", System.Data.OleDb.OleDbType.[Double], 0, "Nominal"))
        Me.OleDbInsertCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Unit0", System.Data.OleDb.OleDbType.VarWChar, 50, "Unit0"))
        Me.OleDbInsertCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Unit1", System.Data.OleDb.OleDbType.VarWChar, 50, "Unit1"))
        '
        'OleDbSelectCommand10
        '
        Me.OleDbSelectCommand10.CommandText = "SELECT AppIndex, Maximum, Minimum, Nominal, Unit0, Unit1 FROM ProcessParams"
        Me.OleDbSelectCommand10.Connection = Me.OleDbConNewApps
        '
        'OleDbDaNewApps
        '
        Me.OleDbDaNewApps.SelectCommand = Me.OleDbSelectCommand5
        Me.OleDbSelectCommand5.Connection = Me.OleDbConNewApps
        '
        'OleDbDaMeters
        '
        Me.OleDbDaMeters.SelectCommand = Me.OleDbSelectCommand12
        Me.OleDbSelectCommand12.Connection = Me.OleDbConMeters
        '
        'gbSizedMeters
        '
        Me.gbSizedMeters.Controls.Add(Me.fgSizedMeters)
        Me.gbSizedMeters.Location = New System.Drawing.Point(8, 184)
        Me.gbSizedMeters.Name = "gbSizedMeters"
        Me.gbSizedMeters.Size = New System.Drawing.Size(536, 208)
        Me.gbSizedMeters.TabIndex = 15
        Me.gbSizedMeters.TabStop = False
        Me.gbSizedMeters.Text = "Sized Meters"
        '
        'fgSizedMeters
        '
        Me.fgSizedMeters.Location = New System.Drawing.Point(10, 20)
        Me.fgSizedMeters.Name = "fgSizedMeters"
        Me.fgSizedMeters.Size = New System.Drawing.Size(516, 178)
        Me.fgSizedMeters.TabIndex = 0
        '
        'OleDbDaOtherGas
        '
        Me.OleDbDaOtherGas.InsertCommand = Me.OleDbInsertCommand7
        Me.OleDbDaOtherGas.SelectCommand = Me.OleDbSelectCommand7
        Me.OleDbDaOtherGas.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "OtherGas")})
        '
        'OleDbInsertCommand7
        '
        Me.OleDbInsertCommand7.CommandText = "INSERT INTO OtherGas(AppIndex, Gs, Name, Viscosity, ViscosityUnit, Z) VALUES (?, " & _
        "?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand7.Connection = Me.OleDbConNewAppUpdate
        Me.OleDbInsertCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("AppIndex", System.Data.OleDb.OleDbType.[Integer], 0, "AppIndex"))
        Me.OleDbInsertCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Gs", System.Data.OleDb.OleDbType.[Double], 0, "Gs"))
        Me.OleDbInsertCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Name", System.Data.OleDb.OleDbType.VarWChar, 50, "Name"))
        Me.OleDbInsertCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Viscosity", System.Data.OleDb.OleDbType.[Double], 0, "Viscosity"))
        Me.OleDbInsertCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("ViscosityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "ViscosityUnit"))
        Me.OleDbInsertCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Z", System.Data.OleDb.OleDbType.[Double], 0, "Z"))
        '
        'OleDbSelectCommand7
        '
        Me.OleDbSelectCommand7.CommandText = "SELECT AppIndex, Gs, [Index], Name, Viscosity, ViscosityUnit, Z FROM OtherGas"
        Me.OleDbSelectCommand7.Connection = Me.OleDbConNewAppUpdate
        '
        'OleDbDaAccessories
        '
        Me.OleDbDaAccessories.InsertCommand = Me.OleDbInsertCommand14
        Me.OleDbDaAccessories.SelectCommand = Me.OleDbSelectCommand14
        Me.OleDbDaAccessories.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Accessories")})
        '
        'OleDbInsertCommand14
        '
        Me.OleDbInsertCommand14.CommandText = "INSERT INTO Accessories(Description, MeterIndex, OrderCode, Qty) VALUES (?, ?, ?, ?)"
        Me.OleDbInsertCommand14.Connection = Me.OleDbConNewAppUpdate
        Me.OleDbInsertCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 50, "Description"))
        Me.OleDbInsertCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("MeterIndex", System.Data.OleDb.OleDbType.[Integer], 0, "MeterIndex"))
        Me.OleDbInsertCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("OrderCode", System.Data.OleDb.OleDbType.VarWChar, 50, "OrderCode"))
        Me.OleDbInsertCommand14.Parameters.Add(New System.Data.OleDb.OleDbParameter("Qty", System.Data.OleDb.OleDbType.SmallInt, 0, "Qty"))
        '
        'OleDbSelectCommand14
        '
        Me.OleDbSelectCommand14.CommandText = "SELECT AccessoryIndex, Description, MeterIndex, OrderCode, Qty FROM Accessories"
        Me.OleDbSelectCommand14.Connection = Me.OleDbConNewAppUpdate
        '
        'btnCustomer
        '
        Me.btnCustomer.Image = CType(resources.GetObject("btnCustomer.Image"), System.Drawing.Image)
        Me.btnCustomer.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCustomer.Location = New System.Drawing.Point(440, 32)
        Me.btnCustomer.Name = "btnCustomer"
        Me.btnCustomer.Size = New System.Drawing.Size(96, 56)
        Me.btnCustomer.TabIndex = 11
        Me.btnCustomer.Text = "Customer"
    End Sub

End Class
