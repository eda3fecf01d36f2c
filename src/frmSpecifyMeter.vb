Option Strict Off
Option Explicit On

Partial Public Class frmSpecifyMeter
    Inherits System.Windows.Forms.Form

    '******************************************************************************
    '   frmSpecifyMeter - allows the user to select the type of meter that is 
    '                     required by the user.  Once the type of meter has been 
    '                     specified, the user can provide sizing information.
    '
    '******************************************************************************

#Region " Windows Form Designer generated code "

    Friend WithEvents OleDbSelectCommand4 As OleDb.OleDbCommand
    ''' <summary>
    ''' The form holds several separate OleDbConnection objects. Each command runs on whichever
    ''' connection is assigned to its Connection property, so changing one connection string does
    ''' not reach the others. A transaction on one connection does not cover work done on another.
    ''' </summary>
    Friend WithEvents OleDbConMeters As OleDb.OleDbConnection
    Friend WithEvents OleDbDeleteCommand6 As OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand6 As OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand6 As OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand6 As OleDb.OleDbCommand
    Friend WithEvents OleDbDaApplication As OleDb.OleDbDataAdapter
    Friend WithEvents OleDbConNewAppUpdate As OleDb.OleDbConnection
    Friend WithEvents btnDelete As Button
    Friend WithEvents OleDbConNewApps As OleDb.OleDbConnection
    Friend WithEvents btnNext As Button
    Friend WithEvents btnPrevious As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents MenuItem13 As MenuItem
    Friend WithEvents OleDbDeleteCommand3 As OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand3 As OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand3 As OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand3 As OleDb.OleDbCommand
    Friend WithEvents Label2 As Label
    Friend WithEvents OleDbDeleteCommand1 As OleDb.OleDbCommand
    Friend WithEvents mnuAbout As MenuItem
    Friend WithEvents OleDbUpdateCommand1 As OleDb.OleDbCommand
    Friend WithEvents StatusBar1 As StatusBar
    Friend WithEvents OleDbInsertCommand1 As OleDb.OleDbCommand
    Friend WithEvents tbPrintPreview As ToolBarButton
    Friend WithEvents OleDbSelectCommand1 As OleDb.OleDbCommand
    Friend WithEvents tbPrint As ToolBarButton
    Friend WithEvents tbStore As ToolBarButton
    Friend WithEvents tbLoad As ToolBarButton
    Friend WithEvents btnDatabaseStore As Button
    Friend WithEvents MenuItem9 As MenuItem
    Friend WithEvents btnDatabaseLoad As Button
    Friend WithEvents MenuItem7 As MenuItem
    Friend WithEvents MenuItem28 As MenuItem
    Friend WithEvents MenuItem24 As MenuItem
    Friend WithEvents MenuItem23 As MenuItem
    ''' <summary>
    ''' Status bar panels are drawn only while the status bar's ShowPanels is True. Otherwise only
    ''' its Text is shown.
    ''' </summary>
    Friend WithEvents sbpDate As StatusBarPanel
    Friend WithEvents MenuItem2 As MenuItem
    Friend WithEvents sbpWarnings As StatusBarPanel
    Friend WithEvents txtM22Material As TextBox
    Friend WithEvents txtSerialNumber As TextBox
    Friend WithEvents txtSpecialNotes As TextBox
    ''' <summary>
    ''' The sizing grid is an ActiveX control hosted through an AxHost wrapper, so the COM control
    ''' must be registered on the machine or the form cannot be created.
    ''' </summary>
    Friend WithEvents fgMeterSizing As AxMSHierarchicalFlexGridLib.AxMSHFlexGrid
    Friend WithEvents gbNotes As GroupBox
    Friend WithEvents OleDbDaInline As OleDb.OleDbDataAdapter
    Friend WithEvents txtSpecifiedMeterWarnings As TextBox
    Friend WithEvents tbNotes As TabPage
    Friend WithEvents tbHelp As ToolBarButton
    Friend WithEvents tbWarnings As TabPage
    Friend WithEvents btnIncrement As Button
    Friend WithEvents btnDecrement As Button
    Friend WithEvents ToolBarButton5 As ToolBarButton
    Friend WithEvents btnRemoveItem As Button
    Friend WithEvents ToolBarButton4 As ToolBarButton
    Friend WithEvents btnRemoveAll As Button
    Friend WithEvents tbPaste As ToolBarButton
    Friend WithEvents OleDbDaMeterAccessories As OleDb.OleDbDataAdapter
    Friend WithEvents tbCopy As ToolBarButton
    Friend WithEvents btnCustomer As Button
    Friend WithEvents OleDbConMeterAccessories As OleDb.OleDbConnection
    Friend WithEvents tbCut As ToolBarButton
    Friend WithEvents OleDbDaModelM23Features As OleDb.OleDbDataAdapter
    Friend WithEvents ToolBarButton3 As ToolBarButton
    Friend WithEvents OleDbDaModelM22Features As OleDb.OleDbDataAdapter
    Friend WithEvents gbModelM22 As GroupBox
    Friend WithEvents gbModelM23 As GroupBox
    Friend WithEvents MenuItem29 As MenuItem
    Friend WithEvents MenuItem16 As MenuItem
    Friend WithEvents ToolBarButton2 As ToolBarButton
    Friend WithEvents MenuItem10 As MenuItem
    Friend WithEvents OleDbDeleteCommand11 As OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand11 As OleDb.OleDbCommand
    Friend WithEvents btnAdd As Button
    Friend WithEvents tbSave As ToolBarButton
    Friend WithEvents OleDbSelectCommand2 As OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand2 As OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand2 As OleDb.OleDbCommand
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents OleDbDeleteCommand2 As OleDb.OleDbCommand
    Friend WithEvents MenuItem31 As MenuItem
    Friend WithEvents tpModelCode As TabPage
    Friend WithEvents tpAccessories As TabPage
    Friend WithEvents tpSizing As TabPage
    Friend WithEvents btnPrintSizing As Button
    Friend WithEvents lblM22MaterialSize As Label
    Friend WithEvents tbOpen As ToolBarButton
    Friend WithEvents cbDoNotPrintMeter As CheckBox
    Friend WithEvents cboM22Material As ComboBox
    ''' <summary>
    ''' Toolbar buttons pick their images by ImageIndex into the toolbar's ImageList. Inserting or
    ''' reordering images changes the icon of every button after that position.
    ''' </summary>
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents cboM22Size As ComboBox
    Friend WithEvents tbNew As ToolBarButton
    Friend WithEvents txtM22MeterSize As TextBox
    Friend WithEvents lblModelCode As Label
    Friend WithEvents ToolBarButton1 As ToolBarButton
    Friend WithEvents txtM22TagNumber As TextBox
    Friend WithEvents ToolBar1 As ToolBar
    Friend WithEvents lblM22TagNumber As Label
    Friend WithEvents lblM22ParentNumber As Label
    Friend WithEvents cboM22ParentModelNumber As ComboBox
    Friend WithEvents txtM23ProcessConnection As TextBox
    Friend WithEvents cboM23ProcessConnection As ComboBox
    Friend WithEvents lblM23ProcessConnection As Label
    Friend WithEvents txtM23PressureTransducer As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents MenuItem6 As MenuItem
    Friend WithEvents txtM22ParentModelNumber As TextBox
    Friend WithEvents MenuItem5 As MenuItem
    Friend WithEvents lblM22ProcessFluid As Label
    Friend WithEvents MenuItem4 As MenuItem
    Friend WithEvents cboM22ProcessFluid As ComboBox
    Friend WithEvents MenuItem3 As MenuItem
    Friend WithEvents txtM22ProcessFluid As TextBox
    Friend WithEvents lblM22Flange As Label
    Friend WithEvents cboM22Flange As ComboBox
    Friend WithEvents txtM22Flange As TextBox
    Friend WithEvents lblM22ElectronicsMounting As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents MenuItem1 As MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents GroupBox3 As GroupBox

    'required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#End Region

    ''' <summary>
    ''' Dim at class level makes these fields Private to the form. Until it is assigned, the index
    ''' is 0 and the flag below is False.
    ''' </summary>
    Dim iMeterIndex As Integer
    ''' <summary>
    ''' The specified meter starts as Nothing, so any member access before it is assigned throws
    ''' NullReferenceException.
    ''' </summary>
    Dim cCurrentlySpecifiedMeter As clsSpecifiedMeter
    Private bUserClick As Boolean
    ''' <summary>
    ''' The four accessory DataSets start as Nothing and must be created before any table is read
    ''' from them or bound to a grid.
    ''' </summary>
    Dim dsSelectedAccessories As DataSet
    Dim dsMeterAccessories As DataSet
    Dim dsInsertionAccessories As DataSet
    Dim dsAvailableAccessories As DataSet
    ''' <summary>
    ''' The application form reference starts as Nothing and must be assigned before this form calls
    ''' back into it.
    ''' </summary>
    Dim fmApplicationForm As frmApplication

    ''' <summary>
    ''' The main window hands itself on: this window's Options, Store and Load go through it. The
    ''' feature lists, the accessory catalogue and the Inline sizes are read here, before the
    ''' caller fills the combos.
    ''' </summary>
    Public Sub New(ByVal frmApp As frmApplication)
        MyBase.New()
        InitializeComponent()
        fmApplicationForm = frmApp
        cCurrentlySpecifiedMeter = New clsSpecifiedMeter
        dsSelectedAccessories = cCurrentlySpecifiedMeter.SelectedAccessories
        dgSelectedAccessories.DataSource = dsSelectedAccessories.Tables("Accessories")
        If colSpecifiedMeters Is Nothing Then
            colSpecifiedMeters = New Collection
        End If
        SetupAccessoriesDataset()
        GetModelM22Information()
        GetModelM23Information()
        GetSpecifiedTableData(OleDbConMeters, OleDbDaInline, "Inline", "", "Inline", dsgDataSetMeters)
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM23Features, "m23_featurelist", "", "M23_featurelist", dsgDataSetMeters)
    End Sub

    ''' <summary>
    ''' Shows a meter: every value is read first, because each combo set below raises its
    ''' SelectedIndexChanged, whose UpdateModelCode copies the half-filled boxes into the meter.
    ''' </summary>
    Public Sub UpdateForm(ByRef cMeter As clsSpecifiedMeter)
        Dim sParent As String = cMeter.ParentNumber
        Dim sFluid As String = cMeter.ProcessFluid
        Dim sConnection As String = cMeter.ProcessConnection_Flange
        Dim sMaterial As String = cMeter.ConnectionMaterial
        Dim sSizeName As String = cMeter.MeterSizeName
        Dim sProbeLength As String = cMeter.ProbeLength_MeterSize
        Dim sMounting As String = cMeter.ElectronicsMounting
        Dim sDisplay As String = cMeter.DisplayOptions
        Dim sPower As String = cMeter.InputPower
        Dim sOutput As String = cMeter.OutputSignal
        Dim sTemperature As String = cMeter.ProcessTemperature
        Dim sTransducer As String = cMeter.PressureTransducer
        Dim sTag As String = cMeter.TagNumber
        Dim sSerial As String = cMeter.SerialNumber
        Dim sNotes As String = cMeter.SpecialNotes
        Dim bPrint As Boolean = cMeter.PrintInfo

        gbModelM22.Visible = (sParent = InlineModel)
        gbModelM23.Visible = Not gbModelM22.Visible
        If sParent = InlineModel Then
            txtM22ParentModelNumber.Text = sParent
            cboM22ParentModelNumber.Text = CStr(cboM22ParentModelNumber.Items(0))
            SelectByOrderCode(cboM22ProcessFluid, dsDataSetM22Features.Tables("ProcessFluid"), sFluid)
            SetupMeterSize(sSizeName)
            cboM22Material.Text = sMaterial
            ' The database keeps no material: its one-letter code leads the size code (S03).
            If sMaterial = "" Then SelectByOrderCode(cboM22Material, dsDataSetM22Features.Tables("Material"), Strings.Left(sProbeLength, 1))
            SelectByOrderCode(cboM22Flange, dsDataSetM22Features.Tables("Flange"), sConnection)
            SelectByOrderCode(cboM22ElectronicsMounting, dsDataSetM22Features.Tables("ElectronicsMounting"), If(sMounting = LocalStr, LocalStr, RemoteStr))
            SelectByOrderCode(cboM22DisplayOption, dsDataSetM22Features.Tables("DisplayOption"), sDisplay)
            SelectByOrderCode(cboM22InputPower, dsDataSetM22Features.Tables("InputPower"), sPower)
            SelectOutputSignal(cboM22OutputSignal, dsDataSetM22Features.Tables("OutputSignal"), sFluid, sOutput)
            SelectByOrderCode(cboM22ProcessTemperature, dsDataSetM22Features.Tables("ProcessTemperature"), sTemperature)
            SelectByOrderCode(cboM22PressureTransducer, dsDataSetM22Features.Tables("PressureTransducer"), sTransducer)
            txtM22ElectronicsMountingM22.Text = sMounting
            txtM22TagNumber.Text = sTag
        Else
            txtM23ParentModelNumber.Text = sParent
            cboM23ParentModelNumber.Text = CStr(cboM23ParentModelNumber.Items(1))
            SelectByOrderCode(cboM23ProcessFluid, dsDataSetM23Features.Tables("ProcessFluid"), sFluid)
            SelectByOrderCode(cboM23ProbeLength, dsDataSetM23Features.Tables("ProbeLength"), sProbeLength)
            SelectByOrderCode(cboM23ProcessConnection, dsDataSetM23Features.Tables("ProcessConnection"), sConnection)
            SelectByOrderCode(cboM23ElectronicsMounting, dsDataSetM23Features.Tables("ElectronicsMounting"), If(sMounting = LocalStr, LocalStr, RemoteStr))
            SelectByOrderCode(cboM23DisplayOption, dsDataSetM23Features.Tables("DisplayOption"), sDisplay)
            SelectByOrderCode(cboM23InputPower, dsDataSetM23Features.Tables("InputPower"), sPower)
            SelectOutputSignal(cboM23OutputSignal, dsDataSetM23Features.Tables("OutputSignal"), sFluid, sOutput)
            SelectByOrderCode(cboM23ProcessTemperature, dsDataSetM23Features.Tables("ProcessTemperature"), sTemperature)
            SelectByOrderCode(cboM23PressureTransducer, dsDataSetM23Features.Tables("PressureTransducer"), sTransducer)
            txtM23ElectronicsMounting.Text = sMounting
            txtM23TagNumber.Text = sTag
        End If
        txtSerialNumber.Text = sSerial
        txtSpecialNotes.Text = sNotes
        cbDoNotPrintMeter.Checked = bPrint

        dsSelectedAccessories = cMeter.SelectedAccessories
        dsAvailableAccessories = cMeter.AvailableAccessories
        dgSelectedAccessories.DataSource = dsSelectedAccessories.Tables("Accessories")
        dgAvailableAccessories.DataSource = dsAvailableAccessories.Tables("Accessories")
        UpdateModelCode()
    End Sub

    ''' <summary>
    ''' Previous and Next show the neighbouring meter of colSpecifiedMeters, Load's "i of n" and
    ''' button states following.
    ''' </summary>
    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click, btnNext.Click
        iMeterIndex += If(sender Is btnNext, 1, -1)
        ShowSpecifiedMeter()
    End Sub

    ''' <summary>
    ''' Delete takes the shown meter out of colSpecifiedMeters and shows its neighbour; with none
    ''' left the window closes. The application has changed, so it can be stored.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        colSpecifiedMeters.Remove(iMeterIndex)
        bApplicationChangesMade = True
        btnDatabaseStore.Enabled = True
        ToolBar1.Buttons.Item(6).Enabled = True
        mnuStoreToDatabase.Enabled = True
        If colSpecifiedMeters.Count = 0 Then
            Close()
            Exit Sub
        End If
        iMeterIndex = Math.Min(iMeterIndex, colSpecifiedMeters.Count)
        ShowSpecifiedMeter()
    End Sub

    Private Sub ShowSpecifiedMeter()
        cCurrentlySpecifiedMeter = colSpecifiedMeters(iMeterIndex)
        UpdateForm(cCurrentlySpecifiedMeter)
        cCurrentlySpecifiedMeter.SpecifiedMeterWarnings = ValidateAll(cCurrentlySpecifiedMeter)
        txtSpecifiedMeterWarnings.Text = cCurrentlySpecifiedMeter.SpecifiedMeterWarnings
        StatusBar1.Panels(0).Text = CStr(iMeterIndex) & " of " & CStr(colSpecifiedMeters.Count)
        btnPrevious.Enabled = iMeterIndex > 1
        btnNext.Enabled = iMeterIndex < colSpecifiedMeters.Count
    End Sub

    Private Sub SelectByOrderCode(ByVal cboBox As ComboBox, ByVal dtFeatures As DataTable, ByVal sOrderCode As String)
        Dim dvView As New DataView(dtFeatures)
        Dim iFound As Integer

        dvView.Sort = "ordercode ASC"
        iFound = dvView.Find(sOrderCode)
        If iFound >= 0 Then
            cboBox.Text = CStr(dvView(iFound).Item("description"))
        End If
        dvView.Dispose()
    End Sub

    ''' <summary>
    ''' For volume meters the output list holds the two fixed HART and MODBUS entries in place of the
    ''' table rows (UpdateOutputSignalCombo).
    ''' </summary>
    Private Sub SelectOutputSignal(ByVal cboBox As ComboBox, ByVal dtFeatures As DataTable, ByVal sFluid As String, ByVal sOrderCode As String)
        If sFluid = V_METER And sOrderCode = ONE_OUTPUT Then
            cboBox.Text = HART_ONLY
        ElseIf sFluid = V_METER And sOrderCode = NO_ALARM_MODBUS_OUTPUT Then
            cboBox.Text = MODBUS_ONLY
        Else
            SelectByOrderCode(cboBox, dtFeatures, sOrderCode)
        End If
    End Sub

    ''' <summary>
    ''' Hands the store on to the main window, which saves the application with every specified
    ''' meter and clears bApplicationChangesMade once the store went through.
    ''' </summary>
    Private Sub StoreToDatabase()
        fmApplicationForm.StoreToDatabase()
        If Not bApplicationChangesMade Then
            btnDatabaseStore.Enabled = False
            ToolBar1.Buttons.Item(6).Enabled = False
            mnuStoreToDatabase.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Hands the load on to the main window. True when another stored application was opened;
    ''' its meters, which btnDatabaseLoad_Click then clears, are put back as this window closes,
    ''' each with its own available accessories as SetupSpecifyForm gives them. The list that this
    ''' window shows, which RemoveAvailableAccessories replaces, is kept for a window that stays open.
    ''' </summary>
    Private Function LoadApplicationFromDatabase() As Boolean
        Dim sApplicationIndex As String = cApplication.ApplicationIndex
        Dim dsShown As DataSet = dsAvailableAccessories

        fmApplicationForm.LoadApplicationFromDatabase()
        Dim colLoaded As Collection = colSpecifiedMeters
        If Not colLoaded Is Nothing Then
            For Each cMeter As clsSpecifiedMeter In colLoaded
                RemoveAvailableAccessories(cMeter)
            Next
        End If
        dsAvailableAccessories = dsShown
        AddHandler Closing, Sub() colSpecifiedMeters = colLoaded
        Return cApplication.ApplicationIndex <> sApplicationIndex
    End Function

    ''' <summary>
    ''' The meter's warnings: the sizing warnings at its size, then the process connection's.
    ''' ResizeMeter also refills the sizing grid with that size.
    ''' </summary>
    Private Function ValidateAll(ByRef cMeter As clsSpecifiedMeter) As String
        Dim sWarnings As String = ""
        Dim cSizedMeter As clsSizedMeters

        ' A meter that has no size yet (the combos are filled before the size is copied) has no
        ' sizing warnings.
        If cMeter.MeterSizeName = "" Then
        ElseIf cMeter.ParentNumber = InlineModel Then
            cSizedMeter = New clsSizedMeters("MODEL_M22")
            cSizedMeter.cMeterM22.MeterSizeName = cMeter.MeterSizeName
            cSizedMeter.cMeterM22.MeterInsideDiameter = cMeter.InsideDiameter
            cSizedMeter.cMeterM22.MeterInsideDiameterUnit = cMeter.InsidiameterUnit
        Else
            cSizedMeter = New clsSizedMeters("MODEL_M23")
            cSizedMeter.cMeterM23.MeterSizeName = cMeter.MeterSizeName
            cSizedMeter.cMeterM23.MeterInsideDiameter = cMeter.InsideDiameter
            cSizedMeter.cMeterM23.MeterInsideDiameterUnit = cMeter.InsidiameterUnit
        End If
        If Not cSizedMeter Is Nothing Then
            ResizeMeter(cSizedMeter)
            With cSizedMeter
                For Each sWarning As String In New String() {.MinFlowWarning, .MaxFlowWarning, .PressureDropWarning, .MinReyWarning, .MaxReyWarning, .MinVelocityWarning, .NomVelocityWarning, .MaxVelocityWarning}
                    If sWarning <> "" Then
                        sWarnings = sWarnings & sWarning & vbCrLf
                    End If
                Next
            End With
        End If
        TestProcessConnection(cMeter, sWarnings)
        Return sWarnings
    End Function

    ''' <summary>
    ''' Adds a warning when the application's maximum pressure is above the rating of the meter's
    ''' flange or flanged connection at ambient temperature: ASME B16.5 Group 2.2 (316 stainless)
    ''' at -29 to 38 deg C for the classes, EN 1092-1 (the PN in bar) for the DIN flanges.
    ''' Wafer and NPT connections have no rating here.
    ''' </summary>
    Private Sub TestProcessConnection(ByRef cMeter As clsSpecifiedMeter, ByRef sWarning As String)
        Dim sRating As String
        Dim dblRatingPsi As Double

        Select Case cMeter.ProcessConnection_Flange
            Case ANSI_150, C150, P150, P150R
                sRating = "150#"
                dblRatingPsi = 275
            Case ANSI_300, C300, P300, P300R
                sRating = "300#"
                dblRatingPsi = 720
            Case ANSI_600, C600, P600, P600R
                sRating = "600#"
                dblRatingPsi = 1440
            Case DN_PN16, C16, P16, P16R
                sRating = "PN 16"
                dblRatingPsi = 16 * 14.5038
            Case DN_PN40, C40, P40, P40R
                sRating = "PN 40"
                dblRatingPsi = 40 * 14.5038
            Case DN_PN64, C64, P64, P64R
                sRating = "PN 64"
                dblRatingPsi = 64 * 14.5038
            Case Else
                Exit Sub
        End Select
        If ConvertPressureTo("psi-G", cApplication.cProcessCondMax) > dblRatingPsi Then
            sWarning = sWarning & "Maximum pressure is above the " & sRating & " rating of the process connection" & vbCrLf
        End If
    End Sub

    ''' <summary>
    ''' A click is the user's own choice (SelectedIndexChanged also runs while the form is filled):
    ''' it marks the application changed, and a click on the size lets cboM22Size resize the meter.
    ''' </summary>
    Private Sub cboModelCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboM22DisplayOption.Click, cboM22ElectronicsMounting.Click, cboM22Flange.Click, cboM22InputPower.Click, cboM22Material.Click, cboM22OutputSignal.Click, cboM22ParentModelNumber.Click, cboM22PressureTransducer.Click, cboM22ProcessFluid.Click, cboM22ProcessTemperature.Click, cboM22Size.Click, cboM23DisplayOption.Click, cboM23ElectronicsMounting.Click, cboM23InputPower.Click, cboM23OutputSignal.Click, cboM23ParentModelNumber.Click, cboM23PressureTransducer.Click, cboM23ProbeLength.Click, cboM23ProcessFluid.Click, cboM23ProcessTemperature.Click
        If sender Is cboM22Size Then
            bUserClick = True
        End If
        MarkApplicationChanged()
    End Sub

    Private Sub txtTagNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtM22TagNumber.TextChanged, txtM23TagNumber.TextChanged
        cCurrentlySpecifiedMeter.TagNumber = CType(sender, TextBox).Text
        MarkApplicationChanged()
    End Sub

    Private Sub MarkApplicationChanged()
        bApplicationChangesMade = True
        btnDatabaseStore.Enabled = True
        ToolBar1.Buttons.Item(6).Enabled = True
        mnuStoreToDatabase.Enabled = True
    End Sub

    ' Mono's DataGrid edits its current cell when it takes the focus, read-only or not; with no
    ' rows it edits row 0 and throws, unless the bound table offers no new row. Its Tab, arrow and
    ' End keys move to a row -1 there and throw too, so an empty grid keeps its keys to itself.
    Private Sub dgAccessories_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgSelectedAccessories.DataSourceChanged, dgAvailableAccessories.DataSourceChanged
        If TypeOf sender.DataSource Is DataTable Then sender.DataSource.DefaultView.AllowNew = False
    End Sub

    Private Sub dgAccessories_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs) Handles dgSelectedAccessories.PreviewKeyDown, dgAvailableAccessories.PreviewKeyDown
        e.IsInputKey = TypeOf sender.DataSource Is DataTable AndAlso sender.DataSource.Rows.Count = 0
    End Sub

End Class
