Partial Class frmApplication
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmApplication))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuNew = New System.Windows.Forms.MenuItem
        Me.mnuOpen = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.mnuSaveFile = New System.Windows.Forms.MenuItem
        Me.MenuItem22 = New System.Windows.Forms.MenuItem
        Me.mnuDatabaseLoad = New System.Windows.Forms.MenuItem
        Me.mnuDatabaseStore = New System.Windows.Forms.MenuItem
        Me.mnuNewRecord = New System.Windows.Forms.MenuItem
        Me.MenuItem23 = New System.Windows.Forms.MenuItem
        Me.mnuPrint = New System.Windows.Forms.MenuItem
        Me.mnuPrintPreview = New System.Windows.Forms.MenuItem
        Me.MenuItem24 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuCut = New System.Windows.Forms.MenuItem
        Me.mnuCopy = New System.Windows.Forms.MenuItem
        Me.mnuPaste = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuSizeMeters = New System.Windows.Forms.MenuItem
        Me.MenuItem25 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.mnuAddOtherGas = New System.Windows.Forms.MenuItem
        Me.mnuAddOtherLiquid = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.mnuAddCustomer = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.mnuDeleteApplication = New System.Windows.Forms.MenuItem
        Me.mnuDeleteCustomer = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.mnuDeleteUserGas = New System.Windows.Forms.MenuItem
        Me.DeleteUserLiquid = New System.Windows.Forms.MenuItem
        Me.MenuItem26 = New System.Windows.Forms.MenuItem
        Me.mnuOptions = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuChangeUnits = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem29 = New System.Windows.Forms.MenuItem
        Me.mnuQuote_email = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.mnuPrintHeader = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mnuSizingHelp = New System.Windows.Forms.MenuItem
        Me.MenuItem28 = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.tbNew = New System.Windows.Forms.ToolBarButton
        Me.tbOpen = New System.Windows.Forms.ToolBarButton
        Me.tbSave = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.tbDatabaseLoad = New System.Windows.Forms.ToolBarButton
        Me.tbSaveToDatabase = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.tbCut = New System.Windows.Forms.ToolBarButton
        Me.tbCopy = New System.Windows.Forms.ToolBarButton
        Me.tbPaste = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.tbAddFluid = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.tbSpecifyMeter = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.tbHelp = New System.Windows.Forms.ToolBarButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblApplicationName = New System.Windows.Forms.Label
        Me.txtApplicationName = New System.Windows.Forms.TextBox
        Me.lblFluid = New System.Windows.Forms.Label
        Me.cboFluidType = New System.Windows.Forms.ComboBox
        Me.cboFluid = New System.Windows.Forms.ComboBox
        Me.btnAddEditFluid = New System.Windows.Forms.Button
        Me.btnSizeMeters = New System.Windows.Forms.Button
        Me.btnDatabaseLoad = New System.Windows.Forms.Button
        Me.btnDatabaseStore = New System.Windows.Forms.Button
        Me.btnSpecifyMeter = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.gbPipingConfiguration = New System.Windows.Forms.GroupBox
        Me.txtOtherInsideDiameter = New System.Windows.Forms.TextBox
        Me.txtOtherOutsideDia = New System.Windows.Forms.TextBox
        Me.txtOtherWallThickness = New System.Windows.Forms.TextBox
        Me.cboDIN_Number = New System.Windows.Forms.ComboBox
        Me.lblInsideDiameter = New System.Windows.Forms.Label
        Me.txtInsideDiameter = New System.Windows.Forms.TextBox
        Me.cboPipeUnit = New System.Windows.Forms.ComboBox
        Me.lblPipeUnit = New System.Windows.Forms.Label
        Me.cboPipeSchedule = New System.Windows.Forms.ComboBox
        Me.lblSchedule = New System.Windows.Forms.Label
        Me.cboPipeOD = New System.Windows.Forms.ComboBox
        Me.lblPipeOD = New System.Windows.Forms.Label
        Me.cboTypeOfPipe = New System.Windows.Forms.ComboBox
        Me.lblTypeOfPipe = New System.Windows.Forms.Label
        Me.gbProcessConditions = New System.Windows.Forms.GroupBox
        Me.btnClearPressure = New System.Windows.Forms.Button
        Me.btnClearTemperature = New System.Windows.Forms.Button
        Me.btnClearFlowRate = New System.Windows.Forms.Button
        Me.lblPipeVelocityUnits = New System.Windows.Forms.Label
        Me.lblPipeVelocityMax = New System.Windows.Forms.Label
        Me.lblPipeVelocityNom = New System.Windows.Forms.Label
        Me.lblPipeVelocityMin = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblViscosityUnits = New System.Windows.Forms.Label
        Me.lblDensityUnits = New System.Windows.Forms.Label
        Me.lblViscosityMax = New System.Windows.Forms.Label
        Me.lblViscosityNom = New System.Windows.Forms.Label
        Me.lblViscosityMin = New System.Windows.Forms.Label
        Me.lblViscosity = New System.Windows.Forms.Label
        Me.lblDensityMax = New System.Windows.Forms.Label
        Me.lblDensityNom = New System.Windows.Forms.Label
        Me.lblDensityMin = New System.Windows.Forms.Label
        Me.lblDensity = New System.Windows.Forms.Label
        Me.cboAbsoluteGuage = New System.Windows.Forms.ComboBox
        Me.cboPressureUnit = New System.Windows.Forms.ComboBox
        Me.txtPressureMax = New System.Windows.Forms.TextBox
        Me.txtPressureNom = New System.Windows.Forms.TextBox
        Me.txtPressureMin = New System.Windows.Forms.TextBox
        Me.lblPressure = New System.Windows.Forms.Label
        Me.cboTemperatureUnits = New System.Windows.Forms.ComboBox
        Me.txtTemperatureMax = New System.Windows.Forms.TextBox
        Me.txtTemperatureNom = New System.Windows.Forms.TextBox
        Me.txtTemperatureMin = New System.Windows.Forms.TextBox
        Me.lblTemperature = New System.Windows.Forms.Label
        Me.lblUnits = New System.Windows.Forms.Label
        Me.cboFlowRateTime = New System.Windows.Forms.ComboBox
        Me.cboFlowRateUnit = New System.Windows.Forms.ComboBox
        Me.lblMaximum = New System.Windows.Forms.Label
        Me.txtFlowRateMax = New System.Windows.Forms.TextBox
        Me.lblNominal = New System.Windows.Forms.Label
        Me.txtFlowRateNom = New System.Windows.Forms.TextBox
        Me.txtFlowRateMin = New System.Windows.Forms.TextBox
        Me.lblMinimum = New System.Windows.Forms.Label
        Me.lblFlowRate = New System.Windows.Forms.Label
        Me.sbStatus = New System.Windows.Forms.StatusBar
        Me.sbpHelp = New System.Windows.Forms.StatusBarPanel
        Me.sbpWarnings = New System.Windows.Forms.StatusBarPanel
        Me.sbpDate = New System.Windows.Forms.StatusBarPanel
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.oledbConnPipes = New System.Data.OleDb.OleDbConnection
        Me.OleDbDaPipes = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConUnits = New System.Data.OleDb.OleDbConnection
        Me.OleDbDaUnits = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConFluid = New System.Data.OleDb.OleDbConnection
        Me.OleDbDaFluids = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDaDefaults = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand4 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConDefaults = New System.Data.OleDb.OleDbConnection
        Me.OleDbInsertCommand4 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand4 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand4 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConNewApps = New System.Data.OleDb.OleDbConnection
        Me.OleDbDaApplication = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand6 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConNewAppUpdate = New System.Data.OleDb.OleDbConnection
        Me.OleDbInsertCommand6 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand6 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand6 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDaOtherLiquids = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand8 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand8 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand8 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand8 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDaSpecMeters = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand11 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand11 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand11 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand11 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDaAppPipes = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand5 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand9 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand9 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand5 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDaProcessParams = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand10 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand10 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand10 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand10 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDaNewApps = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbInsertCommand5 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand5 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDaMeters = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand9 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConMeters = New System.Data.OleDb.OleDbConnection
        Me.OleDbInsertCommand12 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand12 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand9 = New System.Data.OleDb.OleDbCommand
        Me.gbSizedMeters = New System.Windows.Forms.GroupBox
        Me.fgSizedMeters = New AxMSHierarchicalFlexGridLib.AxMSHFlexGrid
        Me.OleDbDaOtherGas = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand7 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand7 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand7 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand7 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDaFlangeTest = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand12 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand13 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand13 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand12 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDaAccessories = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand13 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand14 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand14 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand13 = New System.Data.OleDb.OleDbCommand
        Me.btnCustomer = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tmrSplash = New System.Timers.Timer
        Me.OleDbDaLiquifiedGas = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand14 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand15 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand15 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand14 = New System.Data.OleDb.OleDbCommand
        Me.gbPipingConfiguration.SuspendLayout()
        Me.gbProcessConditions.SuspendLayout()
        CType(Me.sbpHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpWarnings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSizedMeters.SuspendLayout()
        CType(Me.fgSizedMeters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tmrSplash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem16, Me.MenuItem6})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNew, Me.mnuOpen, Me.MenuItem21, Me.mnuSaveFile, Me.MenuItem22, Me.mnuDatabaseLoad, Me.mnuDatabaseStore, Me.mnuNewRecord, Me.MenuItem23, Me.mnuPrint, Me.mnuPrintPreview, Me.MenuItem24, Me.mnuExit})
        Me.MenuItem1.Text = "&File"
        '
        'mnuNew
        '
        Me.mnuNew.Index = 0
        Me.mnuNew.Text = "New Application"
        '
        'mnuOpen
        '
        Me.mnuOpen.Index = 1
        Me.mnuOpen.Text = "Open File"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 2
        Me.MenuItem21.Text = "-"
        '
        'mnuSaveFile
        '
        Me.mnuSaveFile.Index = 3
        Me.mnuSaveFile.Text = "Save File"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 4
        Me.MenuItem22.Text = "-"
        '
        'mnuDatabaseLoad
        '
        Me.mnuDatabaseLoad.Index = 5
        Me.mnuDatabaseLoad.Shortcut = System.Windows.Forms.Shortcut.CtrlL
        Me.mnuDatabaseLoad.Text = "Load From Database"
        '
        'mnuDatabaseStore
        '
        Me.mnuDatabaseStore.Enabled = False
        Me.mnuDatabaseStore.Index = 6
        Me.mnuDatabaseStore.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.mnuDatabaseStore.Text = "Store To Database"
        '
        'mnuNewRecord
        '
        Me.mnuNewRecord.Enabled = False
        Me.mnuNewRecord.Index = 7
        Me.mnuNewRecord.Text = "Store As New Record"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 8
        Me.MenuItem23.Text = "-"
        '
        'mnuPrint
        '
        Me.mnuPrint.Enabled = False
        Me.mnuPrint.Index = 9
        Me.mnuPrint.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.mnuPrint.Text = "Print"
        '
        'mnuPrintPreview
        '
        Me.mnuPrintPreview.Enabled = False
        Me.mnuPrintPreview.Index = 10
        Me.mnuPrintPreview.Text = "Print Preview"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 11
        Me.MenuItem24.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 12
        Me.mnuExit.Text = "Exit"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCut, Me.mnuCopy, Me.mnuPaste})
        Me.MenuItem3.Text = "&Edit"
        '
        'mnuCut
        '
        Me.mnuCut.Index = 0
        Me.mnuCut.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.mnuCut.Text = "Cut"
        '
        'mnuCopy
        '
        Me.mnuCopy.Index = 1
        Me.mnuCopy.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.mnuCopy.Text = "Copy"
        '
        'mnuPaste
        '
        Me.mnuPaste.Index = 2
        Me.mnuPaste.Shortcut = System.Windows.Forms.Shortcut.CtrlV
        Me.mnuPaste.Text = "Paste"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSizeMeters, Me.MenuItem25, Me.MenuItem11, Me.MenuItem13, Me.mnuAddCustomer, Me.MenuItem20})
        Me.MenuItem4.Text = "&Application"
        '
        'mnuSizeMeters
        '
        Me.mnuSizeMeters.Enabled = False
        Me.mnuSizeMeters.Index = 0
        Me.mnuSizeMeters.Text = "Size Meters..."
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 1
        Me.MenuItem25.Text = "-"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 2
        Me.MenuItem11.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAddOtherGas, Me.mnuAddOtherLiquid})
        Me.MenuItem11.Text = "Add Fluid"
        '
        'mnuAddOtherGas
        '
        Me.mnuAddOtherGas.Index = 0
        Me.mnuAddOtherGas.Text = "Other Gas..."
        '
        'mnuAddOtherLiquid
        '
        Me.mnuAddOtherLiquid.Index = 1
        Me.mnuAddOtherLiquid.Text = "Other Liquid..."
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 3
        Me.MenuItem13.Text = "-"
        '
        'mnuAddCustomer
        '
        Me.mnuAddCustomer.Index = 4
        Me.mnuAddCustomer.Text = "Add Customer"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 5
        Me.MenuItem20.Text = "-"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem14, Me.MenuItem26, Me.mnuOptions, Me.MenuItem2, Me.mnuChangeUnits, Me.MenuItem8, Me.MenuItem29})
        Me.MenuItem5.Text = "&Tools"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 0
        Me.MenuItem14.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDeleteApplication, Me.mnuDeleteCustomer, Me.MenuItem10})
        Me.MenuItem14.Text = "Database Utilities"
        '
        'mnuDeleteApplication
        '
        Me.mnuDeleteApplication.Index = 0
        Me.mnuDeleteApplication.Text = "Delete Application..."
        '
        'mnuDeleteCustomer
        '
        Me.mnuDeleteCustomer.Index = 1
        Me.mnuDeleteCustomer.Text = "Delete Customer..."
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 2
        Me.MenuItem10.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDeleteUserGas, Me.DeleteUserLiquid})
        Me.MenuItem10.Text = "Delete Fluid"
        '
        'mnuDeleteUserGas
        '
        Me.mnuDeleteUserGas.Index = 0
        Me.mnuDeleteUserGas.Text = "Delete Gas"
        '
        'DeleteUserLiquid
        '
        Me.DeleteUserLiquid.Index = 1
        Me.DeleteUserLiquid.Text = "Delete Liquid"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 1
        Me.MenuItem26.Text = "-"
        '
        'mnuOptions
        '
        Me.mnuOptions.Index = 2
        Me.mnuOptions.Text = "Options..."
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.Text = "-"
        '
        'mnuChangeUnits
        '
        Me.mnuChangeUnits.Index = 4
        Me.mnuChangeUnits.Text = "Change Units..."
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 5
        Me.MenuItem8.Text = "-"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 6
        Me.MenuItem29.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuQuote_email})
        Me.MenuItem29.Text = "Request Quote"
        '
        'mnuQuote_email
        '
        Me.mnuQuote_email.Index = 0
        Me.mnuQuote_email.Text = "email"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 4
        Me.MenuItem16.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPrintHeader})
        Me.MenuItem16.Text = "Settings"
        '
        'mnuPrintHeader
        '
        Me.mnuPrintHeader.Index = 0
        Me.mnuPrintHeader.Text = "Print Header"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 5
        Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSizingHelp, Me.MenuItem28, Me.mnuAbout})
        Me.MenuItem6.Text = "&Help"
        '
        'mnuSizingHelp
        '
        Me.mnuSizingHelp.Index = 0
        Me.mnuSizingHelp.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuSizingHelp.Text = "PelvaFen™ Sizer Help..."
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 1
        Me.MenuItem28.Text = "-"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 2
        Me.mnuAbout.Text = "About"
        '
        'ToolBar1
        '
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.tbNew, Me.tbOpen, Me.tbSave, Me.ToolBarButton2, Me.tbDatabaseLoad, Me.tbSaveToDatabase, Me.ToolBarButton3, Me.tbCut, Me.tbCopy, Me.tbPaste, Me.ToolBarButton4, Me.tbAddFluid, Me.ToolBarButton5, Me.tbSpecifyMeter, Me.ToolBarButton6, Me.tbHelp})
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(656, 28)
        Me.ToolBar1.TabIndex = 0
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbNew
        '
        Me.tbNew.ImageIndex = 2
        Me.tbNew.Tag = "New"
        Me.tbNew.ToolTipText = "New"
        '
        'tbOpen
        '
        Me.tbOpen.ImageIndex = 0
        Me.tbOpen.Tag = "OpenFile"
        Me.tbOpen.ToolTipText = "Open File"
        '
        'tbSave
        '
        Me.tbSave.ImageIndex = 6
        Me.tbSave.Tag = "SaveFile"
        Me.tbSave.ToolTipText = "Save File"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbDatabaseLoad
        '
        Me.tbDatabaseLoad.ImageIndex = 7
        Me.tbDatabaseLoad.Tag = "DatabaseLoad"
        Me.tbDatabaseLoad.ToolTipText = "Database Load"
        '
        'tbSaveToDatabase
        '
        Me.tbSaveToDatabase.ImageIndex = 1
        Me.tbSaveToDatabase.Tag = "DatabaseSave"
        Me.tbSaveToDatabase.ToolTipText = "Database Save"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbCut
        '
        Me.tbCut.Enabled = False
        Me.tbCut.ImageIndex = 4
        Me.tbCut.Tag = "Cut"
        Me.tbCut.ToolTipText = "Cut"
        '
        'tbCopy
        '
        Me.tbCopy.Enabled = False
        Me.tbCopy.ImageIndex = 5
        Me.tbCopy.Tag = "Copy"
        Me.tbCopy.ToolTipText = "Copy"
        '
        'tbPaste
        '
        Me.tbPaste.Enabled = False
        Me.tbPaste.ImageIndex = 3
        Me.tbPaste.Tag = "Paste"
        Me.tbPaste.ToolTipText = "Paste"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbAddFluid
        '
        Me.tbAddFluid.Enabled = False
        Me.tbAddFluid.ImageIndex = 8
        Me.tbAddFluid.Tag = "Fluid"
        Me.tbAddFluid.ToolTipText = "Add Fluid"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbSpecifyMeter
        '
        Me.tbSpecifyMeter.Enabled = False
        Me.tbSpecifyMeter.ImageIndex = 10
        Me.tbSpecifyMeter.Tag = "Meter"
        Me.tbSpecifyMeter.ToolTipText = "Specify Meter"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbHelp
        '
        Me.tbHelp.ImageIndex = 9
        Me.tbHelp.Tag = "SizerHelp"
        Me.tbHelp.ToolTipText = "Help"
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'lblApplicationName
        '
        Me.lblApplicationName.AutoSize = True
        Me.lblApplicationName.Location = New System.Drawing.Point(8, 40)
        Me.lblApplicationName.Name = "lblApplicationName"
        Me.lblApplicationName.Size = New System.Drawing.Size(93, 16)
        Me.lblApplicationName.TabIndex = 1
        Me.lblApplicationName.Text = "Application Name"
        Me.lblApplicationName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtApplicationName
        '
        Me.txtApplicationName.Location = New System.Drawing.Point(104, 40)
        Me.txtApplicationName.Name = "txtApplicationName"
        Me.txtApplicationName.Size = New System.Drawing.Size(144, 20)
        Me.txtApplicationName.TabIndex = 2
        Me.txtApplicationName.Text = ""
        '
        'lblFluid
        '
        Me.lblFluid.AutoSize = True
        Me.lblFluid.Location = New System.Drawing.Point(72, 64)
        Me.lblFluid.Name = "lblFluid"
        Me.lblFluid.Size = New System.Drawing.Size(29, 16)
        Me.lblFluid.TabIndex = 3
        Me.lblFluid.Text = "Fluid"
        '
        'cboFluidType
        '
        Me.cboFluidType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFluidType.Location = New System.Drawing.Point(104, 64)
        Me.cboFluidType.Name = "cboFluidType"
        Me.cboFluidType.Size = New System.Drawing.Size(144, 21)
        Me.cboFluidType.TabIndex = 4
        '
        'cboFluid
        '
        Me.cboFluid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFluid.Location = New System.Drawing.Point(248, 64)
        Me.cboFluid.Name = "cboFluid"
        Me.cboFluid.Size = New System.Drawing.Size(144, 21)
        Me.cboFluid.TabIndex = 5
        '
        'btnAddEditFluid
        '
        Me.btnAddEditFluid.Enabled = False
        Me.btnAddEditFluid.Image = CType(resources.GetObject("btnAddEditFluid.Image"), System.Drawing.Image)
        Me.btnAddEditFluid.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAddEditFluid.Location = New System.Drawing.Point(552, 32)
        Me.btnAddEditFluid.Name = "btnAddEditFluid"
        Me.btnAddEditFluid.Size = New System.Drawing.Size(96, 56)
        Me.btnAddEditFluid.TabIndex = 25
        Me.btnAddEditFluid.Text = "Add/Edit Fluid"
        Me.btnAddEditFluid.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnSizeMeters
        '
        Me.btnSizeMeters.Enabled = False
        Me.btnSizeMeters.Image = CType(resources.GetObject("btnSizeMeters.Image"), System.Drawing.Image)
        Me.btnSizeMeters.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSizeMeters.Location = New System.Drawing.Point(552, 96)
        Me.btnSizeMeters.Name = "btnSizeMeters"
        Me.btnSizeMeters.Size = New System.Drawing.Size(96, 56)
        Me.btnSizeMeters.TabIndex = 26
        Me.btnSizeMeters.Text = "Size Meters..."
        Me.btnSizeMeters.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnDatabaseLoad
        '
        Me.btnDatabaseLoad.Image = CType(resources.GetObject("btnDatabaseLoad.Image"), System.Drawing.Image)
        Me.btnDatabaseLoad.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDatabaseLoad.Location = New System.Drawing.Point(552, 160)
        Me.btnDatabaseLoad.Name = "btnDatabaseLoad"
        Me.btnDatabaseLoad.Size = New System.Drawing.Size(96, 56)
        Me.btnDatabaseLoad.TabIndex = 27
        Me.btnDatabaseLoad.Text = "Database Load"
        Me.btnDatabaseLoad.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnDatabaseStore
        '
        Me.btnDatabaseStore.Enabled = False
        Me.btnDatabaseStore.Image = CType(resources.GetObject("btnDatabaseStore.Image"), System.Drawing.Image)
        Me.btnDatabaseStore.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDatabaseStore.Location = New System.Drawing.Point(552, 224)
        Me.btnDatabaseStore.Name = "btnDatabaseStore"
        Me.btnDatabaseStore.Size = New System.Drawing.Size(96, 56)
        Me.btnDatabaseStore.TabIndex = 28
        Me.btnDatabaseStore.Text = "Database Store"
        Me.btnDatabaseStore.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnSpecifyMeter
        '
        Me.btnSpecifyMeter.Enabled = False
        Me.btnSpecifyMeter.Image = CType(resources.GetObject("btnSpecifyMeter.Image"), System.Drawing.Image)
        Me.btnSpecifyMeter.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSpecifyMeter.Location = New System.Drawing.Point(552, 288)
        Me.btnSpecifyMeter.Name = "btnSpecifyMeter"
        Me.btnSpecifyMeter.Size = New System.Drawing.Size(96, 56)
        Me.btnSpecifyMeter.TabIndex = 29
        Me.btnSpecifyMeter.Text = "Specify Meter"
        Me.btnSpecifyMeter.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnExit
        '
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExit.Location = New System.Drawing.Point(552, 352)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(96, 56)
        Me.btnExit.TabIndex = 30
        Me.btnExit.Text = "Exit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'gbPipingConfiguration
        '
        Me.gbPipingConfiguration.Controls.Add(Me.txtOtherInsideDiameter)
        Me.gbPipingConfiguration.Controls.Add(Me.txtOtherOutsideDia)
        Me.gbPipingConfiguration.Controls.Add(Me.txtOtherWallThickness)
        Me.gbPipingConfiguration.Controls.Add(Me.cboDIN_Number)
        Me.gbPipingConfiguration.Controls.Add(Me.lblInsideDiameter)
        Me.gbPipingConfiguration.Controls.Add(Me.txtInsideDiameter)
        Me.gbPipingConfiguration.Controls.Add(Me.cboPipeUnit)
        Me.gbPipingConfiguration.Controls.Add(Me.lblPipeUnit)
        Me.gbPipingConfiguration.Controls.Add(Me.cboPipeSchedule)
        Me.gbPipingConfiguration.Controls.Add(Me.lblSchedule)
        Me.gbPipingConfiguration.Controls.Add(Me.cboPipeOD)
        Me.gbPipingConfiguration.Controls.Add(Me.lblPipeOD)
        Me.gbPipingConfiguration.Controls.Add(Me.cboTypeOfPipe)
        Me.gbPipingConfiguration.Controls.Add(Me.lblTypeOfPipe)
        Me.gbPipingConfiguration.Location = New System.Drawing.Point(8, 96)
        Me.gbPipingConfiguration.Name = "gbPipingConfiguration"
        Me.gbPipingConfiguration.Size = New System.Drawing.Size(536, 80)
        Me.gbPipingConfiguration.TabIndex = 12
        Me.gbPipingConfiguration.TabStop = False
        Me.gbPipingConfiguration.Text = "PipingConfiguration"
        '
        'txtOtherInsideDiameter
        '
        Me.txtOtherInsideDiameter.BackColor = System.Drawing.SystemColors.Window
        Me.txtOtherInsideDiameter.Location = New System.Drawing.Point(8, 8)
        Me.txtOtherInsideDiameter.Name = "txtOtherInsideDiameter"
        Me.txtOtherInsideDiameter.Size = New System.Drawing.Size(96, 20)
        Me.txtOtherInsideDiameter.TabIndex = 7
        Me.txtOtherInsideDiameter.Text = "28.5"
        '
        'txtOtherOutsideDia
        '
        Me.txtOtherOutsideDia.Location = New System.Drawing.Point(216, 8)
        Me.txtOtherOutsideDia.Name = "txtOtherOutsideDia"
        Me.txtOtherOutsideDia.ReadOnly = True
        Me.txtOtherOutsideDia.Size = New System.Drawing.Size(96, 20)
        Me.txtOtherOutsideDia.TabIndex = 9
        Me.txtOtherOutsideDia.Text = "29.5"
        '
        'txtOtherWallThickness
        '
        Me.txtOtherWallThickness.Location = New System.Drawing.Point(112, 8)
        Me.txtOtherWallThickness.Name = "txtOtherWallThickness"
        Me.txtOtherWallThickness.Size = New System.Drawing.Size(96, 20)
        Me.txtOtherWallThickness.TabIndex = 8
        Me.txtOtherWallThickness.Text = "1.0"
        '
        'cboDIN_Number
        '
        Me.cboDIN_Number.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDIN_Number.Location = New System.Drawing.Point(416, 8)
        Me.cboDIN_Number.Name = "cboDIN_Number"
        Me.cboDIN_Number.Size = New System.Drawing.Size(96, 21)
        Me.cboDIN_Number.TabIndex = 7
        '
        'lblInsideDiameter
        '
        Me.lblInsideDiameter.AutoSize = True
        Me.lblInsideDiameter.Location = New System.Drawing.Point(328, 24)
        Me.lblInsideDiameter.Name = "lblInsideDiameter"
        Me.lblInsideDiameter.Size = New System.Drawing.Size(67, 16)
        Me.lblInsideDiameter.TabIndex = 9
        Me.lblInsideDiameter.Text = "Inside Diam."
        '
        'txtInsideDiameter
        '
        Me.txtInsideDiameter.BackColor = System.Drawing.SystemColors.Window
        Me.txtInsideDiameter.Location = New System.Drawing.Point(328, 40)
        Me.txtInsideDiameter.Name = "txtInsideDiameter"
        Me.txtInsideDiameter.Size = New System.Drawing.Size(96, 20)
        Me.txtInsideDiameter.TabIndex = 9
        Me.txtInsideDiameter.Text = "txtInsideDiameter"
        '
        'cboPipeUnit
        '
        Me.cboPipeUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPipeUnit.Location = New System.Drawing.Point(432, 40)
        Me.cboPipeUnit.Name = "cboPipeUnit"
        Me.cboPipeUnit.Size = New System.Drawing.Size(96, 21)
        Me.cboPipeUnit.TabIndex = 10
        '
        'lblPipeUnit
        '
        Me.lblPipeUnit.AutoSize = True
        Me.lblPipeUnit.Location = New System.Drawing.Point(432, 24)
        Me.lblPipeUnit.Name = "lblPipeUnit"
        Me.lblPipeUnit.Size = New System.Drawing.Size(24, 16)
        Me.lblPipeUnit.TabIndex = 6
        Me.lblPipeUnit.Text = "Unit"
        '
        'cboPipeSchedule
        '
        Me.cboPipeSchedule.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPipeSchedule.Location = New System.Drawing.Point(224, 40)
        Me.cboPipeSchedule.Name = "cboPipeSchedule"
        Me.cboPipeSchedule.Size = New System.Drawing.Size(96, 21)
        Me.cboPipeSchedule.TabIndex = 8
        '
        'lblSchedule
        '
        Me.lblSchedule.AutoSize = True
        Me.lblSchedule.Location = New System.Drawing.Point(224, 22)
        Me.lblSchedule.Name = "lblSchedule"
        Me.lblSchedule.Size = New System.Drawing.Size(51, 16)
        Me.lblSchedule.TabIndex = 4
        Me.lblSchedule.Text = "Schedule"
        '
        'cboPipeOD
        '
        Me.cboPipeOD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPipeOD.Location = New System.Drawing.Point(120, 40)
        Me.cboPipeOD.Name = "cboPipeOD"
        Me.cboPipeOD.Size = New System.Drawing.Size(96, 21)
        Me.cboPipeOD.TabIndex = 7
        '
        'lblPipeOD
        '
        Me.lblPipeOD.AutoSize = True
        Me.lblPipeOD.Location = New System.Drawing.Point(120, 24)
        Me.lblPipeOD.Name = "lblPipeOD"
        Me.lblPipeOD.Size = New System.Drawing.Size(53, 16)
        Me.lblPipeOD.TabIndex = 2
        Me.lblPipeOD.Text = "Pipe O.D."
        '
        'cboTypeOfPipe
        '
        Me.cboTypeOfPipe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTypeOfPipe.Location = New System.Drawing.Point(16, 40)
        Me.cboTypeOfPipe.Name = "cboTypeOfPipe"
        Me.cboTypeOfPipe.Size = New System.Drawing.Size(96, 21)
        Me.cboTypeOfPipe.TabIndex = 6
        '
        'lblTypeOfPipe
        '
        Me.lblTypeOfPipe.AutoSize = True
        Me.lblTypeOfPipe.Location = New System.Drawing.Point(16, 24)
        Me.lblTypeOfPipe.Name = "lblTypeOfPipe"
        Me.lblTypeOfPipe.Size = New System.Drawing.Size(70, 16)
        Me.lblTypeOfPipe.TabIndex = 0
        Me.lblTypeOfPipe.Text = "Type Of Pipe"
        '
        'gbProcessConditions
        '
        Me.gbProcessConditions.Controls.Add(Me.btnClearPressure)
        Me.gbProcessConditions.Controls.Add(Me.btnClearTemperature)
        Me.gbProcessConditions.Controls.Add(Me.btnClearFlowRate)
        Me.gbProcessConditions.Controls.Add(Me.lblPipeVelocityUnits)
        Me.gbProcessConditions.Controls.Add(Me.lblPipeVelocityMax)
        Me.gbProcessConditions.Controls.Add(Me.lblPipeVelocityNom)
        Me.gbProcessConditions.Controls.Add(Me.lblPipeVelocityMin)
        Me.gbProcessConditions.Controls.Add(Me.Label5)
        Me.gbProcessConditions.Controls.Add(Me.lblViscosityUnits)
        Me.gbProcessConditions.Controls.Add(Me.lblDensityUnits)
        Me.gbProcessConditions.Controls.Add(Me.lblViscosityMax)
        Me.gbProcessConditions.Controls.Add(Me.lblViscosityNom)
        Me.gbProcessConditions.Controls.Add(Me.lblViscosityMin)
        Me.gbProcessConditions.Controls.Add(Me.lblViscosity)
        Me.gbProcessConditions.Controls.Add(Me.lblDensityMax)
        Me.gbProcessConditions.Controls.Add(Me.lblDensityNom)
        Me.gbProcessConditions.Controls.Add(Me.lblDensityMin)
        Me.gbProcessConditions.Controls.Add(Me.lblDensity)
        Me.gbProcessConditions.Controls.Add(Me.cboAbsoluteGuage)
        Me.gbProcessConditions.Controls.Add(Me.cboPressureUnit)
        Me.gbProcessConditions.Controls.Add(Me.txtPressureMax)
        Me.gbProcessConditions.Controls.Add(Me.txtPressureNom)
        Me.gbProcessConditions.Controls.Add(Me.txtPressureMin)
        Me.gbProcessConditions.Controls.Add(Me.lblPressure)
        Me.gbProcessConditions.Controls.Add(Me.cboTemperatureUnits)
        Me.gbProcessConditions.Controls.Add(Me.txtTemperatureMax)
        Me.gbProcessConditions.Controls.Add(Me.txtTemperatureNom)
        Me.gbProcessConditions.Controls.Add(Me.txtTemperatureMin)
        Me.gbProcessConditions.Controls.Add(Me.lblTemperature)
        Me.gbProcessConditions.Controls.Add(Me.lblUnits)
        Me.gbProcessConditions.Controls.Add(Me.cboFlowRateTime)
        Me.gbProcessConditions.Controls.Add(Me.cboFlowRateUnit)
        Me.gbProcessConditions.Controls.Add(Me.lblMaximum)
        Me.gbProcessConditions.Controls.Add(Me.txtFlowRateMax)
        Me.gbProcessConditions.Controls.Add(Me.lblNominal)
        Me.gbProcessConditions.Controls.Add(Me.txtFlowRateNom)
        Me.gbProcessConditions.Controls.Add(Me.txtFlowRateMin)
        Me.gbProcessConditions.Controls.Add(Me.lblMinimum)
        Me.gbProcessConditions.Controls.Add(Me.lblFlowRate)
        Me.gbProcessConditions.Location = New System.Drawing.Point(8, 184)
        Me.gbProcessConditions.Name = "gbProcessConditions"
        Me.gbProcessConditions.Size = New System.Drawing.Size(472, 208)
        Me.gbProcessConditions.TabIndex = 13
        Me.gbProcessConditions.TabStop = False
        Me.gbProcessConditions.Text = "Process Conditions"
        '
        'btnClearPressure
        '
        Me.btnClearPressure.Location = New System.Drawing.Point(328, 96)
        Me.btnClearPressure.Name = "btnClearPressure"
        Me.btnClearPressure.Size = New System.Drawing.Size(16, 23)
        Me.btnClearPressure.TabIndex = 38
        Me.btnClearPressure.Text = "C"
        '
        'btnClearTemperature
        '
        Me.btnClearTemperature.Location = New System.Drawing.Point(328, 72)
        Me.btnClearTemperature.Name = "btnClearTemperature"
        Me.btnClearTemperature.Size = New System.Drawing.Size(16, 23)
        Me.btnClearTemperature.TabIndex = 37
        Me.btnClearTemperature.Text = "C"
        '
        'btnClearFlowRate
        '
        Me.btnClearFlowRate.Location = New System.Drawing.Point(328, 48)
        Me.btnClearFlowRate.Name = "btnClearFlowRate"
        Me.btnClearFlowRate.Size = New System.Drawing.Size(16, 23)
        Me.btnClearFlowRate.TabIndex = 36
        Me.btnClearFlowRate.Text = "C"
        '
        'lblPipeVelocityUnits
        '
        Me.lblPipeVelocityUnits.AutoSize = True
        Me.lblPipeVelocityUnits.Location = New System.Drawing.Point(360, 184)
        Me.lblPipeVelocityUnits.Name = "lblPipeVelocityUnits"
        Me.lblPipeVelocityUnits.Size = New System.Drawing.Size(31, 16)
        Me.lblPipeVelocityUnits.TabIndex = 35
        Me.lblPipeVelocityUnits.Text = "ft/sec"
        '
        'lblPipeVelocityMax
        '
        Me.lblPipeVelocityMax.AutoSize = True
        Me.lblPipeVelocityMax.Location = New System.Drawing.Point(272, 184)
        Me.lblPipeVelocityMax.Name = "lblPipeVelocityMax"
        Me.lblPipeVelocityMax.Size = New System.Drawing.Size(46, 16)
        Me.lblPipeVelocityMax.TabIndex = 34
        Me.lblPipeVelocityMax.Text = "No Data"
        '
        'lblPipeVelocityNom
        '
        Me.lblPipeVelocityNom.AutoSize = True
        Me.lblPipeVelocityNom.Location = New System.Drawing.Point(192, 184)
        Me.lblPipeVelocityNom.Name = "lblPipeVelocityNom"
        Me.lblPipeVelocityNom.Size = New System.Drawing.Size(46, 16)
        Me.lblPipeVelocityNom.TabIndex = 33
        Me.lblPipeVelocityNom.Text = "No Data"
        '
        'lblPipeVelocityMin
        '
        Me.lblPipeVelocityMin.AutoSize = True
        Me.lblPipeVelocityMin.Location = New System.Drawing.Point(104, 184)
        Me.lblPipeVelocityMin.Name = "lblPipeVelocityMin"
        Me.lblPipeVelocityMin.Size = New System.Drawing.Size(46, 16)
        Me.lblPipeVelocityMin.TabIndex = 32
        Me.lblPipeVelocityMin.Text = "No Data"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 184)
        InitializeProcessConditionControls()
        InitializeLookupAndApplicationAdapters()
        InitializeSavedApplicationAdapters()
        InitializeSizedMetersAndAdapters()
        InitializeLiquifiedGasAdapterAndForm()
    End Sub
End Class
