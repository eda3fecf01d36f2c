' Moves application data between the shared cApplication object and the form's controls, saves it
' to the database, and runs meter sizing. UpdateFormWithApp fills the controls from cApplication.
' StoreToDatabase goes the other way: it calls CollectApplicationData, checks the required process
' values, gets a name and optionally a customer, then writes the application row before any
' dependent rows. The size-meters handler also calls CollectApplicationData, rejects any
' over-limit temperature, and then calls SizeMeters. SizeMeters rebuilds colSizedMeters, fills the
' grid and rearranges the layout to show the results.
Partial Public Class frmApplication
    Inherits System.Windows.Forms.Form

#Region "Application Form Classes"
#Region "Application Form Subroutines"
    ''' <summary>
    ''' The nine min/nom/max boxes are cleared first and then refilled. The pipe block writes only
    ''' the controls that belong to the stored pipe type.
    ''' </summary>
    Public Sub UpdateFormWithApp()

        txtFlowRateMin.Clear()
        txtFlowRateNom.Clear()
        txtFlowRateMax.Clear()

        txtTemperatureMin.Clear()
        txtTemperatureNom.Clear()
        txtTemperatureMax.Clear()

        txtPressureMin.Clear()
        txtPressureNom.Clear()
        txtPressureMax.Clear()

        txtApplicationName.Text = cApplication.ApplicationName
        cboFluidType.Text = cApplication.ApplicationFluidType
        cboFluid.Text = cApplication.ApplicationFluid
        ' A pipe type other than these three strings writes none of the pipe controls, so they
        ' keep whatever they showed before.
        Select Case (cApplication.cPipeData.ApplicationPipeType)
            Case "ANSI Pipe"
                cboTypeOfPipe.Text = cApplication.cPipeData.ApplicationPipeType
                cboPipeOD.Text = cApplication.cPipeData.ApplicationPipeOD
                cboPipeSchedule.Text = cApplication.cPipeData.ApplicationPipeSchedule
                txtInsideDiameter.Text = cApplication.cPipeData.PipeInsideDiameter
                cboPipeUnit.Text = cApplication.cPipeData.ApplicationPipeUnits
            Case "DIN Pipe"
                cboTypeOfPipe.Text = cApplication.cPipeData.ApplicationPipeType
                cboDIN_Number.Text = cApplication.cPipeData.DIN_Number
                txtInsideDiameter.Text = cApplication.cPipeData.PipeInsideDiameter
                cboPipeUnit.Text = cApplication.cPipeData.ApplicationPipeUnits
            ' For "Other", the same inside diameter goes into both txtOtherInsideDiameter and the
            ' shared txtInsideDiameter.
            Case "Other"
                cboTypeOfPipe.Text = cApplication.cPipeData.ApplicationPipeType
                txtOtherInsideDiameter.Text = cApplication.cPipeData.PipeInsideDiameter
                txtOtherWallThickness.Text = cApplication.cPipeData.AppOtherWallThick
                txtOtherOutsideDia.Text = cApplication.cPipeData.AppOtherOutsideDia
                txtInsideDiameter.Text = cApplication.cPipeData.PipeInsideDiameter
                cboPipeUnit.Text = cApplication.cPipeData.ApplicationPipeUnits
        End Select
        ' Flow-rate unit and time, and the temperature unit below, are read from the Max condition
        ' only. The Min and Nom unit fields are not shown.
        txtFlowRateMin.Text = cApplication.cProcessCondMin.FlowRateValue
        txtFlowRateNom.Text = cApplication.cProcessCondNom.FlowRateValue
        txtFlowRateMax.Text = cApplication.cProcessCondMax.FlowRateValue
        cboFlowRateUnit.Text = cApplication.cProcessCondMax.FlowRateUnit
        cboFlowRateTime.Text = cApplication.cProcessCondMax.FlowRateTime
        txtTemperatureMin.Text = cApplication.cProcessCondMin.TemperatureValue
        txtTemperatureNom.Text = cApplication.cProcessCondNom.TemperatureValue
        txtTemperatureMax.Text = cApplication.cProcessCondMax.TemperatureValue
        cboTemperatureUnits.Text = cApplication.cProcessCondMax.TemperatureUnit

        txtPressureMin.Text = cApplication.cProcessCondMin.PressureValue
        txtPressureNom.Text = cApplication.cProcessCondNom.PressureValue
        txtPressureMax.Text = cApplication.cProcessCondMax.PressureValue
        ' Pressure unit and gauge/absolute come from the Nom condition rather than from Max.
        cboPressureUnit.Text = cApplication.cProcessCondNom.PressureUnit
        cboAbsoluteGuage.Text = cApplication.cProcessCondNom.PressureGuageAbsolute

    End Sub
    Private Sub btnDatabaseStore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDatabaseStore.Click
        StoreToDatabase()
    End Sub
    ''' <summary>
    ''' CollectApplicationData runs before validation, so cApplication reflects the controls even
    ''' when a check below stops the save.
    ''' </summary>
    Friend Sub StoreToDatabase()
        CollectApplicationData()

        Dim lCustomerEntry As Int32

        ' "Saturated Pressure" steam needs only flow and pressure, so its temperature boxes may
        ' stay blank. "Saturated Temperature" needs only flow and temperature. Every other steam
        ' fluid and every non-steam fluid needs all nine values.
        If cboFluidType.Text = "Steam" Then
            Select Case cboFluid.Text
                Case "Saturated Pressure"
                    If txtFlowRateMin.Text = "" Or txtFlowRateNom.Text = "" Or txtFlowRateMax.Text = "" Or txtPressureMin.Text = "" Or txtPressureNom.Text = "" Or txtPressureMax.Text = "" Then
                        MsgBox("Not all of the process parameters have been entered." & Chr(13) & "Enter all of the process parameters.", MsgBoxStyle.Critical, "Process Parameter Error")
                        Exit Sub
                    End If
                Case "Saturated Temperature"
                    If txtFlowRateMin.Text = "" Or txtFlowRateNom.Text = "" Or txtFlowRateMax.Text = "" Or txtTemperatureMin.Text = "" Or txtTemperatureNom.Text = "" Or txtTemperatureMax.Text = "" Then
                        MsgBox("Not all of the process parameters have been entered." & Chr(13) & "Enter all of the process parameters.", MsgBoxStyle.Critical, "Process Parameter Error")
                        Exit Sub
                    End If
                Case Else
                    If txtFlowRateMin.Text = "" Or txtFlowRateNom.Text = "" Or txtFlowRateMax.Text = "" Or txtTemperatureMin.Text = "" Or txtTemperatureNom.Text = "" Or txtTemperatureMax.Text = "" Or txtPressureMin.Text = "" Or txtPressureNom.Text = "" Or txtPressureMax.Text = "" Then
                        MsgBox("Not all of the process parameters have been entered." & Chr(13) & "Enter all of the process parameters.", MsgBoxStyle.Critical, "Process Parameter Error")
                        Exit Sub
                    End If
            End Select
        Else
            If txtFlowRateMin.Text = "" Or txtFlowRateNom.Text = "" Or txtFlowRateMax.Text = "" Or txtTemperatureMin.Text = "" Or txtTemperatureNom.Text = "" Or txtTemperatureMax.Text = "" Or txtPressureMin.Text = "" Or txtPressureNom.Text = "" Or txtPressureMax.Text = "" Then
                MsgBox("Not all of the process parameters have been entered." & Chr(13) & "Enter all of the process parameters.", MsgBoxStyle.Critical, "Process Parameter Error")
                Exit Sub
            End If
        End If

        ' An empty ApplicationIndex means the application has never been saved, so it needs a
        ' name. Cancelling the InputBox returns an empty string, which aborts the save here.
        If cApplication.ApplicationIndex.ToString = "" Then
            cApplication.ApplicationName = InputBox("Please Enter An Application Name", "Application Name")
            txtApplicationName.Text = cApplication.ApplicationName.ToString
            If cApplication.ApplicationName.ToString = "" Then
                MsgBox("Cannot save application data without an Application Name", MsgBoxStyle.Critical, "Input Error")
                Exit Sub
            End If
        End If

        'if a customer is not associated with the sizing data
        If cCustomer.CustomerIndex = "" Then
            ' Answering No, or closing the picker without choosing a customer, still continues the
            ' save with no customer attached.
            Dim iMsgBox As MsgBoxResult = MsgBox("A customer is not associatied with this application." & Chr(13) & "Associate a customer?", MsgBoxStyle.YesNo, "Associate a customer")
            If iMsgBox = MsgBoxResult.Yes Then
                Dim fCustomerWindow As New frmDataBaseOpen
                fCustomerWindow.DataGrid1.DataSource = fCustomerWindow.dsDataSetCustomer.Customer
                fCustomerWindow.ShowDialog()
                Select Case fCustomerWindow.btnOpen.DialogResult
                    Case DialogResult.OK
                        ' The grid's current row position is turned into a customer key by
                        ' GetCustomerIndex. That customer's details are then read into cCustomer.
                        lCustomerEntry = cCustomer.GetCustomerIndex(OleDbConNewApps, OleDbDaNewApps, fCustomerWindow.DataGrid1.CurrentRowIndex)
                        cCustomer.ReadCustomerInformation(OleDbConNewApps, OleDbDaNewApps, lCustomerEntry)
                End Select
                fCustomerWindow.Dispose()
            End If
        End If

        ' The application row is written first because the dependent tables below are stored only
        ' once ApplicationIndex is set.
        UpdateApplicationTable(OleDbConNewAppUpdate, OleDbDaApplication)
        ' A failed insert leaves the application with no Index: nothing more is stored.
        If cApplication.ApplicationIndex = "" Then Exit Sub
        ' Pipe data and the three process-parameter tables are written in this order. A
        ' fluid-specific table is written only for the three custom fluid types, and for any other
        ' fluid type none is.
        UpdatePipeTable(OleDbConNewAppUpdate, OleDbDaAppPipes)
        UpdateProcessParametersFlowRate(OleDbConNewAppUpdate, OleDbDaProcessParams)
        UpdateProcessParametersTemperature(OleDbConNewAppUpdate, OleDbDaProcessParams)
        UpdateProcessParametersPressure(OleDbConNewAppUpdate, OleDbDaProcessParams)
        If cboFluidType.Text = "Other Gas" Then
            UpdateOtherGasParameters(OleDbConNewAppUpdate, OleDbDaOtherGas)
        ElseIf cboFluidType.Text = "Other Liquid" Then
            UpdateOtherLiquidParameters(OleDbConNewAppUpdate, OleDbDaOtherLiquids)
        ElseIf cboFluidType.Text = "Liquified Gas" Then
            UpdateLiquifiedGasParameters(OleDbConNewAppUpdate, OleDbDaLiquifiedGas)
        End If

        ' Accessories are saved together with specified meters, and only when the collection
        ' exists and holds at least one meter.
        If Not colSpecifiedMeters Is Nothing Then
            If colSpecifiedMeters.Count > 0 Then
                SaveSpecifiedMeters(OleDbConNewAppUpdate, OleDbDaSpecMeters)
                SaveSpecifiedAccessories(OleDbConNewAppUpdate, OleDbDaAccessories)
            End If
        End If
        ' Reached only when every earlier check passed. Clearing the flag and disabling Store and
        ' toolbar button 6 marks the application as saved until something changes again.
        bApplicationChangesMade = False
        btnDatabaseStore.Enabled = False
        ToolBar1.Buttons(6).Enabled = False
    End Sub

    ''' <summary>
    ''' Reuses the open dialog, relabelled for deletion and bound to the application review table.
    ''' Nothing happens here after it closes except disposal.
    ''' </summary>
    Private Sub mnuDeleteApplication_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteApplication.Click

        Dim fGridWindow As New frmDataBaseOpen
        fGridWindow.btnOpen.Text = "Delete"
        fGridWindow.btnCancel.Text = "Close"
        fGridWindow.Text = "Delete From Database"
        fGridWindow.DataGrid1.PreferredColumnWidth = 100
        fGridWindow.DataGrid1.DataSource = fGridWindow.dsApplicationReview.Application

        fGridWindow.DataGrid1.CaptionText = "Applications"
        fGridWindow.ShowDialog()
        fGridWindow.Dispose()
    End Sub

    ''' <summary>
    ''' Handles both the button and the menu item.
    ''' </summary>
    Private Sub btnSizeMeters_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSizeMeters.Click, mnuSizeMeters.Click
        'by the time this event is entered, all the application data has been entered
        'by using the gui (ie, fluid type and fluid are chosen, pipe size is chosen and
        'all process condition values have been entered
        Try
            CollectApplicationData()

            ' Each of min, nom and max is converted to deg F before being compared with
            ' MAXIMUM_TEMPERATURE, so the limit applies whatever unit was entered. The message
            ' quotes 750.0°F; with that limit, 400 °C (752 °F) is refused while 398 °C (748.4 °F)
            ' passes.
            If ConvertTemperatureTo("deg F", cApplication.cProcessCondMin) > MAXIMUM_TEMPERATURE Or ConvertTemperatureTo("deg F", cApplication.cProcessCondNom) > MAXIMUM_TEMPERATURE Or ConvertTemperatureTo("deg F", cApplication.cProcessCondMax) > MAXIMUM_TEMPERATURE Then
                MsgBox("Temperature value cannot exceed 750.0°F (398.88°C)" & vbCrLf & "Change the maximum temperature input to less than 750.0°F (398.88°C)", MsgBoxStyle.Critical, "Temperature Input Error")
            Else
                SizeMeters()
            End If
        Catch
            'this catches an unknown error that has not been fixed
            MsgBox("Unknown error in meter inputs." & vbCrLf & "Check meter specification inputs.", MsgBoxStyle.Critical, "Meter Input Error")
        End Try
        ' SizeMeters sets the wait cursor. If it throws, control jumps to the Catch above, so the
        ' cursor is reset here on every path.
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs only after the temperature check in btnSizeMeters_Click has passed. Any exception it
    ''' raises is reported by that handler's Catch.
    ''' </summary>
    Private Sub SizeMeters()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        'Sized meters information is gathered and output to the screen
        If colSizedMeters Is Nothing Then
            ' Both branches end with a fresh, empty collection, so results from an earlier sizing
            ' run never accumulate.
            colSizedMeters = New Collection
        Else
            colSizedMeters = Nothing
            colSizedMeters = New Collection
        End If

        ' Insertion meters are fetched through the pipe connection and inline meters through the
        ' meters connection. Both are fetched before DoSizing and FillDataGrid use colSizedMeters.
        GetInsertionMeter(oledbConnPipes, OleDbDaPipes)
        GetInlineMeter(OleDbConMeters, OleDbDaMeters)

        'gets the data from the database and performs sizing
        DoSizing()

        'fill the datagrid
        FillDataGrid(fgSizedMeters, colSizedMeters)

        ' Process conditions move up to where the application name was and align with the piping
        ' group.
        With gbProcessConditions
            .Top = lblApplicationName.Top
            .Left = gbPipingConfiguration.Left
        End With

        With gbSizedMeters
            ' The results group sits 5 px below process conditions and stretches to 5 px above the
            ' status bar. For example, a top of 10, a height of 200 and a status bar at 600 give a
            ' top of 215 and a height of 380.
            .Top = gbProcessConditions.Top + gbProcessConditions.Height + 5
            .Left = gbProcessConditions.Left
            .Width = gbProcessConditions.Width
            .Height = sbStatus.Top - .Top - 5
        End With

        With fgSizedMeters
            ' The grid is inset 10 px on each side, 20 px from the top and 10 px from the bottom
            ' of its group box.
            .Width = gbSizedMeters.Width - 20
            .Height = gbSizedMeters.Height - 30
            .Top = 20
            .Left = 10
        End With

        'this is all output to the screen
        'with most already gathered and in global variables
        gbSizedMeters.Visible = True
        ' The name controls are hidden and btnAddEditFluid becomes an "Application" button.
        ' Image.FromFile throws if the icon is missing from the startup folder, and the caller's
        ' Catch then reports a generic input error.
        lblApplicationName.Visible = False
        txtApplicationName.Visible = False
        btnAddEditFluid.Text = "Application"
        btnAddEditFluid.Image = Image.FromFile(Application.StartupPath & "/application.ico")
        btnAddEditFluid.Enabled = True
        btnCustomer.Visible = False

        ' Panel 0 summarises the pipe. For example, ANSI pipe with OD "2" and schedule "40" shows
        ' "2 Schedule 40", while a pipe type matching none of the three cases leaves the panel
        ' unchanged.
        Select Case cApplication.cPipeData.ApplicationPipeType
            Case "ANSI Pipe"
                sbStatus.Panels(0).Text = cApplication.cPipeData.ApplicationPipeOD.ToString & " "
                sbStatus.Panels(0).Text = sbStatus.Panels(0).Text & "Schedule " & cApplication.cPipeData.ApplicationPipeSchedule.ToString
            Case "DIN Pipe"
                sbStatus.Panels(0).Text = "DN " & cApplication.cPipeData.DIN_Number & " "
                sbStatus.Panels(0).Text = sbStatus.Panels(0).Text & "Inside Diameter = " & cApplication.cPipeData.PipeInsideDiameter
            Case "Other"
                sbStatus.Panels(0).Text = "Other Pipe, Inside Diameter = " & cApplication.cPipeData.PipeInsideDiameter & " "
                ' Only the "Other" summary adds the unit after the diameter; the DIN text has
                ' none.
                sbStatus.Panels(0).Text = sbStatus.Panels(0).Text & cApplication.cPipeData.ApplicationPipeUnits
        End Select

        sbStatus.Panels(1).Text = "Choose a meter that will fit your application"
        btnSpecifyMeter.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

#End Region
#End Region
End Class
