Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.IO
Partial Public Class frmSpecifyMeter
	Inherits System.Windows.Forms.Form
	
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSpecifyMeter))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.mnuSaveToFile = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.mnuStoreToDatabase = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.mnuPrint = New System.Windows.Forms.MenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.mnuClose = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.mnuCut = New System.Windows.Forms.MenuItem()
        Me.mnuCopy = New System.Windows.Forms.MenuItem()
        Me.mnuPaste = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem23 = New System.Windows.Forms.MenuItem()
        Me.MenuItem28 = New System.Windows.Forms.MenuItem()
        Me.MenuItem29 = New System.Windows.Forms.MenuItem()
        Me.MenuItem24 = New System.Windows.Forms.MenuItem()
        Me.mnuOptions = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.mnuChangeUnits = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.mnuQuoteEmail = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.mnuPrintHeader = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.mnuSizingHelp = New System.Windows.Forms.MenuItem()
        Me.MenuItem31 = New System.Windows.Forms.MenuItem()
        Me.mnuAbout = New System.Windows.Forms.MenuItem()
        Me.ToolBar1 = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.tbNew = New System.Windows.Forms.ToolBarButton()
        Me.tbOpen = New System.Windows.Forms.ToolBarButton()
        Me.tbSave = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.tbLoad = New System.Windows.Forms.ToolBarButton()
        Me.tbStore = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton()
        Me.tbPrint = New System.Windows.Forms.ToolBarButton()
        Me.tbPrintPreview = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton()
        Me.tbCut = New System.Windows.Forms.ToolBarButton()
        Me.tbCopy = New System.Windows.Forms.ToolBarButton()
        Me.tbPaste = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton()
        Me.tbHelp = New System.Windows.Forms.ToolBarButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tpModelCode = New System.Windows.Forms.TabPage()
        Me.gbModelM22 = New System.Windows.Forms.GroupBox()
        Me.txtM22Material = New System.Windows.Forms.TextBox()
        Me.lblM22MaterialSize = New System.Windows.Forms.Label()
        Me.cboM22Material = New System.Windows.Forms.ComboBox()
        Me.cboM22Size = New System.Windows.Forms.ComboBox()
        Me.cboM22DisplayOption = New System.Windows.Forms.ComboBox()
        Me.txtM22DisplayOption = New System.Windows.Forms.TextBox()
        Me.lblM22DisplayOption = New System.Windows.Forms.Label()
        Me.txtM22PressureTransducer = New System.Windows.Forms.TextBox()
        Me.cboM22PressureTransducer = New System.Windows.Forms.ComboBox()
        Me.lblM22PressureTransducer = New System.Windows.Forms.Label()
        Me.txtM22ProcessTemperature = New System.Windows.Forms.TextBox()
        Me.cboM22ProcessTemperature = New System.Windows.Forms.ComboBox()
        Me.lblM22ProcessTemperature = New System.Windows.Forms.Label()
        Me.txtM22OutputSignal = New System.Windows.Forms.TextBox()
        Me.cboM22OutputSignal = New System.Windows.Forms.ComboBox()
        Me.lblM22OutputSignal = New System.Windows.Forms.Label()
        Me.txtM22InputPower = New System.Windows.Forms.TextBox()
        Me.cboM22InputPower = New System.Windows.Forms.ComboBox()
        Me.lblM22InputPower = New System.Windows.Forms.Label()
        Me.txtM22ElectronicsMountingM22 = New System.Windows.Forms.TextBox()
        Me.cboM22ElectronicsMounting = New System.Windows.Forms.ComboBox()
        Me.lblM22ElectronicsMounting = New System.Windows.Forms.Label()
        Me.txtM22Flange = New System.Windows.Forms.TextBox()
        Me.cboM22Flange = New System.Windows.Forms.ComboBox()
        Me.lblM22Flange = New System.Windows.Forms.Label()
        Me.txtM22ProcessFluid = New System.Windows.Forms.TextBox()
        Me.cboM22ProcessFluid = New System.Windows.Forms.ComboBox()
        Me.lblM22ProcessFluid = New System.Windows.Forms.Label()
        Me.txtM22ParentModelNumber = New System.Windows.Forms.TextBox()
        Me.cboM22ParentModelNumber = New System.Windows.Forms.ComboBox()
        Me.lblM22ParentNumber = New System.Windows.Forms.Label()
        Me.lblM22TagNumber = New System.Windows.Forms.Label()
        Me.txtM22TagNumber = New System.Windows.Forms.TextBox()
        Me.txtM22MeterSize = New System.Windows.Forms.TextBox()
        Me.lblModelCode = New System.Windows.Forms.Label()
        Me.gbModelM23 = New System.Windows.Forms.GroupBox()
        Me.cboM23DisplayOption = New System.Windows.Forms.ComboBox()
        Me.txtM23DisplayOption = New System.Windows.Forms.TextBox()
        Me.lblM23DisplayOption = New System.Windows.Forms.Label()
        Me.txtM23ProcessConnection = New System.Windows.Forms.TextBox()
        Me.cboM23ProcessConnection = New System.Windows.Forms.ComboBox()
        Me.lblM23ProcessConnection = New System.Windows.Forms.Label()
        Me.txtM23PressureTransducer = New System.Windows.Forms.TextBox()
        Me.cboM23PressureTransducer = New System.Windows.Forms.ComboBox()
        Me.lblM23PressureTransducer = New System.Windows.Forms.Label()
        Me.txtM23ProcessTemperature = New System.Windows.Forms.TextBox()
        Me.cboM23ProcessTemperature = New System.Windows.Forms.ComboBox()
        Me.lblM23ProcessTemperature = New System.Windows.Forms.Label()
        Me.txtM23OutputSignal = New System.Windows.Forms.TextBox()
        Me.cboM23OutputSignal = New System.Windows.Forms.ComboBox()
        Me.lblM23OutputSignal = New System.Windows.Forms.Label()
        Me.txtM23InputPower = New System.Windows.Forms.TextBox()
        Me.cboM23InputPower = New System.Windows.Forms.ComboBox()
        Me.lblM23InputPower = New System.Windows.Forms.Label()
        Me.txtM23ElectronicsMounting = New System.Windows.Forms.TextBox()
        Me.cboM23ElectronicsMounting = New System.Windows.Forms.ComboBox()
        Me.lblM23ElectronicsMounting = New System.Windows.Forms.Label()
        Me.txtM23ProbeLength = New System.Windows.Forms.TextBox()
        Me.cboM23ProbeLength = New System.Windows.Forms.ComboBox()
        Me.lblM23ProbeLength = New System.Windows.Forms.Label()
        Me.txtM23ProcessFluid = New System.Windows.Forms.TextBox()
        Me.cboM23ProcessFluid = New System.Windows.Forms.ComboBox()
        Me.lblM23ProcessFluid = New System.Windows.Forms.Label()
        Me.txtM23ParentModelNumber = New System.Windows.Forms.TextBox()
        Me.cboM23ParentModelNumber = New System.Windows.Forms.ComboBox()
        Me.lblM23ParentModelNumber = New System.Windows.Forms.Label()
        Me.lblM23TagNumber = New System.Windows.Forms.Label()
        Me.txtM23TagNumber = New System.Windows.Forms.TextBox()
        Me.tpAccessories = New System.Windows.Forms.TabPage()
        Me.btnRemoveAll = New System.Windows.Forms.Button()
        Me.btnRemoveItem = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnDecrement = New System.Windows.Forms.Button()
        Me.btnIncrement = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.dgSelectedAccessories = New System.Windows.Forms.DataGrid()
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle()
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn3 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.dgAvailableAccessories = New System.Windows.Forms.DataGrid()
        Me.DataGridTableStyle2 = New System.Windows.Forms.DataGridTableStyle()
        Me.DataGridTextBoxColumn4 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn5 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.tpSizing = New System.Windows.Forms.TabPage()
        Me.fgMeterSizing = New AxMSHierarchicalFlexGridLib.AxMSHFlexGrid()
        Me.tbWarnings = New System.Windows.Forms.TabPage()
        Me.txtSpecifiedMeterWarnings = New System.Windows.Forms.TextBox()
        Me.tbNotes = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gbNotes = New System.Windows.Forms.GroupBox()
        Me.txtSpecialNotes = New System.Windows.Forms.TextBox()
        Me.txtSerialNumber = New System.Windows.Forms.TextBox()
        Me.btnDatabaseLoad = New System.Windows.Forms.Button()
        Me.btnDatabaseStore = New System.Windows.Forms.Button()
        Me.btnCustomer = New System.Windows.Forms.Button()
        Me.btnPrintSizing = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.sbpWarnings = New System.Windows.Forms.StatusBarPanel()
        Me.sbpDate = New System.Windows.Forms.StatusBarPanel()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.cbDoNotPrintMeter = New System.Windows.Forms.CheckBox()
        Me.OleDbDaModelM22Features = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbConMeters = New System.Data.OleDb.OleDbConnection()
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbDaModelM23Features = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteCommand2 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbInsertCommand2 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand2 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand2 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbConMeterAccessories = New System.Data.OleDb.OleDbConnection()
        Me.OleDbDaMeterAccessories = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbSelectCommand3 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbDaInline = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteCommand3 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbInsertCommand3 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand4 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand3 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbConNewAppUpdate = New System.Data.OleDb.OleDbConnection()
        Me.OleDbConNewApps = New System.Data.OleDb.OleDbConnection()
        Me.OleDbDaApplication = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteCommand6 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbInsertCommand6 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand6 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand6 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbDaNewApps = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbInsertCommand5 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand5 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbDaOtherLiquids = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteCommand8 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbInsertCommand8 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand8 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand8 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbDaAppPipes = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteCommand5 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbInsertCommand9 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand9 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand5 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbDaProcessParams = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteCommand10 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbInsertCommand10 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand10 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand10 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbDaFluids = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbCommand2 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbCommand3 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbCommand4 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbDaOtherGas = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteCommand7 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbInsertCommand7 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand7 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand7 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbDaSpecMeters = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteCommand4 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbInsertCommand4 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand11 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand4 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbDaAccessories = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteCommand9 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbInsertCommand11 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand12 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand9 = New System.Data.OleDb.OleDbCommand()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OleDbDaLiquifiedGas = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteCommand11 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbInsertCommand12 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand13 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand11 = New System.Data.OleDb.OleDbCommand()
        Me.TabControl1.SuspendLayout()
        Me.tpModelCode.SuspendLayout()
        Me.gbModelM22.SuspendLayout()
        Me.gbModelM23.SuspendLayout()
        Me.tpAccessories.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dgSelectedAccessories, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgAvailableAccessories, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpSizing.SuspendLayout()
        CType(Me.fgMeterSizing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbWarnings.SuspendLayout()
        Me.tbNotes.SuspendLayout()
        Me.gbNotes.SuspendLayout()
        CType(Me.sbpWarnings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem8, Me.MenuItem4})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem6, Me.MenuItem7, Me.mnuSaveToFile, Me.MenuItem9, Me.MenuItem10, Me.mnuStoreToDatabase, Me.MenuItem13, Me.mnuPrint, Me.mnuPrintPreview, Me.MenuItem16, Me.mnuClose})
        Me.MenuItem1.Text = "&File"
        '
        'MenuItem5
        '
        Me.MenuItem5.Enabled = False
        Me.MenuItem5.Index = 0
        Me.MenuItem5.Text = "New Application"
        '
        'MenuItem6
        '
        Me.MenuItem6.Enabled = False
        Me.MenuItem6.Index = 1
        Me.MenuItem6.Text = "Open File"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 2
        Me.MenuItem7.Text = "-"
        '
        'mnuSaveToFile
        '
        Me.mnuSaveToFile.Index = 3
        Me.mnuSaveToFile.Text = "Save To File"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 4
        Me.MenuItem9.Text = "-"
        '
        'MenuItem10
        '
        Me.MenuItem10.Enabled = False
        Me.MenuItem10.Index = 5
        Me.MenuItem10.Text = "Load From Database"
        '
        'mnuStoreToDatabase
        '
        Me.mnuStoreToDatabase.Index = 6
        Me.mnuStoreToDatabase.Text = "Store To Database"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 7
        Me.MenuItem13.Text = "-"
        '
        'mnuPrint
        '
        Me.mnuPrint.Index = 8
        Me.mnuPrint.Text = "Print"
        '
        'mnuPrintPreview
        '
        Me.mnuPrintPreview.Index = 9
        Me.mnuPrintPreview.Text = "Print Preview"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 10
        Me.MenuItem16.Text = "-"
        '
        'mnuClose
        '
        Me.mnuClose.Index = 11
        Me.mnuClose.Text = "Close"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCut, Me.mnuCopy, Me.mnuPaste})
        Me.MenuItem2.Text = "&Edit"
        '
        'mnuCut
        '
        Me.mnuCut.Enabled = False
        Me.mnuCut.Index = 0
        Me.mnuCut.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.mnuCut.Text = "Cut"
        '
        'mnuCopy
        '
        Me.mnuCopy.Enabled = False
        Me.mnuCopy.Index = 1
        Me.mnuCopy.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.mnuCopy.Text = "Copy"
        '
        'mnuPaste
        '
        Me.mnuPaste.Enabled = False
        Me.mnuPaste.Index = 2
        Me.mnuPaste.Shortcut = System.Windows.Forms.Shortcut.CtrlV
        Me.mnuPaste.Text = "Paste"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem23, Me.MenuItem24, Me.mnuOptions, Me.MenuItem12, Me.mnuChangeUnits, Me.MenuItem11, Me.MenuItem14})
        Me.MenuItem3.Text = "&Tools"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 0
        Me.MenuItem23.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem28, Me.MenuItem29})
        Me.MenuItem23.Text = "Database Utilities"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 0
        Me.MenuItem28.Text = "Delete Application"
        '
        'MenuItem29
        '
        Me.MenuItem29.Enabled = False
        Me.MenuItem29.Index = 1
        Me.MenuItem29.Text = "Delete Customer"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 1
        Me.MenuItem24.Text = "-"
        '
        'mnuOptions
        '
        Me.mnuOptions.Index = 2
        Me.mnuOptions.Text = "Options..."
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 3
        Me.MenuItem12.Text = "-"
        '
        'mnuChangeUnits
        '
        Me.mnuChangeUnits.Index = 4
        Me.mnuChangeUnits.Text = "Change Units..."
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 5
        Me.MenuItem11.Text = "-"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 6
        Me.MenuItem14.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuQuoteEmail})
        Me.MenuItem14.Text = "Request Quote"
        '
        'mnuQuoteEmail
        '
        Me.mnuQuoteEmail.Index = 0
        Me.mnuQuoteEmail.Text = "email"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 3
        Me.MenuItem8.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPrintHeader})
        Me.MenuItem8.Text = "Settings"
        '
        'mnuPrintHeader
        '
        Me.mnuPrintHeader.Index = 0
        Me.mnuPrintHeader.Text = "Print Header"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSizingHelp, Me.MenuItem31, Me.mnuAbout})
        Me.MenuItem4.Text = "&Help"
        '
        'mnuSizingHelp
        '
        Me.mnuSizingHelp.Index = 0
        Me.mnuSizingHelp.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuSizingHelp.Text = "Vortex Sizing Help..."
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 1
        Me.MenuItem31.Text = "-"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 2
        Me.mnuAbout.Text = "About"
        '
        'ToolBar1
        '
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.tbNew, Me.tbOpen, Me.tbSave, Me.ToolBarButton2, Me.tbLoad, Me.tbStore, Me.ToolBarButton3, Me.tbPrint, Me.tbPrintPreview, Me.ToolBarButton4, Me.tbCut, Me.tbCopy, Me.tbPaste, Me.ToolBarButton5, Me.tbHelp})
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
        Me.tbNew.Enabled = False
        Me.tbNew.ImageIndex = 2
        Me.tbNew.ToolTipText = "New"
        '
        'tbOpen
        '
        Me.tbOpen.Enabled = False
        Me.tbOpen.ImageIndex = 0
        '
        'tbSave
        '
        Me.tbSave.ImageIndex = 6
        Me.tbSave.Tag = "SaveFile"
        Me.tbSave.ToolTipText = "Save"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbLoad
        '
        Me.tbLoad.Enabled = False
        Me.tbLoad.ImageIndex = 7
        Me.tbLoad.ToolTipText = "Load"
        '
        'tbStore
        '
        Me.tbStore.ImageIndex = 1
        Me.tbStore.Tag = "DatabaseStore"
        Me.tbStore.ToolTipText = "Store"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbPrint
        '
        Me.tbPrint.ImageIndex = 11
        Me.tbPrint.Tag = "Print"
        Me.tbPrint.ToolTipText = "Print"
        '
        'tbPrintPreview
        '
        Me.tbPrintPreview.ImageIndex = 12
        Me.tbPrintPreview.Tag = "PrintPreview"
        Me.tbPrintPreview.ToolTipText = "Print Preview"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbCut
        '
        Me.tbCut.Enabled = False
        Me.tbCut.ImageIndex = 4
        Me.tbCut.ToolTipText = "Cut"
        '
        'tbCopy
        '
        Me.tbCopy.Enabled = False
        Me.tbCopy.ImageIndex = 5
        Me.tbCopy.ToolTipText = "Copy"
        '
        'tbPaste
        '
        Me.tbPaste.Enabled = False
        Me.tbPaste.ImageIndex = 3
        Me.tbPaste.ToolTipText = "Paste"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbHelp
        '
        Me.tbHelp.ImageIndex = 9
        Me.tbHelp.Tag = "SizingHelp"
        Me.tbHelp.ToolTipText = "Help"
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpModelCode)
        Me.TabControl1.Controls.Add(Me.tpAccessories)
        Me.TabControl1.Controls.Add(Me.tpSizing)
        Me.TabControl1.Controls.Add(Me.tbWarnings)
        Me.TabControl1.Controls.Add(Me.tbNotes)
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(16, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(520, 352)
        Me.TabControl1.TabIndex = 1
        '
        'tpModelCode
        '
        Me.tpModelCode.Controls.Add(Me.gbModelM22)
        Me.tpModelCode.Controls.Add(Me.lblModelCode)
        Me.tpModelCode.Controls.Add(Me.gbModelM23)
        Me.tpModelCode.ImageIndex = 20
        Me.tpModelCode.Location = New System.Drawing.Point(4, 23)
        Me.tpModelCode.Name = "tpModelCode"
        Me.tpModelCode.Size = New System.Drawing.Size(512, 325)
        Me.tpModelCode.TabIndex = 0
        Me.tpModelCode.Text = "Model Code"
        '
        'gbModelM22
        '
        Me.gbModelM22.Controls.Add(Me.txtM22Material)
        Me.gbModelM22.Controls.Add(Me.lblM22MaterialSize)
        Me.gbModelM22.Controls.Add(Me.cboM22Material)
        Me.gbModelM22.Controls.Add(Me.cboM22Size)
        Me.gbModelM22.Controls.Add(Me.cboM22DisplayOption)
        Me.gbModelM22.Controls.Add(Me.txtM22DisplayOption)
        Me.gbModelM22.Controls.Add(Me.lblM22DisplayOption)
        Me.gbModelM22.Controls.Add(Me.txtM22PressureTransducer)
        Me.gbModelM22.Controls.Add(Me.cboM22PressureTransducer)
        Me.gbModelM22.Controls.Add(Me.lblM22PressureTransducer)
        Me.gbModelM22.Controls.Add(Me.txtM22ProcessTemperature)
        Me.gbModelM22.Controls.Add(Me.cboM22ProcessTemperature)
        Me.gbModelM22.Controls.Add(Me.lblM22ProcessTemperature)
        Me.gbModelM22.Controls.Add(Me.txtM22OutputSignal)
        Me.gbModelM22.Controls.Add(Me.cboM22OutputSignal)
        Me.gbModelM22.Controls.Add(Me.lblM22OutputSignal)
        Me.gbModelM22.Controls.Add(Me.txtM22InputPower)
        Me.gbModelM22.Controls.Add(Me.cboM22InputPower)
        Me.gbModelM22.Controls.Add(Me.lblM22InputPower)
        Me.gbModelM22.Controls.Add(Me.txtM22ElectronicsMountingM22)
        Me.gbModelM22.Controls.Add(Me.cboM22ElectronicsMounting)
        Me.gbModelM22.Controls.Add(Me.lblM22ElectronicsMounting)
        Me.gbModelM22.Controls.Add(Me.txtM22Flange)
        Me.gbModelM22.Controls.Add(Me.cboM22Flange)
        Me.gbModelM22.Controls.Add(Me.lblM22Flange)
        Me.gbModelM22.Controls.Add(Me.txtM22ProcessFluid)
        Me.gbModelM22.Controls.Add(Me.cboM22ProcessFluid)
        Me.gbModelM22.Controls.Add(Me.lblM22ProcessFluid)
        Me.gbModelM22.Controls.Add(Me.txtM22ParentModelNumber)
        Me.gbModelM22.Controls.Add(Me.cboM22ParentModelNumber)
        Me.gbModelM22.Controls.Add(Me.lblM22ParentNumber)
        Me.gbModelM22.Controls.Add(Me.lblM22TagNumber)
        Me.gbModelM22.Controls.Add(Me.txtM22TagNumber)
        Me.gbModelM22.Controls.Add(Me.txtM22MeterSize)
        Me.gbModelM22.Location = New System.Drawing.Point(216, 16)
        Me.gbModelM22.Name = "gbModelM22"
        Me.gbModelM22.Size = New System.Drawing.Size(320, 288)
        Me.gbModelM22.TabIndex = 2
        Me.gbModelM22.TabStop = False
        Me.gbModelM22.Text = "PelvaFen™ Model MV80"
        Me.gbModelM22.Visible = False
        '
        'txtM22Material
        '
        Me.txtM22Material.Location = New System.Drawing.Point(136, 104)
        Me.txtM22Material.Name = "txtM22Material"
        Me.txtM22Material.ReadOnly = True
        Me.txtM22Material.Size = New System.Drawing.Size(48, 20)
        Me.txtM22Material.TabIndex = 39
        Me.txtM22Material.Text = ""
        Me.txtM22Material.Visible = False
        '
        'lblM22MaterialSize
        '
        Me.lblM22MaterialSize.Location = New System.Drawing.Point(32, 88)
        Me.lblM22MaterialSize.Name = "lblM22MaterialSize"
        Me.lblM22MaterialSize.Size = New System.Drawing.Size(96, 16)
        Me.lblM22MaterialSize.TabIndex = 38
        Me.lblM22MaterialSize.Text = "Size/Material:"
        Me.lblM22MaterialSize.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboM22Material
        '
        Me.cboM22Material.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboM22Material.Location = New System.Drawing.Point(272, 88)
        Me.cboM22Material.Name = "cboM22Material"
        Me.cboM22Material.Size = New System.Drawing.Size(208, 21)
        Me.cboM22Material.TabIndex = 4
        '
        'cboM22Size
        '
        Me.cboM22Size.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboM22Size.Location = New System.Drawing.Point(192, 88)
        Me.cboM22Size.Name = "cboM22Size"
        Me.cboM22Size.Size = New System.Drawing.Size(80, 21)
        Me.cboM22Size.TabIndex = 3
        '
        'cboM22DisplayOption
        '
        Me.cboM22DisplayOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboM22DisplayOption.Location = New System.Drawing.Point(192, 160)
        Me.cboM22DisplayOption.Name = "cboM22DisplayOption"
        Me.cboM22DisplayOption.Size = New System.Drawing.Size(288, 21)
        Me.cboM22DisplayOption.TabIndex = 7
        '
        'txtM22DisplayOption
        '
        Me.txtM22DisplayOption.Location = New System.Drawing.Point(136, 160)
        Me.txtM22DisplayOption.Name = "txtM22DisplayOption"
        Me.txtM22DisplayOption.ReadOnly = True
        Me.txtM22DisplayOption.Size = New System.Drawing.Size(48, 20)
        Me.txtM22DisplayOption.TabIndex = 17
        Me.txtM22DisplayOption.Text = ""
        '
        'lblM22DisplayOption
        '
        Me.lblM22DisplayOption.Location = New System.Drawing.Point(8, 160)
        Me.lblM22DisplayOption.Name = "lblM22DisplayOption"
        Me.lblM22DisplayOption.Size = New System.Drawing.Size(120, 16)
        Me.lblM22DisplayOption.TabIndex = 29
        Me.lblM22DisplayOption.Text = "Display Option:"
        Me.lblM22DisplayOption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtM22PressureTransducer
        '
        Me.txtM22PressureTransducer.Location = New System.Drawing.Point(136, 256)
        Me.txtM22PressureTransducer.Name = "txtM22PressureTransducer"
        Me.txtM22PressureTransducer.ReadOnly = True
        Me.txtM22PressureTransducer.Size = New System.Drawing.Size(48, 20)
        Me.txtM22PressureTransducer.TabIndex = 21
        Me.txtM22PressureTransducer.Text = ""
        '
        'cboM22PressureTransducer
        '
        Me.cboM22PressureTransducer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboM22PressureTransducer.Location = New System.Drawing.Point(192, 256)
        Me.cboM22PressureTransducer.Name = "cboM22PressureTransducer"
        Me.cboM22PressureTransducer.Size = New System.Drawing.Size(288, 21)
        Me.cboM22PressureTransducer.TabIndex = 11
        '
        'lblM22PressureTransducer
        '
        Me.lblM22PressureTransducer.Location = New System.Drawing.Point(8, 256)
        Me.lblM22PressureTransducer.Name = "lblM22PressureTransducer"
        Me.lblM22PressureTransducer.Size = New System.Drawing.Size(120, 16)
        Me.lblM22PressureTransducer.TabIndex = 23
        Me.lblM22PressureTransducer.Text = "Pressure Transducer:"
        Me.lblM22PressureTransducer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtM22ProcessTemperature
        '
        Me.txtM22ProcessTemperature.Location = New System.Drawing.Point(136, 232)
        Me.txtM22ProcessTemperature.Name = "txtM22ProcessTemperature"
        Me.txtM22ProcessTemperature.ReadOnly = True
        Me.txtM22ProcessTemperature.Size = New System.Drawing.Size(48, 20)
        Me.txtM22ProcessTemperature.TabIndex = 20
        Me.txtM22ProcessTemperature.Text = ""
        '
        'cboM22ProcessTemperature
        '
        Me.cboM22ProcessTemperature.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboM22ProcessTemperature.Location = New System.Drawing.Point(192, 232)
        Me.cboM22ProcessTemperature.Name = "cboM22ProcessTemperature"
        Me.cboM22ProcessTemperature.Size = New System.Drawing.Size(288, 21)
        Me.cboM22ProcessTemperature.TabIndex = 10
        '
        'lblM22ProcessTemperature
        '
        Me.lblM22ProcessTemperature.Location = New System.Drawing.Point(8, 232)
        Me.lblM22ProcessTemperature.Name = "lblM22ProcessTemperature"
        Me.lblM22ProcessTemperature.Size = New System.Drawing.Size(120, 16)
        Me.lblM22ProcessTemperature.TabIndex = 20
        Me.lblM22ProcessTemperature.Text = "Process Temperature:"
        Me.lblM22ProcessTemperature.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtM22OutputSignal
        '
        Me.txtM22OutputSignal.Location = New System.Drawing.Point(136, 208)
        Me.txtM22OutputSignal.Name = "txtM22OutputSignal"
        Me.txtM22OutputSignal.ReadOnly = True
        Me.txtM22OutputSignal.Size = New System.Drawing.Size(48, 20)
        Me.txtM22OutputSignal.TabIndex = 19
        Me.txtM22OutputSignal.Text = ""
        '
        'cboM22OutputSignal
        '
        Me.cboM22OutputSignal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboM22OutputSignal.DropDownWidth = 350
        Me.cboM22OutputSignal.Location = New System.Drawing.Point(192, 208)
        Me.cboM22OutputSignal.Name = "cboM22OutputSignal"
        Me.cboM22OutputSignal.Size = New System.Drawing.Size(288, 21)
        Me.cboM22OutputSignal.TabIndex = 9
        '
        'lblM22OutputSignal
        '
        Me.lblM22OutputSignal.Location = New System.Drawing.Point(8, 208)
        Me.lblM22OutputSignal.Name = "lblM22OutputSignal"
        Me.lblM22OutputSignal.Size = New System.Drawing.Size(120, 16)
        Me.lblM22OutputSignal.TabIndex = 17
        Me.lblM22OutputSignal.Text = "Output Signal:"
        Me.lblM22OutputSignal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtM22InputPower
        '
        Me.txtM22InputPower.Location = New System.Drawing.Point(136, 184)
        Me.txtM22InputPower.Name = "txtM22InputPower"
        Me.txtM22InputPower.ReadOnly = True
        Me.txtM22InputPower.Size = New System.Drawing.Size(48, 20)
        Me.txtM22InputPower.TabIndex = 18
        Me.txtM22InputPower.Text = ""
        '
        'cboM22InputPower
        '
        Me.cboM22InputPower.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboM22InputPower.Location = New System.Drawing.Point(192, 184)
        Me.cboM22InputPower.Name = "cboM22InputPower"
        Me.cboM22InputPower.Size = New System.Drawing.Size(288, 21)
        Me.cboM22InputPower.TabIndex = 8
        '
        'lblM22InputPower
        '
        Me.lblM22InputPower.Location = New System.Drawing.Point(8, 184)
        Me.lblM22InputPower.Name = "lblM22InputPower"
        Me.lblM22InputPower.Size = New System.Drawing.Size(120, 16)
        Me.lblM22InputPower.TabIndex = 14
        Me.lblM22InputPower.Text = "Input Power:"
        Me.lblM22InputPower.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtM22ElectronicsMountingM22
        '
        Me.txtM22ElectronicsMountingM22.Location = New System.Drawing.Point(136, 136)
        Me.txtM22ElectronicsMountingM22.Name = "txtM22ElectronicsMountingM22"
        Me.txtM22ElectronicsMountingM22.Size = New System.Drawing.Size(48, 20)
        Me.txtM22ElectronicsMountingM22.TabIndex = 16
        Me.txtM22ElectronicsMountingM22.Text = ""
        '
        'cboM22ElectronicsMounting
        '
        Me.cboM22ElectronicsMounting.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboM22ElectronicsMounting.Location = New System.Drawing.Point(192, 136)
        Me.cboM22ElectronicsMounting.Name = "cboM22ElectronicsMounting"
        Me.cboM22ElectronicsMounting.Size = New System.Drawing.Size(288, 21)
        Me.cboM22ElectronicsMounting.TabIndex = 6
        '
        'lblM22ElectronicsMounting
        '
        Me.lblM22ElectronicsMounting.Location = New System.Drawing.Point(8, 136)
        Me.lblM22ElectronicsMounting.Name = "lblM22ElectronicsMounting"
        Me.lblM22ElectronicsMounting.Size = New System.Drawing.Size(120, 16)
        Me.lblM22ElectronicsMounting.TabIndex = 11
        Me.lblM22ElectronicsMounting.Text = "Electronics Mounting:"
        Me.lblM22ElectronicsMounting.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtM22Flange
        '
        Me.txtM22Flange.Location = New System.Drawing.Point(136, 112)
        Me.txtM22Flange.Name = "txtM22Flange"
        Me.txtM22Flange.ReadOnly = True
        Me.txtM22Flange.Size = New System.Drawing.Size(48, 20)
        Me.txtM22Flange.TabIndex = 15
        Me.txtM22Flange.Text = ""
        '
        'cboM22Flange
        '
        Me.cboM22Flange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboM22Flange.Location = New System.Drawing.Point(192, 112)
        Me.cboM22Flange.Name = "cboM22Flange"
        Me.cboM22Flange.Size = New System.Drawing.Size(288, 21)
        Me.cboM22Flange.TabIndex = 5
        '
        'lblM22Flange
        '
        Me.lblM22Flange.Location = New System.Drawing.Point(8, 112)
        Me.lblM22Flange.Name = "lblM22Flange"
        Me.lblM22Flange.Size = New System.Drawing.Size(120, 16)
        Me.lblM22Flange.TabIndex = 8
        Me.lblM22Flange.Text = "Flange:"
        Me.lblM22Flange.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtM22ProcessFluid
        '
        Me.txtM22ProcessFluid.Location = New System.Drawing.Point(136, 64)
        Me.txtM22ProcessFluid.Name = "txtM22ProcessFluid"
        Me.txtM22ProcessFluid.ReadOnly = True
        Me.txtM22ProcessFluid.Size = New System.Drawing.Size(48, 20)
        Me.txtM22ProcessFluid.TabIndex = 13
        Me.txtM22ProcessFluid.Text = ""
        '
        'cboM22ProcessFluid
        '
        Me.cboM22ProcessFluid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboM22ProcessFluid.Location = New System.Drawing.Point(192, 64)
        Me.cboM22ProcessFluid.Name = "cboM22ProcessFluid"
        Me.cboM22ProcessFluid.Size = New System.Drawing.Size(288, 21)
        Me.cboM22ProcessFluid.TabIndex = 2
        '
        'lblM22ProcessFluid
        '
        Me.lblM22ProcessFluid.Location = New System.Drawing.Point(8, 64)
        Me.lblM22ProcessFluid.Name = "lblM22ProcessFluid"
        Me.lblM22ProcessFluid.Size = New System.Drawing.Size(120, 16)
        Me.lblM22ProcessFluid.TabIndex = 5
        Me.lblM22ProcessFluid.Text = "Process Fluid:"
        Me.lblM22ProcessFluid.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtM22ParentModelNumber
        '
        Me.txtM22ParentModelNumber.Location = New System.Drawing.Point(136, 40)
        Me.txtM22ParentModelNumber.Name = "txtM22ParentModelNumber"
        Me.txtM22ParentModelNumber.ReadOnly = True
        Me.txtM22ParentModelNumber.Size = New System.Drawing.Size(48, 20)
        Me.txtM22ParentModelNumber.TabIndex = 12
        Me.txtM22ParentModelNumber.Text = ""
        '
        'cboM22ParentModelNumber
        '
        Me.cboM22ParentModelNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboM22ParentModelNumber.Location = New System.Drawing.Point(192, 40)
        Me.cboM22ParentModelNumber.Name = "cboM22ParentModelNumber"
        Me.cboM22ParentModelNumber.Size = New System.Drawing.Size(288, 21)
        Me.cboM22ParentModelNumber.TabIndex = 1
        '
        'lblM22ParentNumber
        '
        Me.lblM22ParentNumber.Location = New System.Drawing.Point(8, 40)
        Me.lblM22ParentNumber.Name = "lblM22ParentNumber"
        Me.lblM22ParentNumber.Size = New System.Drawing.Size(120, 16)
        Me.lblM22ParentNumber.TabIndex = 2
        Me.lblM22ParentNumber.Text = "Parent Model Number:"
        Me.lblM22ParentNumber.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblM22TagNumber
        '
        Me.lblM22TagNumber.Location = New System.Drawing.Point(24, 16)
        Me.lblM22TagNumber.Name = "lblM22TagNumber"
        Me.lblM22TagNumber.Size = New System.Drawing.Size(104, 16)
        Me.lblM22TagNumber.TabIndex = 1
        Me.lblM22TagNumber.Text = "Tag Number:"
        Me.lblM22TagNumber.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtM22TagNumber
        '
        Me.txtM22TagNumber.Location = New System.Drawing.Point(136, 16)
        Me.txtM22TagNumber.Name = "txtM22TagNumber"
        Me.txtM22TagNumber.Size = New System.Drawing.Size(344, 20)
        Me.txtM22TagNumber.TabIndex = 0
        Me.txtM22TagNumber.Text = ""
        '
        'txtM22MeterSize
        '
        Me.txtM22MeterSize.Location = New System.Drawing.Point(136, 88)
        Me.txtM22MeterSize.Name = "txtM22MeterSize"
        Me.txtM22MeterSize.ReadOnly = True
        Me.txtM22MeterSize.Size = New System.Drawing.Size(48, 20)
        Me.txtM22MeterSize.TabIndex = 14
        Me.txtM22MeterSize.Text = ""
        '
        'lblModelCode
        '
        Me.lblModelCode.AutoSize = True
        Me.lblModelCode.Location = New System.Drawing.Point(16, 304)
        Me.lblModelCode.Name = "lblModelCode"
        Me.lblModelCode.Size = New System.Drawing.Size(68, 16)
        Me.lblModelCode.TabIndex = 1
        Me.lblModelCode.Text = "Model Code:"
        '
        'gbModelM23
        '
        Me.gbModelM23.Controls.Add(Me.cboM23DisplayOption)
        Me.gbModelM23.Controls.Add(Me.txtM23DisplayOption)
        Me.gbModelM23.Controls.Add(Me.lblM23DisplayOption)
        Me.gbModelM23.Controls.Add(Me.txtM23ProcessConnection)
        Me.gbModelM23.Controls.Add(Me.cboM23ProcessConnection)
        Me.gbModelM23.Controls.Add(Me.lblM23ProcessConnection)
        Me.gbModelM23.Controls.Add(Me.txtM23PressureTransducer)
        Me.gbModelM23.Controls.Add(Me.cboM23PressureTransducer)
        Me.gbModelM23.Controls.Add(Me.lblM23PressureTransducer)
        Me.gbModelM23.Controls.Add(Me.txtM23ProcessTemperature)
        Me.gbModelM23.Controls.Add(Me.cboM23ProcessTemperature)
        Me.gbModelM23.Controls.Add(Me.lblM23ProcessTemperature)
        Me.gbModelM23.Controls.Add(Me.txtM23OutputSignal)
        Me.gbModelM23.Controls.Add(Me.cboM23OutputSignal)
        Me.gbModelM23.Controls.Add(Me.lblM23OutputSignal)
        Me.gbModelM23.Controls.Add(Me.txtM23InputPower)
        Me.gbModelM23.Controls.Add(Me.cboM23InputPower)
        Me.gbModelM23.Controls.Add(Me.lblM23InputPower)
        Me.gbModelM23.Controls.Add(Me.txtM23ElectronicsMounting)
        Me.gbModelM23.Controls.Add(Me.cboM23ElectronicsMounting)
        Me.gbModelM23.Controls.Add(Me.lblM23ElectronicsMounting)
        Me.gbModelM23.Controls.Add(Me.txtM23ProbeLength)
        Me.gbModelM23.Controls.Add(Me.cboM23ProbeLength)
        Me.gbModelM23.Controls.Add(Me.lblM23ProbeLength)
        InitializeModelM23GroupAndPages()
        InitializeCatalogueAdapters()
        InitializeApplicationCommands()
        InitializeAccessoryCommandsAndForm()
        End Sub
End Class
