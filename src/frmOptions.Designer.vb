Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tpDefaultUnits = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboDensity = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboViscosity = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboPressureDrop = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboVelocityLength = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboVelocityTime = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tpStandardConditions = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtStandardTemperature = New System.Windows.Forms.TextBox
        Me.cboStandardTemperature = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtStandardPressure = New System.Windows.Forms.TextBox
        Me.cboStandardPressure = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.btnStandardDefault = New System.Windows.Forms.Button
        Me.tpNormalConditions = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtNormalTemperature = New System.Windows.Forms.TextBox
        Me.cboNormalTemperature = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtNormalPressure = New System.Windows.Forms.TextBox
        Me.cboNormalPressure = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.btnNormalDefaults = New System.Windows.Forms.Button
        Me.tpBarometricPressure = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtAveragePressure = New System.Windows.Forms.TextBox
        Me.cboAveragePressure = New System.Windows.Forms.ComboBox
        Me.btnAvgPressureDefaults = New System.Windows.Forms.Button
        Me.tpDisplayedDigits = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboDigitsType = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboDigitsFormat = New System.Windows.Forms.ComboBox
        Me.btnUnitsFormatHelp = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.OleDbConUnits = New System.Data.OleDb.OleDbConnection
        Me.OleDbDaUnits = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConDefaults = New System.Data.OleDb.OleDbConnection
        Me.OleDbDaDefaults = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand2 = New System.Data.OleDb.OleDbCommand
        Me.TabControl1.SuspendLayout()
        Me.tpDefaultUnits.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tpStandardConditions.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.tpNormalConditions.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tpBarometricPressure.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tpDisplayedDigits.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpDefaultUnits)
        Me.TabControl1.Controls.Add(Me.tpStandardConditions)
        Me.TabControl1.Controls.Add(Me.tpNormalConditions)
        Me.TabControl1.Controls.Add(Me.tpBarometricPressure)
        Me.TabControl1.Controls.Add(Me.tpDisplayedDigits)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(408, 240)
        Me.TabControl1.TabIndex = 0
        '
        'tpDefaultUnits
        '
        Me.tpDefaultUnits.Controls.Add(Me.GroupBox1)
        Me.tpDefaultUnits.Location = New System.Drawing.Point(4, 22)
        Me.tpDefaultUnits.Name = "tpDefaultUnits"
        Me.tpDefaultUnits.Size = New System.Drawing.Size(400, 214)
        Me.tpDefaultUnits.TabIndex = 0
        Me.tpDefaultUnits.Text = "Default Units"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboDensity)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cboViscosity)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cboPressureDrop)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cboVelocityLength)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cboVelocityTime)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(384, 192)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Output Units"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Density:"
        '
        'cboDensity
        '
        Me.cboDensity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDensity.Location = New System.Drawing.Point(120, 24)
        Me.cboDensity.Name = "cboDensity"
        Me.cboDensity.Size = New System.Drawing.Size(112, 21)
        Me.cboDensity.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Viscosity:"
        '
        'cboViscosity
        '
        Me.cboViscosity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboViscosity.Location = New System.Drawing.Point(120, 56)
        Me.cboViscosity.Name = "cboViscosity"
        Me.cboViscosity.Size = New System.Drawing.Size(112, 21)
        Me.cboViscosity.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Pressure Drop:"
        '
        'cboPressureDrop
        '
        Me.cboPressureDrop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPressureDrop.Location = New System.Drawing.Point(120, 88)
        Me.cboPressureDrop.Name = "cboPressureDrop"
        Me.cboPressureDrop.Size = New System.Drawing.Size(112, 21)
        Me.cboPressureDrop.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 124)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Velocity:"
        '
        'cboVelocityLength
        '
        Me.cboVelocityLength.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVelocityLength.Location = New System.Drawing.Point(120, 120)
        Me.cboVelocityLength.Name = "cboVelocityLength"
        Me.cboVelocityLength.Size = New System.Drawing.Size(80, 21)
        Me.cboVelocityLength.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(204, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(12, 20)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "/"
        '
        'cboVelocityTime
        '
        Me.cboVelocityTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVelocityTime.Location = New System.Drawing.Point(220, 120)
        Me.cboVelocityTime.Name = "cboVelocityTime"
        Me.cboVelocityTime.Size = New System.Drawing.Size(80, 21)
        Me.cboVelocityTime.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 156)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(352, 24)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "The calculated density, viscosity, velocity and pressure drop are shown in these units."
        '
        'tpStandardConditions
        '
        Me.tpStandardConditions.Controls.Add(Me.GroupBox3)
        Me.tpStandardConditions.Location = New System.Drawing.Point(4, 22)
        Me.tpStandardConditions.Name = "tpStandardConditions"
        Me.tpStandardConditions.Size = New System.Drawing.Size(400, 214)
        Me.tpStandardConditions.TabIndex = 1
        Me.tpStandardConditions.Text = "Standard Conditions"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txtStandardTemperature)
        Me.GroupBox3.Controls.Add(Me.cboStandardTemperature)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtStandardPressure)
        Me.GroupBox3.Controls.Add(Me.cboStandardPressure)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.btnStandardDefault)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(384, 192)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Standard Conditions"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(16, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Temperature:"
        '
        'txtStandardTemperature
        '
        Me.txtStandardTemperature.Location = New System.Drawing.Point(120, 24)
        Me.txtStandardTemperature.Name = "txtStandardTemperature"
        Me.txtStandardTemperature.Size = New System.Drawing.Size(96, 20)
        Me.txtStandardTemperature.TabIndex = 1
        Me.txtStandardTemperature.Text = ""
        '
        'cboStandardTemperature
        '
        Me.cboStandardTemperature.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStandardTemperature.Location = New System.Drawing.Point(224, 24)
        Me.cboStandardTemperature.Name = "cboStandardTemperature"
        Me.cboStandardTemperature.Size = New System.Drawing.Size(80, 21)
        Me.cboStandardTemperature.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(16, 60)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 20)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Pressure:"
        '
        'txtStandardPressure
        '
        Me.txtStandardPressure.Location = New System.Drawing.Point(120, 56)
        Me.txtStandardPressure.Name = "txtStandardPressure"
        Me.txtStandardPressure.Size = New System.Drawing.Size(96, 20)
        Me.txtStandardPressure.TabIndex = 4
        Me.txtStandardPressure.Text = ""
        '
        'cboStandardPressure
        '
        Me.cboStandardPressure.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStandardPressure.Location = New System.Drawing.Point(224, 56)
        Me.cboStandardPressure.Name = "cboStandardPressure"
        Me.cboStandardPressure.Size = New System.Drawing.Size(80, 21)
        Me.cboStandardPressure.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(312, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 20)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Absolute"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(16, 92)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(352, 32)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Standard flow rates are referred to these conditions."
        '
        'btnStandardDefault
        '
        Me.btnStandardDefault.CausesValidation = False
        Me.btnStandardDefault.Location = New System.Drawing.Point(16, 152)
        Me.btnStandardDefault.Name = "btnStandardDefault"
        Me.btnStandardDefault.TabIndex = 8
        Me.btnStandardDefault.Text = "Defaults"
        '
        'tpNormalConditions
        '
        Me.tpNormalConditions.Controls.Add(Me.GroupBox4)
        Me.tpNormalConditions.Location = New System.Drawing.Point(4, 22)
        Me.tpNormalConditions.Name = "tpNormalConditions"
        Me.tpNormalConditions.Size = New System.Drawing.Size(400, 214)
        Me.tpNormalConditions.TabIndex = 2
        Me.tpNormalConditions.Text = "Normal Conditions"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.txtNormalTemperature)
        Me.GroupBox4.Controls.Add(Me.cboNormalTemperature)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.txtNormalPressure)
        Me.GroupBox4.Controls.Add(Me.cboNormalPressure)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.btnNormalDefaults)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(384, 192)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Normal Conditions"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(16, 28)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(96, 20)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Temperature:"
        '
        'txtNormalTemperature
        '
        Me.txtNormalTemperature.Location = New System.Drawing.Point(120, 24)
        Me.txtNormalTemperature.Name = "txtNormalTemperature"
        Me.txtNormalTemperature.Size = New System.Drawing.Size(96, 20)
        Me.txtNormalTemperature.TabIndex = 1
        Me.txtNormalTemperature.Text = ""
        '
        'cboNormalTemperature
        '
        Me.cboNormalTemperature.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNormalTemperature.Location = New System.Drawing.Point(224, 24)
        Me.cboNormalTemperature.Name = "cboNormalTemperature"
        Me.cboNormalTemperature.Size = New System.Drawing.Size(80, 21)
        Me.cboNormalTemperature.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(16, 60)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(96, 20)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Pressure:"
        '
        'txtNormalPressure
        '
        Me.txtNormalPressure.Location = New System.Drawing.Point(120, 56)
        Me.txtNormalPressure.Name = "txtNormalPressure"
        Me.txtNormalPressure.Size = New System.Drawing.Size(96, 20)
        Me.txtNormalPressure.TabIndex = 4
        Me.txtNormalPressure.Text = ""
        '
        'cboNormalPressure
        '
        Me.cboNormalPressure.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNormalPressure.Location = New System.Drawing.Point(224, 56)
        Me.cboNormalPressure.Name = "cboNormalPressure"
        Me.cboNormalPressure.Size = New System.Drawing.Size(80, 21)
        Me.cboNormalPressure.TabIndex = 5
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(312, 60)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 20)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "Absolute"
        '
        'btnNormalDefaults
        '
        Me.btnNormalDefaults.CausesValidation = False
        Me.btnNormalDefaults.Location = New System.Drawing.Point(16, 152)
        Me.btnNormalDefaults.Name = "btnNormalDefaults"
        Me.btnNormalDefaults.TabIndex = 7
        Me.btnNormalDefaults.Text = "Defaults"
        '
        'tpBarometricPressure
        '
        Me.tpBarometricPressure.Controls.Add(Me.GroupBox5)
        Me.tpBarometricPressure.Location = New System.Drawing.Point(4, 22)
        Me.tpBarometricPressure.Name = "tpBarometricPressure"
        Me.tpBarometricPressure.Size = New System.Drawing.Size(400, 214)
        Me.tpBarometricPressure.TabIndex = 3
        Me.tpBarometricPressure.Text = "Barometric Pressure"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.txtAveragePressure)
        Me.GroupBox5.Controls.Add(Me.cboAveragePressure)
        Me.GroupBox5.Controls.Add(Me.btnAvgPressureDefaults)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(384, 192)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Barometric Pressure"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(16, 28)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 20)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Average:"
        '
        'txtAveragePressure
        '
        Me.txtAveragePressure.Location = New System.Drawing.Point(120, 24)
        Me.txtAveragePressure.Name = "txtAveragePressure"
        Me.txtAveragePressure.Size = New System.Drawing.Size(96, 20)
        Me.txtAveragePressure.TabIndex = 1
        Me.txtAveragePressure.Text = ""
        '
        'cboAveragePressure
        '
        Me.cboAveragePressure.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAveragePressure.Location = New System.Drawing.Point(224, 24)
        Me.cboAveragePressure.Name = "cboAveragePressure"
        Me.cboAveragePressure.Size = New System.Drawing.Size(80, 21)
        Me.cboAveragePressure.TabIndex = 2
        '
        'btnAvgPressureDefaults
        '
        Me.btnAvgPressureDefaults.CausesValidation = False
        Me.btnAvgPressureDefaults.Location = New System.Drawing.Point(16, 152)
        Me.btnAvgPressureDefaults.Name = "btnAvgPressureDefaults"
        Me.btnAvgPressureDefaults.TabIndex = 3
        Me.btnAvgPressureDefaults.Text = "Defaults"
        '
        'tpDisplayedDigits
        '
        Me.tpDisplayedDigits.Controls.Add(Me.GroupBox2)
        Me.tpDisplayedDigits.Location = New System.Drawing.Point(4, 22)
        Me.tpDisplayedDigits.Name = "tpDisplayedDigits"
        Me.tpDisplayedDigits.Size = New System.Drawing.Size(400, 214)
        Me.tpDisplayedDigits.TabIndex = 4
        Me.tpDisplayedDigits.Text = "Displayed Digits"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.cboDigitsType)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.cboDigitsFormat)
        Me.GroupBox2.Controls.Add(Me.btnUnitsFormatHelp)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(384, 192)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Displayed Digits"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 20)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Type:"
        '
        'cboDigitsType
        '
        Me.cboDigitsType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDigitsType.Location = New System.Drawing.Point(120, 24)
        Me.cboDigitsType.Name = "cboDigitsType"
        Me.cboDigitsType.Size = New System.Drawing.Size(144, 21)
        Me.cboDigitsType.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 20)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Format:"
        '
        'cboDigitsFormat
        '
        Me.cboDigitsFormat.Items.AddRange(New Object() {"0", "0.0", "0.00", "0.000", "#,##0", "#,##0.00"})
        Me.cboDigitsFormat.Location = New System.Drawing.Point(120, 56)
        Me.cboDigitsFormat.Name = "cboDigitsFormat"
        Me.cboDigitsFormat.Size = New System.Drawing.Size(144, 21)
        Me.cboDigitsFormat.TabIndex = 3
        '
        'btnUnitsFormatHelp
        '
        Me.btnUnitsFormatHelp.Location = New System.Drawing.Point(272, 56)
        Me.btnUnitsFormatHelp.Name = "btnUnitsFormatHelp"
        Me.btnUnitsFormatHelp.Size = New System.Drawing.Size(24, 21)
        Me.btnUnitsFormatHelp.TabIndex = 4
        Me.btnUnitsFormatHelp.Text = "?"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(352, 32)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "0 shows a digit always, # only when needed; a comma groups thousands, a point sets the decimals."
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(104, 256)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.Location = New System.Drawing.Point(184, 256)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(264, 256)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.TabIndex = 3
        Me.btnApply.Text = "Apply"
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(344, 256)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.TabIndex = 4
        Me.btnHelp.Text = "Help"
        '
        'OleDbConUnits
        '
        Me.OleDbConUnits.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & AppDataPath & "DCsizing.mdb"
        '
        'OleDbDaUnits
        '
        Me.OleDbDaUnits.DeleteCommand = Me.OleDbDeleteCommand1
        Me.OleDbDaUnits.InsertCommand = Me.OleDbInsertCommand1
        Me.OleDbDaUnits.SelectCommand = Me.OleDbSelectCommand1
        Me.OleDbDaUnits.UpdateCommand = Me.OleDbUpdateCommand1
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConUnits
        Me.OleDbInsertCommand1.Connection = Me.OleDbConUnits
        Me.OleDbSelectCommand1.CommandText = "SELECT density.* FROM density"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConUnits
        Me.OleDbUpdateCommand1.Connection = Me.OleDbConUnits
        '
        'OleDbConDefaults
        '
        Me.OleDbConDefaults.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & AppDataPath & "DCsizing.mdb"
        '
        'OleDbDaDefaults
        '
        Me.OleDbDaDefaults.DeleteCommand = Me.OleDbDeleteCommand2
        Me.OleDbDaDefaults.InsertCommand = Me.OleDbInsertCommand2
        Me.OleDbDaDefaults.SelectCommand = Me.OleDbSelectCommand2
        Me.OleDbDaDefaults.UpdateCommand = Me.OleDbUpdateCommand2
        Me.OleDbDeleteCommand2.Connection = Me.OleDbConDefaults
        Me.OleDbInsertCommand2.Connection = Me.OleDbConDefaults
        Me.OleDbSelectCommand2.CommandText = "SELECT defaults.* FROM defaults"
        Me.OleDbSelectCommand2.Connection = Me.OleDbConDefaults
        '
        'OleDbUpdateCommand2
        '
        ' The defaults table holds one row, so the update needs no key.
        Me.OleDbUpdateCommand2.CommandText = "UPDATE defaults SET OutputDensity = ?, OutputViscosity = ?, OutputVelocityLength" & _
        " = ?, OutputVelocityTime = ?, OutputPressureDrop = ?, DisplayedDigitsType = ?, F" & _
        "lowRateDisplayDigitsFormat = ?, LengthDisplayDigitsFormat = ?, MassDisplayDigits" & _
        "Format = ?, PressureDisplayDigitsFormat = ?, TemperatureDisplayDigitsFormat = ?," & _
        " VolumeDisplayDigitsFormat = ?, AreaDisplayDigitsFormat = ?, DensityDisplayDigit" & _
        "sFormat = ?, VelocityDisplayDigitsFormat = ?, ViscosityDisplayDigitsFormat = ?, " & _
        "UnitlessDisplayDigitsFormat = ?, PercentageDisplayDigitsFormat = ?, StandConTemp" & _
        "Value = ?, StandConTempUnit = ?, StandConPressValue = ?, StandConPressUnit = ?, " & _
        "NormConTempValue = ?, NormConTempUnit = ?, NormConPressValue = ?, NormConPressUn" & _
        "it = ?, BaroPressValue = ?, BaroPressUnit = ?"
        Me.OleDbUpdateCommand2.Connection = Me.OleDbConDefaults
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("OutputDensity", System.Data.OleDb.OleDbType.VarWChar, 50, "OutputDensity"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("OutputViscosity", System.Data.OleDb.OleDbType.VarWChar, 50, "OutputViscosity"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("OutputVelocityLength", System.Data.OleDb.OleDbType.VarWChar, 50, "OutputVelocityLength"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("OutputVelocityTime", System.Data.OleDb.OleDbType.VarWChar, 50, "OutputVelocityTime"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("OutputPressureDrop", System.Data.OleDb.OleDbType.VarWChar, 50, "OutputPressureDrop"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("DisplayedDigitsType", System.Data.OleDb.OleDbType.VarWChar, 50, "DisplayedDigitsType"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("FlowRateDisplayDigitsFormat", System.Data.OleDb.OleDbType.VarWChar, 50, "FlowRateDisplayDigitsFormat"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("LengthDisplayDigitsFormat", System.Data.OleDb.OleDbType.VarWChar, 50, "LengthDisplayDigitsFormat"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("MassDisplayDigitsFormat", System.Data.OleDb.OleDbType.VarWChar, 50, "MassDisplayDigitsFormat"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("PressureDisplayDigitsFormat", System.Data.OleDb.OleDbType.VarWChar, 50, "PressureDisplayDigitsFormat"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("TemperatureDisplayDigitsFormat", System.Data.OleDb.OleDbType.VarWChar, 50, "TemperatureDisplayDigitsFormat"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("VolumeDisplayDigitsFormat", System.Data.OleDb.OleDbType.VarWChar, 50, "VolumeDisplayDigitsFormat"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("AreaDisplayDigitsFormat", System.Data.OleDb.OleDbType.VarWChar, 50, "AreaDisplayDigitsFormat"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("DensityDisplayDigitsFormat", System.Data.OleDb.OleDbType.VarWChar, 50, "DensityDisplayDigitsFormat"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("VelocityDisplayDigitsFormat", System.Data.OleDb.OleDbType.VarWChar, 50, "VelocityDisplayDigitsFormat"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("ViscosityDisplayDigitsFormat", System.Data.OleDb.OleDbType.VarWChar, 50, "ViscosityDisplayDigitsFormat"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("UnitlessDisplayDigitsFormat", System.Data.OleDb.OleDbType.VarWChar, 50, "UnitlessDisplayDigitsFormat"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("PercentageDisplayDigitsFormat", System.Data.OleDb.OleDbType.VarWChar, 50, "PercentageDisplayDigitsFormat"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("StandConTempValue", System.Data.OleDb.OleDbType.[Double], 0, "StandConTempValue"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("StandConTempUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "StandConTempUnit"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("StandConPressValue", System.Data.OleDb.OleDbType.[Double], 0, "StandConPressValue"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("StandConPressUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "StandConPressUnit"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("NormConTempValue", System.Data.OleDb.OleDbType.[Double], 0, "NormConTempValue"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("NormConTempUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "NormConTempUnit"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("NormConPressValue", System.Data.OleDb.OleDbType.[Double], 0, "NormConPressValue"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("NormConPressUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "NormConPressUnit"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("BaroPressValue", System.Data.OleDb.OleDbType.[Double], 0, "BaroPressValue"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("BaroPressUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "BaroPressUnit"))
        '
        'frmOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(424, 288)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnHelp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.TabControl1.ResumeLayout(False)
        Me.tpDefaultUnits.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.tpStandardConditions.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.tpNormalConditions.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.tpBarometricPressure.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.tpDisplayedDigits.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
