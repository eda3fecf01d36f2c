Imports System.Data.OleDb

Module modDatabaseAccess

    ''' <summary>
    ''' Errors are shown in a message box and not passed on, so the caller gets whatever Fill added
    ''' before the failure.
    ''' </summary>
    Public Sub GetAllDatabaseTableInfo(ByRef oledbConnection As OleDbConnection, _
            ByRef oledbDataAdapter As OleDbDataAdapter, ByRef dsDataSet As DataSet, _
            ByVal sTableName As String)

        Dim sSelect As String

        Try
            ' Get a data table object.
            sSelect = "SELECT * FROM " & sTableName
            oledbDataAdapter.SelectCommand.CommandText = sSelect

            ' Open the specified connection.
            If oledbConnection.State = ConnectionState.Closed Then
                oledbConnection.Open()
            Else
                oledbConnection.Close()
                oledbConnection.Open()
            End If

            ' Fill the dataset from the data adapter.
            oledbDataAdapter.Fill(dsDataSet, sTableName)

        Catch
            ' Let the user know what went wrong.
            MsgBox("Error opening database " & sTableName, MsgBoxStyle.Critical, _
                    sTableName & "Data Table Error")
        End Try

        ' This runs after the Try block, so the connection is closed whether or not the fill
        ' succeeded.
        oledbConnection.Close()

    End Sub

    ''' <summary>
    ''' sConstraint is appended verbatim after a space, so it must be a complete clause, for example
    ''' "WHERE appindex = 5", or empty. There is no Try here, so errors from Open or Fill go to the
    ''' caller.
    ''' </summary>
    Public Sub GetSpecifiedTableData(ByRef oledbConnection As OleDbConnection, _
            ByRef oledbDataAdapter As OleDbDataAdapter, ByVal sTableName As String, _
            ByVal sConstraint As String, ByVal sDataTableName As String, _
            ByRef dsDataSet As DataSet)

        Dim nRowCount As Integer

        With oledbDataAdapter.SelectCommand
            .CommandText = "SELECT * FROM " & sTableName
            .CommandText += " " & sConstraint
        End With
        If oledbConnection.State = ConnectionState.Closed Then
            oledbConnection.Open()
        Else
            oledbConnection.Close()
            oledbConnection.Open()
        End If

        ' Without the Clear, Fill would add the new rows to those from an earlier call.
        If Not dsDataSet.Tables(sDataTableName) Is Nothing Then
            dsDataSet.Tables(sDataTableName).Clear()
        End If
        oledbDataAdapter.Fill(dsDataSet, sDataTableName)
        nRowCount = dsDataSet.Tables(sDataTableName).Rows.Count

        oledbConnection.Close()

    End Sub

    ''' <summary>
    ''' The adapter's SelectCommand must already read the application table; this method does not
    ''' set it. The whole table is filled to get the schema for the new row. On return,
    ''' cApplication.ApplicationIndex holds the new record's Index, which the pipe, process and
    ''' fluid saves use, or "" when the insert failed.
    ''' </summary>
    Public Sub UpdateApplicationTable(ByRef oledbConnection As OleDbConnection, _
        ByRef oledbDataAdapter As OleDbDataAdapter)

        ' Update the database with important application data.
        Dim nRecordCount As Integer
        Dim dsData As New DataSet
        Dim dvDataView As New DataView
        Dim NewRow As DataRow


        If oledbConnection.State = ConnectionState.Closed Then
            oledbConnection.Open()
        Else
            oledbConnection.Close()
            oledbConnection.Open()
        End If

        ' Fill the dataset from the data adapter.
        oledbDataAdapter.Fill(dsData)

        ' Create a new record and populate it.
        NewRow = dsData.Tables(0).NewRow

        ' Fill in the appropriate column values.
        NewRow.Item("title") = cApplication.ApplicationName.ToString
        ' Passing the date through a short date string leaves the time at midnight. The string is
        ' parsed with the current culture's date format.
        NewRow.Item("creationdate") = CDate(System.DateTime.Today.ToShortDateString.ToString)
        NewRow.Item("fluidtype") = cApplication.ApplicationFluidType.ToString
        NewRow.Item("fluid") = cApplication.ApplicationFluid
        NewRow.Item("pipetype") = cApplication.cPipeData.ApplicationPipeType.ToString

        ' In Visual Basic, Nothing compares equal to "", so a missing customer index also stores
        ' Id "0" and a single-space name.
        If cCustomer.CustomerIndex = "" Then
            NewRow.Item("CustomerId") = CStr(0)
            NewRow.Item("customername") = " "
        Else
            NewRow.Item("CustomerId") = cCustomer.CustomerIndex.ToString
            NewRow.Item("customername") = cCustomer.CompanyName.ToString
        End If

        ' Add the new row and update the database.
        Try
            dsData.Tables(0).Rows.Add(NewRow)
            oledbDataAdapter.Update(dsData)
        Catch excpt As Exception
            MsgBox("Could not update data table." & Chr(13) & excpt.ToString, _
                MsgBoxStyle.Critical, "Table Update Error")
            ' The application is left with no Index, and the caller stores nothing linked to it.
            cApplication.ApplicationIndex = ""
            oledbConnection.Close()
            Exit Sub
        End Try
        ' Clear the table and update the dataview to get the index number
        ' of the current entry.
        dsData.Tables(0).Clear()
        ' DataAdapter.Fill opens a closed connection itself and closes it again, so this refill
        ' works after the Close.
        oledbConnection.Close()
        oledbDataAdapter.Fill(dsData)
        dvDataView.Table = dsData.Tables(0)
        dvDataView.Sort = "Index ASC"
        nRecordCount = dsData.Tables(0).Rows.Count
        nRecordCount = nRecordCount - 1
        ' The new record's Index is taken from the last row of the view sorted by Index ascending,
        ' so the insert must get the highest Index in the table.
        cApplication.ApplicationIndex = dvDataView(nRecordCount)("Index")

        dsData.Dispose()
        dvDataView.Dispose()
        oledbConnection.Close()

    End Sub

    ''' <summary>
    ''' Run after UpdateApplicationTable, because appIndex links this row to the saved application.
    ''' </summary>
    Public Sub UpdatePipeTable(ByRef oledbConnection As OleDbConnection, _
        ByRef oledbDataAdapter As OleDbDataAdapter)

        ' Updates the database with important application data.
        Dim dsData As New DataSet
        Dim newrow As DataRow

        If oledbConnection.State = ConnectionState.Closed Then
            oledbConnection.Open()
        Else
            oledbConnection.Close()
            oledbConnection.Open()
        End If

        ' Fill the dataset from the data adapter.
        oledbDataAdapter.Fill(dsData)

        ' Create a new record and populate it.
        newrow = dsData.Tables(0).NewRow

        ' Fill in the appropriate column values.
        newrow.Item("pipetype") = cApplication.cPipeData.ApplicationPipeType.ToString
        ' Columns that don't apply to the chosen pipe type get 0 or "0", so every column has a
        ' value. A pipe type outside these three cases leaves those columns unset.
        Select Case cApplication.cPipeData.ApplicationPipeType.ToString
            Case "ANSI Pipe"
                newrow.Item("nominalod") = cApplication.cPipeData.ApplicationPipeOD.ToString
                newrow.Item("schedule") = cApplication.cPipeData.ApplicationPipeSchedule.ToString
                newrow.Item("InsideDia") = CDbl(cApplication.cPipeData.PipeInsideDiameter.ToString)
                newrow.Item("units") = cApplication.cPipeData.ApplicationPipeUnits.ToString
                newrow.Item("DNNumber") = 0
                newrow.Item("wall") = 0.0
            Case "DIN Pipe"
                newrow.Item("DNNumber") = CInt(cApplication.cPipeData.DIN_Number.ToString)
                newrow.Item("InsideDia") = CDbl(cApplication.cPipeData.PipeInsideDiameter.ToString)
                newrow.Item("units") = cApplication.cPipeData.ApplicationPipeUnits.ToString
                newrow.Item("nominalod") = CStr(0)
                newrow.Item("schedule") = CStr(0)
                newrow.Item("wall") = 0.0
            Case "Other"
                newrow.Item("nominalod") = cApplication.cPipeData.AppOtherOutsideDia.ToString
                newrow.Item("wall") = CDbl(cApplication.cPipeData.AppOtherWallThick.ToString)
                newrow.Item("InsideDia") = CDbl(cApplication.cPipeData.PipeInsideDiameter.ToString)
                newrow.Item("units") = cApplication.cPipeData.ApplicationPipeUnits.ToString
                newrow.Item("DNNumber") = 0
                newrow.Item("schedule") = CStr(0)
        End Select
        newrow.Item("appIndex") = CLng(cApplication.ApplicationIndex)

        ' Add the new row and update the database.
        Try
            dsData.Tables(0).Rows.Add(newrow)
            oledbDataAdapter.Update(dsData)
        Catch excpt As Exception
            MsgBox("Could not update data table." & Chr(13) & excpt.ToString, _
                MsgBoxStyle.Critical, "Table Update Error")
        End Try

        dsData.Dispose()
        oledbConnection.Close()

    End Sub

    Public Sub UpdateProcessParametersFlowRate(ByRef oledbConnection As OleDbConnection, _
        ByRef oledbDataAdapter As OleDbDataAdapter)

        ' Updates the database with important application data.
        Dim dsData As New DataSet
        Dim newRow As DataRow

        If oledbConnection.State = ConnectionState.Closed Then
            oledbConnection.Open()
        Else
            oledbConnection.Close()
            oledbConnection.Open()
        End If

        ' Fill the dataset from the data adapter.
        oledbDataAdapter.Fill(dsData)

        ' Create a new record and populate it.
        newRow = dsData.Tables(0).NewRow

        ' Fill in the appropriate column values.
        newRow.Item("AppIndex") = CLng(cApplication.ApplicationIndex)
        newRow.Item("minimum") = cApplication.cProcessCondMin.FlowRateValue
        newRow.Item("nominal") = cApplication.cProcessCondNom.FlowRateValue
        newRow.Item("maximum") = cApplication.cProcessCondMax.FlowRateValue
        ' Units are taken from the maximum condition only, so the minimum and nominal values are
        ' stored as if they used the same units.
        newRow.Item("unit0") = cApplication.cProcessCondMax.FlowRateUnit.ToString
        newRow.Item("unit1") = cApplication.cProcessCondMax.FlowRateTime.ToString

        ' Add the new row and update the database.
        Try
            dsData.Tables(0).Rows.Add(newRow)
            oledbDataAdapter.Update(dsData)
        Catch excpt As Exception
            MsgBox("Could not update data table." & Chr(13) & excpt.ToString, _
                MsgBoxStyle.Critical, "Table Update Error")
        End Try

        dsData.Dispose()
        oledbConnection.Close()

    End Sub

    Public Sub UpdateProcessParametersTemperature(ByRef oledbConnection As OleDbConnection, _
        ByRef oledbDataAdapter As OleDbDataAdapter)

        ' Updates the database with important application data.
        Dim dsData As New DataSet
        Dim newRow As DataRow

        If oledbConnection.State = ConnectionState.Closed Then
            oledbConnection.Open()
        Else
            oledbConnection.Close()
            oledbConnection.Open()
        End If

        ' Fill the dataset from the data adapter.
        oledbDataAdapter.Fill(dsData)

        ' Create a new record and populate it.
        newRow = dsData.Tables(0).NewRow

        ' Fill in the appropriate column values.
        newRow.Item("AppIndex") = CLng(cApplication.ApplicationIndex)
        newRow.Item("minimum") = cApplication.cProcessCondMin.TemperatureValue
        newRow.Item("nominal") = cApplication.cProcessCondNom.TemperatureValue
        newRow.Item("maximum") = cApplication.cProcessCondMax.TemperatureValue
        ' As with flow rate, the maximum condition's unit stands for all three values.
        newRow.Item("unit0") = cApplication.cProcessCondMax.TemperatureUnit.ToString

        ' Add the new row and update the database.
        Try
            dsData.Tables(0).Rows.Add(newRow)
            oledbDataAdapter.Update(dsData)
        Catch excpt As Exception
            MsgBox("Could not update data table." & Chr(13) & excpt.ToString, _
                MsgBoxStyle.Critical, "Table Update Error")
        End Try

        dsData.Dispose()
        oledbConnection.Close()

    End Sub

    Public Sub UpdateProcessParametersPressure(ByRef oledbConnection As OleDbConnection, _
        ByRef oledbDataAdapter As OleDbDataAdapter)

        ' Updates the database with important application data.
        Dim dsData As New DataSet
        Dim newRow As DataRow

        If oledbConnection.State = ConnectionState.Closed Then
            oledbConnection.Open()
        Else
            oledbConnection.Close()
            oledbConnection.Open()
        End If

        ' Fill the dataset from the data adapter.
        oledbDataAdapter.Fill(dsData)

        ' Create a new record and populate it.
        newRow = dsData.Tables(0).NewRow

        ' Fill in the appropriate column values.
        newRow.Item("AppIndex") = CLng(cApplication.ApplicationIndex)
        newRow.Item("minimum") = cApplication.cProcessCondMin.PressureValue
        newRow.Item("nominal") = cApplication.cProcessCondNom.PressureValue
        newRow.Item("maximum") = cApplication.cProcessCondMax.PressureValue
        newRow.Item("unit0") = cApplication.cProcessCondMax.PressureUnit.ToString
        ' The gauge or absolute setting is also taken from the maximum condition only.
        newRow.Item("unit1") = cApplication.cProcessCondMax.PressureGuageAbsolute.ToString

        ' Add the new row and update the database.
        Try
            dsData.Tables(0).Rows.Add(newRow)
            oledbDataAdapter.Update(dsData)
        Catch excpt As Exception
            MsgBox("Could not update data table." & Chr(13) & excpt.ToString, _
                MsgBoxStyle.Critical, "Table Update Error")
        End Try

        dsData.Dispose()
        oledbConnection.Close()

    End Sub

    ''' <summary>
    ''' Fluid properties come from modCalcIdealGas, not from cApplication. Only the fluid name and
    ''' the application link come from the application.
    ''' </summary>
    Public Sub UpdateOtherGasParameters(ByRef oledbConnection As OleDbConnection, _
        ByRef oledbDataAdapter As OleDbDataAdapter)

        ' Update the database with important existing gas parameters.
        Dim dsData As New DataSet
        Dim dvDataView As New DataView
        Dim NewRow As DataRow


        If oledbConnection.State = ConnectionState.Closed Then
            oledbConnection.Open()
        Else
            oledbConnection.Close()
            oledbConnection.Open()
        End If

        ' Fill the dataset from the data adapter.
        oledbDataAdapter.Fill(dsData)

        ' Create a new record and populate it.
        NewRow = dsData.Tables(0).NewRow

        ' Fill in the appropriate column values.
        NewRow.Item("appIndex") = CLng(cApplication.ApplicationIndex)
        NewRow.Item("name") = cApplication.ApplicationFluid.ToString()
        NewRow.Item("viscosity") = modCalcIdealGas.GetOtherGasViscosity
        NewRow.Item("viscosityunit") = modCalcIdealGas.GetOtherGasViscosityUnit
        NewRow.Item("z") = modCalcIdealGas.GetOtherGasCompressibility
        NewRow.Item("gs") = modCalcIdealGas.GetOtherGasSpecificGravity

        ' Add the new row and update the database.
        Try
            dsData.Tables(0).Rows.Add(NewRow)
            oledbDataAdapter.Update(dsData)
        Catch excpt As Exception
            MsgBox("Could not update data table." & Chr(13) & excpt.ToString, _
                MsgBoxStyle.Critical, "Table Update Error")
        End Try

        dsData.Dispose()
        dvDataView.Dispose()
        oledbConnection.Close()

    End Sub

    ''' <summary>
    ''' Same layout as UpdateOtherLiquidParameters, with values from modCalcLiquifiedGas.
    ''' </summary>
    Public Sub UpdateLiquifiedGasParameters(ByRef oledbConnection As OleDbConnection, _
        ByRef oledbDataAdapter As OleDbDataAdapter)

        ' Update the database with important existing gas parameters.
        Dim dsData As New DataSet
        Dim dvDataView As New DataView
        Dim NewRow As DataRow

        If oledbConnection.State = ConnectionState.Closed Then
            oledbConnection.Open()
        Else
            oledbConnection.Close()
            oledbConnection.Open()
        End If

        ' Fill the dataset from the data adapter.
        oledbDataAdapter.Fill(dsData)

        ' Create a new record and populate it.
        NewRow = dsData.Tables(0).NewRow

        ' Fill in the appropriate column values.
        NewRow.Item("appIndex") = CLng(cApplication.ApplicationIndex)
        NewRow.Item("name") = cApplication.ApplicationFluid.ToString()
        NewRow.Item("density") = modCalcLiquifiedGas.GetLiquifiedGasDensityValue
        NewRow.Item("densityunit") = modCalcLiquifiedGas.GetLiquifiedGasDensityUnit
        NewRow.Item("viscosity") = modCalcLiquifiedGas.GetLiquifiedGasViscosityValue
        NewRow.Item("viscosityunit") = modCalcLiquifiedGas.GetLiquifiedGasViscosityUnit

        ' Add the new row and update the database.
        Try
            dsData.Tables(0).Rows.Add(NewRow)
            oledbDataAdapter.Update(dsData)
        Catch excpt As Exception
            MsgBox("Could not update data table." & Chr(13) & excpt.ToString, _
                MsgBoxStyle.Critical, "Table Update Error")
        End Try

        dsData.Dispose()
        dvDataView.Dispose()
        oledbConnection.Close()

    End Sub

    ''' <summary>
    ''' The adapter's SelectCommand must already read the liquid parameters table; only the row
    ''' values are set here.
    ''' </summary>
    Public Sub UpdateOtherLiquidParameters(ByRef oledbConnection As OleDbConnection, _
        ByRef oledbDataAdapter As OleDbDataAdapter)

        ' Update the database with important existing liquid parameters.
        Dim dsData As New DataSet
        Dim dvDataView As New DataView
        Dim NewRow As DataRow

        If oledbConnection.State = ConnectionState.Closed Then
            oledbConnection.Open()
        Else
            oledbConnection.Close()
            oledbConnection.Open()
        End If

        ' Fill the dataset from the data adapter.
        oledbDataAdapter.Fill(dsData)

        ' Create a new record and populate it.
        NewRow = dsData.Tables(0).NewRow

        ' Fill in the appropriate column values.
        NewRow.Item("appIndex") = CLng(cApplication.ApplicationIndex)
        NewRow.Item("name") = cApplication.ApplicationFluid.ToString()
        NewRow.Item("density") = modCalcOtherLiquid.GetOtherLiquidDensityValue
        NewRow.Item("densityunit") = modCalcOtherLiquid.GetOtherLiquidDensityUnit
        NewRow.Item("viscosity") = modCalcOtherLiquid.GetOtherLiquidViscosityValue
        NewRow.Item("viscosityunit") = modCalcOtherLiquid.GetOtherLiquidViscosityUnit

        ' Add the new row and update the database.
        Try
            dsData.Tables(0).Rows.Add(NewRow)
            oledbDataAdapter.Update(dsData)
        Catch excpt As Exception
            MsgBox("Could not update data table." & Chr(13) & excpt.ToString, _
                MsgBoxStyle.Critical, "Table Update Error")
        End Try

        dsData.Dispose()
        dvDataView.Dispose()
        oledbConnection.Close()

    End Sub

    ''' <summary>
    ''' The select command is set here to the whole specmeters table, replacing any earlier
    ''' CommandText on this adapter.
    ''' </summary>
    Public Sub SaveSpecifiedMeters(ByRef oledbConnection As OleDbConnection, _
        ByRef oledbDataAdapter As OleDbDataAdapter)

        Dim meter As clsSpecifiedMeter
        Dim NewRow As DataRow
        Dim dsData As New DataSet
        Dim nRowCount As Integer
        Dim sSql As String

        ' Update the database with the specified meters.
        sSql = "SELECT * FROM specmeters"
        oledbDataAdapter.SelectCommand.CommandText = sSql

        If oledbConnection.State = ConnectionState.Closed Then
            oledbConnection.Open()
        Else
            oledbConnection.Close()
            oledbConnection.Open()
        End If

        ' Fill the dataset from the data adapter.
        oledbDataAdapter.Fill(dsData)

        For Each meter In colSpecifiedMeters
            ' Create a new record and populate it.
            NewRow = dsData.Tables(0).NewRow

            ' Fill in the appropriate column values.
            NewRow.Item("appIndex") = CLng(cApplication.ApplicationIndex)
            NewRow.Item("tag") = meter.TagNumber.ToString
            NewRow.Item("metersize") = meter.MeterSizeName.ToString
            NewRow.Item("InsideDiameter") = meter.InsideDiameter
            NewRow.Item("diameterunits") = meter.InsidiameterUnit.ToString
            NewRow.Item("parentnumber") = meter.ParentNumber.ToString
            NewRow.Item("processfluid") = meter.ProcessFluid.ToString
            NewRow.Item("electronicsmounting") = meter.ElectronicsMounting.ToString
            NewRow.Item("displayoptions") = meter.DisplayOptions.ToString
            NewRow.Item("InputPower") = meter.InputPower.ToString
            NewRow.Item("outputsignal") = meter.OutputSignal.ToString
            NewRow.Item("processtemperature") = meter.ProcessTemperature.ToString
            NewRow.Item("pressuretransducer") = meter.PressureTransducer.ToString
            NewRow.Item("processconnection") = meter.ProcessConnection_Flange.ToString
            NewRow.Item("probelen_metersize") = meter.ProbeLength_MeterSize.ToString
            NewRow.Item("printflag") = meter.PrintInfo
            NewRow.Item("serialnumber") = meter.SerialNumber.ToString
            NewRow.Item("meternotes") = meter.SpecialNotes.ToString

            ' Add the new row and update the database.
            Try
                dsData.Tables(0).Rows.Add(NewRow)
                ' Update runs once per meter so the row gets its Index before the table is read
                ' back. A single Update after the loop would leave MeterIndex unset.
                oledbDataAdapter.Update(dsData)
            Catch excpt As Exception
                MsgBox("Could not update data table." & Chr(13) & excpt.ToString, _
                    MsgBoxStyle.Critical, "Table Update Error")
            End Try

            ' Get the row index of the recently added row and put it in
            ' the meter object.
            oledbConnection.Close()

            dsData.Dispose()
            dsData = New DataSet
            oledbConnection.Open()
            oledbDataAdapter.Fill(dsData)
            nRowCount = dsData.Tables(0).Rows.Count
            ' Fill is unsorted here, so the rows are sorted by Index, and the last one is taken as
            ' the one just inserted. nRowCount is reused to hold that row's Index.
            If NewRow.RowState = DataRowState.Unchanged Then nRowCount = dsData.Tables(0).Select("", "Index ASC")(nRowCount - 1).Item("Index") Else nRowCount = 0
            ' SaveSpecifiedAccessories links accessory rows through MeterIndex, so this method
            ' must run first. If the Update failed, the meter gets Index 0, which no meter row has.
            meter.MeterIndex = nRowCount

            NewRow = Nothing

        Next

        dsData.Dispose()
        oledbConnection.Close()
    End Sub

    ''' <summary>
    ''' The adapter's SelectCommand must already read the accessories table. Every meter's
    ''' accessories go into one dataset, dsData.
    ''' </summary>
    Public Sub SaveSpecifiedAccessories(ByRef oledbConnection As OleDbConnection, _
        ByRef oledbDataAdapter As OleDbDataAdapter)

        Dim meter As clsSpecifiedMeter
        Dim NewRow As DataRow
        Dim dsData As New DataSet
        Dim dsAccData As New DataSet
        Dim nRowCount As Integer
        Dim i As Integer


        If oledbConnection.State = ConnectionState.Closed Then
            oledbConnection.Open()
        Else
            oledbConnection.Close()
            oledbConnection.Open()
        End If

        ' Fill the dataset from the data adapter.
        oledbDataAdapter.Fill(dsData)

        For Each meter In colSpecifiedMeters
            dsAccData = meter.SelectedAccessories
            ' SelectedAccessories must contain at least one table. A meter with no accessory rows
            ' is skipped.
            nRowCount = dsAccData.Tables(0).Rows.Count

            ' Create records for each accesssory and populate them.
            If nRowCount > 0 Then
                For i = 0 To nRowCount - 1
                    NewRow = dsData.Tables(0).NewRow
                    NewRow.Item("meterindex") = meter.MeterIndex
                    NewRow.Item("qty") = CInt(dsAccData.Tables(0).Rows(i).Item("qty"))
                    NewRow.Item("ordercode") = CStr(dsAccData.Tables(0).Rows(i).Item("ordercode"))
                    NewRow.Item("description") = CStr(dsAccData.Tables(0).Rows(i).Item("description"))
                    dsData.Tables(0).Rows.Add(NewRow)
                    NewRow = Nothing
                Next i
                ' Update the database.
                Try
                    ' After a successful Update the rows are marked Unchanged, so later calls in
                    ' the loop insert only the next meter's rows. If an Update fails, its rows
                    ' stay Added and are sent again with the next meter.
                    oledbDataAdapter.Update(dsData)
                Catch excpt As Exception
                    MsgBox("Could not update data table." & Chr(13) & excpt.ToString, _
                        MsgBoxStyle.Critical, "Table Update Error")
                End Try
            End If
        Next

        dsData.Dispose()
        dsAccData.Dispose()

        oledbConnection.Close()
    End Sub

    ''' <summary>
    ''' This reads the meters saved for cApplication.ApplicationIndex and replaces
    ''' colSpecifiedMeters with them. It then loads each meter's accessories into
    ''' SelectedAccessories.
    ''' </summary>
    Public Sub GetSpecifiedMeterInformation(ByRef oledbConnection As OleDbConnection, _
        ByRef oledbDataAdapterMeter As OleDbDataAdapter, _
        ByRef oledbDataAdapterAccessory As OleDbDataAdapter)

        Dim nIndex As Integer
        Dim dsData As New DataSet
        Dim meter As clsSpecifiedMeter
        Dim sSql As String

        sSql = "SELECT * FROM specmeters "
        ' OLE DB binds "?" placeholders by position, not by name. The parameter name in
        ' AddWithValue is only a label.
        sSql = sSql & "WHERE (appindex = ?)"
        oledbDataAdapterMeter.SelectCommand.CommandText = sSql
        ' Parameters are cleared first so repeated calls don't stack extra values onto the same
        ' command.
        oledbDataAdapterMeter.SelectCommand.Parameters.Clear()
        oledbDataAdapterMeter.SelectCommand.Parameters.AddWithValue("appindex", CLng(cApplication.ApplicationIndex.ToString))

        If oledbConnection.State = ConnectionState.Closed Then
            oledbConnection.Open()
        Else
            oledbConnection.Close()
            oledbConnection.Open()
        End If

        ' Get data from the database.
        oledbDataAdapterMeter.Fill(dsData)

        ' Place meter data from the dataset into the appropriate collection.
        If dsData.Tables(0).Rows.Count > 0 Then
            ' Both branches end with a fresh, empty collection, so meters from an earlier
            ' application never mix with these. An application with no meters gets an empty one.
            If colSpecifiedMeters Is Nothing Then
                colSpecifiedMeters = New Collection
            Else
                colSpecifiedMeters = Nothing
                colSpecifiedMeters = New Collection
            End If
            For nIndex = 0 To dsData.Tables(0).Rows.Count - 1
                meter = New clsSpecifiedMeter
                meter.TagNumber = dsData.Tables(0).Rows(nIndex).Item("tag")
                meter.MeterSizeName = dsData.Tables(0).Rows(nIndex).Item("metersize")
                meter.InsideDiameter = dsData.Tables(0).Rows(nIndex).Item("InsideDiameter")
                meter.InsidiameterUnit = dsData.Tables(0).Rows(nIndex).Item("diameterunits")
                meter.ParentNumber = dsData.Tables(0).Rows(nIndex).Item("parentnumber")
                meter.ProcessFluid = dsData.Tables(0).Rows(nIndex).Item("processfluid")
                meter.ElectronicsMounting = dsData.Tables(0).Rows(nIndex).Item("electronicsmounting")
                meter.DisplayOptions = dsData.Tables(0).Rows(nIndex).Item("displayoptions")
                ' DataRow looks up column names case-insensitively when no other column differs
                ' only by case, so "Inputpower" reaches the InputPower column.
                meter.InputPower = dsData.Tables(0).Rows(nIndex).Item("Inputpower")
                meter.OutputSignal = dsData.Tables(0).Rows(nIndex).Item("outputsignal")
                meter.ProcessTemperature = dsData.Tables(0).Rows(nIndex).Item("processtemperature")
                meter.PressureTransducer = dsData.Tables(0).Rows(nIndex).Item("pressuretransducer")
                meter.ProcessConnection_Flange = dsData.Tables(0).Rows(nIndex).Item("processconnection")
                meter.ProbeLength_MeterSize = dsData.Tables(0).Rows(nIndex).Item("probelen_metersize")
                meter.PrintInfo = dsData.Tables(0).Rows(nIndex).Item("printflag")
                meter.SerialNumber = dsData.Tables(0).Rows(nIndex).Item("serialnumber")
                meter.SpecialNotes = dsData.Tables(0).Rows(nIndex).Item("meternotes")
                meter.MeterIndex = dsData.Tables(0).Rows(nIndex).Item("Index")
                colSpecifiedMeters.Add(meter)
                meter = Nothing
            Next
            ' The connection is closed here because each accessory query below opens and closes it
            ' for itself.
            oledbConnection.Close()
            dsData.Dispose()
            dsData = New DataSet

            For Each meter In colSpecifiedMeters
                sSql = "SELECT * FROM accessories "
                ' MeterIndex is numeric, so it is concatenated into the SQL text and not passed as
                ' a parameter.
                sSql = sSql & "WHERE (meterindex = " & meter.MeterIndex.ToString & ")"
                oledbDataAdapterAccessory.SelectCommand.CommandText = sSql
                oledbConnection.Open()
                oledbDataAdapterAccessory.Fill(dsData)

                ' Put each accessory in the meter object's selectedAccessories object.
                meter.SelectedAccessories = dsData.Copy
                dsData.Dispose()
                dsData = New DataSet
                oledbConnection.Close()
            Next

        Else
            colSpecifiedMeters = New Collection
        End If

        ' Clean up.
        dsData.Dispose()
        oledbConnection.Close()
        meter = Nothing
    End Sub

End Module
