' Builds the main sizing form: it declares the form's designer controls, OleDb adapters, commands
' and connections, and its constructor prepares everything the form needs before it appears. The
' constructor runs InitializeComponent first, then points seven connections at two Jet databases
' and loads defaults, unit tables and meter tables into datasets. Next it creates the application
' and customer objects and fills the combos and process controls. Finally it clears the change
' flag and shows a splash screen without blocking. Connection strings must be set before any table
' is read, and the setup calls run only after that data is loaded.
#Region " Imports "

Imports System.Math
Imports System.Web.Mail
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

#End Region

Imports System.Diagnostics.Process

Partial Public Class frmApplication
    Inherits System.Windows.Forms.Form

#Region "Components"
    ''' <summary>
    ''' Each field is declared WithEvents, so any handler with a Handles clause naming it attaches
    ''' when InitializeComponent assigns the field; renaming a field breaks those clauses at compile
    ''' time.
    ''' </summary>
    Friend WithEvents OleDbUpdateCommand10 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand10 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand10 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' The numbered select, insert, update and delete commands are matched to these adapters inside
    ''' InitializeComponent, so the number in a command's name does not show which adapter uses it.
    ''' </summary>
    Friend WithEvents OleDbDaProcessParams As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbDaAppPipes As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand11 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDaSpecMeters As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbDaOtherLiquids As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbDaApplication As System.Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' This and OleDbConNewApps are set to the same NewApps.mdb connection string in the
    ''' constructor, so each can be opened and closed without affecting the other.
    ''' </summary>
    Friend WithEvents OleDbConNewAppUpdate As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbConNewApps As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbInsertCommand11 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand10 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDaAccessories As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbUpdateCommand11 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand6 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' The grid is a wrapper around an ActiveX control, so the COM flex-grid control must be
    ''' registered on the machine or InitializeComponent fails when it creates the grid.
    ''' </summary>
    Friend WithEvents fgSizedMeters As AxMSHierarchicalFlexGridLib.AxMSHFlexGrid
    Friend WithEvents OleDbDeleteCommand11 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand6 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand12 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand14 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand6 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand12 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand14 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand13 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand6 As System.Data.OleDb.OleDbCommand
    Friend WithEvents lblViscosityUnits As System.Windows.Forms.Label
    Friend WithEvents lblDensityUnits As System.Windows.Forms.Label
    Friend WithEvents OleDbUpdateCommand13 As System.Data.OleDb.OleDbCommand
    Friend WithEvents lblViscosity As System.Windows.Forms.Label
    Friend WithEvents OleDbSelectCommand13 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' Density and viscosity minimum, nominal and maximum values are held in Labels, which the user
    ''' cannot edit, while flow, temperature and pressure use TextBoxes.
    ''' </summary>
    Friend WithEvents lblViscosityMin As System.Windows.Forms.Label
    Friend WithEvents lblViscosityNom As System.Windows.Forms.Label
    Friend WithEvents lblViscosityMax As System.Windows.Forms.Label
    Friend WithEvents OleDbDaNewApps As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents lblDensityMax As System.Windows.Forms.Label
    Friend WithEvents lblDensityNom As System.Windows.Forms.Label
    Friend WithEvents lblDensityMin As System.Windows.Forms.Label
    Friend WithEvents lblDensity As System.Windows.Forms.Label
    Friend WithEvents cboAbsoluteGuage As System.Windows.Forms.ComboBox
    Friend WithEvents txtPressureMin As System.Windows.Forms.TextBox
    Friend WithEvents txtPressureNom As System.Windows.Forms.TextBox
    Friend WithEvents OleDbDeleteCommand13 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDaFlangeTest As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents cboPressureUnit As System.Windows.Forms.ComboBox
    Friend WithEvents lblPressure As System.Windows.Forms.Label
    Friend WithEvents lblTemperature As System.Windows.Forms.Label
    Friend WithEvents txtTemperatureMin As System.Windows.Forms.TextBox
    Friend WithEvents txtTemperatureNom As System.Windows.Forms.TextBox
    Friend WithEvents OleDbSelectCommand5 As System.Data.OleDb.OleDbCommand
    Friend WithEvents txtTemperatureMax As System.Windows.Forms.TextBox
    Friend WithEvents cboTemperatureUnits As System.Windows.Forms.ComboBox
    Friend WithEvents lblUnits As System.Windows.Forms.Label
    Friend WithEvents txtFlowRateMax As System.Windows.Forms.TextBox
    Friend WithEvents lblMaximum As System.Windows.Forms.Label
    Friend WithEvents lblNominal As System.Windows.Forms.Label
    Friend WithEvents OleDbDeleteCommand8 As System.Data.OleDb.OleDbCommand
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents txtFlowRateNom As System.Windows.Forms.TextBox
    Friend WithEvents txtFlowRateMin As System.Windows.Forms.TextBox
    Friend WithEvents lblMinimum As System.Windows.Forms.Label
    Friend WithEvents lblFlowRate As System.Windows.Forms.Label
    Friend WithEvents OleDbSelectCommand12 As System.Data.OleDb.OleDbCommand
    Friend WithEvents gbProcessConditions As System.Windows.Forms.GroupBox
    Friend WithEvents OleDbInsertCommand5 As System.Data.OleDb.OleDbCommand
    Friend WithEvents lblPipeUnit As System.Windows.Forms.Label
    Friend WithEvents cboPipeUnit As System.Windows.Forms.ComboBox
    Friend WithEvents txtInsideDiameter As System.Windows.Forms.TextBox
    Friend WithEvents lblInsideDiameter As System.Windows.Forms.Label
    Friend WithEvents OleDbUpdateCommand8 As System.Data.OleDb.OleDbCommand
    Friend WithEvents lblSchedule As System.Windows.Forms.Label
    Friend WithEvents mnuDeleteUserGas As System.Windows.Forms.MenuItem
    Friend WithEvents cboPipeSchedule As System.Windows.Forms.ComboBox
    Friend WithEvents lblPipeOD As System.Windows.Forms.Label
    Friend WithEvents cboPipeOD As System.Windows.Forms.ComboBox
    Friend WithEvents cboTypeOfPipe As System.Windows.Forms.ComboBox
    Friend WithEvents lblTypeOfPipe As System.Windows.Forms.Label
    Friend WithEvents gbPipingConfiguration As System.Windows.Forms.GroupBox
    Friend WithEvents lblApplicationName As System.Windows.Forms.Label
    Friend WithEvents OleDbSelectCommand9 As System.Data.OleDb.OleDbCommand
    Friend WithEvents btnAddEditFluid As System.Windows.Forms.Button
    Friend WithEvents cboFluid As System.Windows.Forms.ComboBox
    Friend WithEvents OleDbInsertCommand8 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' Timer1 is a Windows Forms timer, so its Tick handler runs on the UI thread and may touch
    ''' controls directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cboFluidType As System.Windows.Forms.ComboBox
    Friend WithEvents DeleteUserLiquid As System.Windows.Forms.MenuItem
    Friend WithEvents lblFluid As System.Windows.Forms.Label
    Friend WithEvents txtApplicationName As System.Windows.Forms.TextBox
    Friend WithEvents tbHelp As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbSpecifyMeter As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbPaste As System.Windows.Forms.ToolBarButton
    Friend WithEvents OleDbInsertCommand9 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand8 As System.Data.OleDb.OleDbCommand
    Friend WithEvents tbCopy As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbCut As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents tbSaveToDatabase As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbDatabaseLoad As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbOpen As System.Windows.Forms.ToolBarButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents tbNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents OleDbDeleteCommand7 As System.Data.OleDb.OleDbCommand
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents OleDbUpdateCommand5 As System.Data.OleDb.OleDbCommand
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewRecord As System.Windows.Forms.MenuItem
    Friend WithEvents OleDbUpdateCommand7 As System.Data.OleDb.OleDbCommand
    Friend WithEvents mnuDatabaseStore As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDatabaseLoad As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSaveFile As System.Windows.Forms.MenuItem
    Friend WithEvents OleDbDeleteCommand5 As System.Data.OleDb.OleDbCommand
    Friend WithEvents mnuOpen As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem29 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNew As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents btnClearPressure As System.Windows.Forms.Button
    Friend WithEvents btnClearTemperature As System.Windows.Forms.Button
    Friend WithEvents btnClearFlowRate As System.Windows.Forms.Button
    Friend WithEvents OleDbInsertCommand7 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand14 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand14 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand15 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand15 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDaLiquifiedGas As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents mnuDeleteApplication As System.Windows.Forms.MenuItem
    Friend WithEvents mnuQuote_email As System.Windows.Forms.MenuItem
    Friend WithEvents OleDbInsertCommand12 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand7 As System.Data.OleDb.OleDbCommand
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChangeUnits As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A System.Timers.Timer raises Elapsed on a thread-pool thread unless SynchronizingObject is
    ''' set, so any handler that closes or updates fmSplash needs SynchronizingObject set or must
    ''' marshal the call through Invoke.
    ''' </summary>
    Friend WithEvents tmrSplash As System.Timers.Timer
    Friend WithEvents OleDbDeleteCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents mnuOptions As System.Windows.Forms.MenuItem
    Friend WithEvents btnCustomer As System.Windows.Forms.Button
    Friend WithEvents OleDbSelectCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents mnuCopy As System.Windows.Forms.MenuItem
    Friend WithEvents OleDbUpdateCommand9 As System.Data.OleDb.OleDbCommand
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents OleDbDaOtherGas As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbDeleteCommand9 As System.Data.OleDb.OleDbCommand
    Friend WithEvents mnuSizingHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents gbSizedMeters As System.Windows.Forms.GroupBox
    Friend WithEvents mnuPaste As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' This is one of five connections that the constructor points at DCsizing.mdb, and it is the
    ''' one the meter tables are loaded through.
    ''' </summary>
    Friend WithEvents OleDbConMeters As System.Data.OleDb.OleDbConnection
    Friend WithEvents mnuPrintHeader As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAddCustomer As System.Windows.Forms.MenuItem
    Friend WithEvents OleDbDaMeters As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
#End Region

    ''' <summary>
    ''' Holds the splash form created at the end of the constructor, which keeps it reachable after
    ''' the constructor returns.
    ''' </summary>
    Private fmSplash As frmSplashScreen

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The order of steps matters: controls must exist before the connections are configured, the
    ''' connections before any table load, and the loaded data before the objects and setup calls
    ''' that follow.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Everything Sub Main's CheckStartup and the Load event read is set up here. The reference
        ' tables are in DCsizing.mdb and the saved applications in NewApps.mdb, in the program's
        ' Databases folder.
        Dim sConnection As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & AppDataPath
        ' Five separate connection objects share one database file. Changing the file name means
        ' editing every one of these lines.
        oledbConnPipes.ConnectionString = sConnection & "DCsizing.mdb"
        OleDbConUnits.ConnectionString = sConnection & "DCsizing.mdb"
        OleDbConFluid.ConnectionString = sConnection & "DCsizing.mdb"
        OleDbConDefaults.ConnectionString = sConnection & "DCsizing.mdb"
        OleDbConMeters.ConnectionString = sConnection & "DCsizing.mdb"
        ' Both NewApps.mdb connections get identical strings, so the Jet provider opens the same
        ' file through two independent connections.
        OleDbConNewApps.ConnectionString = sConnection & "NewApps.mdb"
        OleDbConNewAppUpdate.ConnectionString = sConnection & "NewApps.mdb"

        ' clsApplicationInfo's constructor reads cDefaults, and every conversion reads the unit
        ' tables.
        cDefaults = New clsDefaults
        ' InitializeDefaults receives the defaults connection and adapter, and it runs before the
        ' unit tables are loaded.
        cDefaults.InitializeDefaults(OleDbConDefaults, OleDbDaDefaults)
        Dim sTable As String
        ' The same connection, adapter and dataset are reused for all eight tables, with only the
        ' table name changing per call. Each name must match a table in DCsizing.mdb, so adding a
        ' unit category means adding its name here.
        For Each sTable In New String() {"Density", "Viscosity", "Length", "TimeBase", "Temperature", "Pressure", "Flow", "mass"}
            GetAllDatabaseTableInfo(OleDbConUnits, OleDbDaUnits, dsgDataSetUnits, sTable)
        Next
        ' The meter tables go into their own dataset, dsgDataSetMeters, separate from the unit
        ' tables, and both are loaded through the one meters adapter.
        GetAllDatabaseTableInfo(OleDbConMeters, OleDbDaMeters, dsgDataSetMeters, "Inline")
        GetAllDatabaseTableInfo(OleDbConMeters, OleDbDaMeters, dsgDataSetMeters, "M23_featurelist")
        ' The customer object is created alongside the application object, before any control
        ' setup runs.
        cApplication = New clsApplicationInfo
        cCustomer = New clsCustomer

        ' These calls fill controls, so they must come after InitializeComponent and after the
        ' data loads above.
        SetupFluidTypeCombo()
        SetupPipeTypeCombo()
        SetupProcessUnits()
        SetupProcessControls()
        ' ToShortDateString formats the date using the current culture, so the status bar text
        ' varies with regional settings.
        sbpDate.Text = Today.ToShortDateString
        ' Cleared last, so that any change the setup calls flag while filling controls does not
        ' count as an unsaved user edit.
        bApplicationChangesMade = False

        ' Show is modeless, so the constructor returns at once and the splash stays open until
        ' other code closes it through fmSplash.
        fmSplash = New frmSplashScreen
        fmSplash.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, that is, on an explicit
        ' Dispose call and never from the finalizer. components stays Nothing when the designer
        ' created no container, and that case is skipped.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base class is always called, whatever disposing is, so the form's own handle and
        ' child controls are released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#End Region

End Class
