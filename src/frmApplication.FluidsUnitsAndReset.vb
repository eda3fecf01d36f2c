' Fills this form's input combos from OleDb tables, checks pipe dimensions, switches the fluid
' list and property loading by fluid type, and resets the form for a new application. Most loaders
' follow the same path: set the shared adapter's SQL, open or reopen its connection, Fill a new
' DataSet, copy one column through a sorted DataView into a combo, select the first entry, then
' dispose the DataSet and view and close the connection. The adapters and connections are
' form-level objects shared by several methods, so each method sets its own CommandText before
' filling. The pipe and fluid selection handlers end by calling UpdateCalculatedData, so
' calculated results are refreshed after each change. For the user-defined fluid tables, an empty
' table opens an entry dialog before the list is filled.
Imports System.Drawing.Printing
Imports System.Drawing.Printing.PrinterSettings
Imports System.Math
Imports System.Data.OleDb


Partial Public Class frmApplication
	Inherits System.Windows.Forms.Form

#Region "Input Data"
    ''' <summary>
    ''' Loads the schedules for the chosen nominal OD. Rows are sorted by wallthickness ascending,
    ''' so the first row, the one with the thinnest wall, becomes the default schedule, and its
    ''' Diameter fills the inside diameter before the recalculation. At least one matching row is
    ''' needed, because Item(0) is read without checking the count.
    ''' </summary>
    Private Sub cboPipeOD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPipeOD.SelectedIndexChanged
        Dim myView As New DataView
        Dim ds As New DataSet, i As Integer
        ' OleDb binds ? placeholders by position, so this one takes the single parameter added
        ' below.
        OleDbDaPipes.SelectCommand.CommandText = "SELECT pipeschedule.* FROM pipeschedule WHERE nominalod = ?"
        ' Clearing first stops a parameter left by an earlier query on this shared adapter from
        ' being bound as well.
        OleDbDaPipes.SelectCommand.Parameters.Clear()
        OleDbDaPipes.SelectCommand.Parameters.AddWithValue("nominalod", cboPipeOD.Text)
        ' A connection that is already open is closed and reopened, so Fill always runs on a newly
        ' opened connection. Either way, it is closed at the end of the method.
        If oledbConnPipes.State = ConnectionState.Closed Then
            oledbConnPipes.Open()
        Else
            oledbConnPipes.Close()
            oledbConnPipes.Open()
        End If
        OleDbDaPipes.Fill(ds)
        ' Cleared after the fill so the next query run through this adapter starts with no
        ' parameters.
        OleDbDaPipes.SelectCommand.Parameters.Clear()
        myView.Table = ds.Tables(0)
        myView.Sort = "wallthickness ASC"
        Dim iNumRecs As Integer
        iNumRecs = myView.Count
        ' Cleared first so schedules from a previously chosen OD do not stay in the list.
        cboPipeSchedule.Items.Clear()
        For i = 0 To iNumRecs - 1
            cboPipeSchedule.Items.Add(myView.Item(i).Item("Schedule"))
        Next
        cboPipeSchedule.Text = CStr(myView.Item(0).Item("Schedule"))
        txtInsideDiameter.Text = CStr(myView.Item(0).Item("Diameter"))
        'Done reading pipeschedule table
        ds.Dispose()
        myView.Dispose()
        oledbConnPipes.Close()
        UpdateCalculatedData()
    End Sub

    ''' <summary>
    ''' Looks up the DIN entry by dn and copies InsideDia from the first returned row into the
    ''' inside diameter box, then recalculates. The combo text must convert to Double, because
    ''' non-numeric text makes CDbl throw before any query runs.
    ''' </summary>
    Private Sub cboDIN_Number_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDIN_Number.SelectedIndexChanged
        Dim myView As New DataView
        Dim ds As New DataSet
        OleDbDaPipes.SelectCommand.CommandText = "SELECT pipesdin.* FROM pipesdin WHERE " & _
                                                 "dn = ?"
        OleDbDaPipes.SelectCommand.Parameters.Clear()
        OleDbDaPipes.SelectCommand.Parameters.AddWithValue("dn", CDbl(cboDIN_Number.Text))
        If oledbConnPipes.State = ConnectionState.Closed Then
            oledbConnPipes.Open()
        Else
            oledbConnPipes.Close()
            oledbConnPipes.Open()
        End If
        OleDbDaPipes.Fill(ds)
        OleDbDaPipes.SelectCommand.Parameters.Clear()
        myView.Table = ds.Tables(0)
        txtInsideDiameter.Text = CStr(myView.Item(0).Item("InsideDia"))
        ds.Dispose()
        myView.Dispose()
        oledbConnPipes.Close()
        UpdateCalculatedData()
    End Sub

    ''' <summary>
    ''' Rejects text that does not convert to Double or that converts to zero or less, for example
    ''' "abc" or "-2". Setting e.Cancel to True keeps focus in the box until the value is corrected.
    ''' The yellow background marks a bad value, and white restores it after a valid entry.
    ''' </summary>
    Private Sub txtInsideDiameter_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInsideDiameter.Validating
        Try
            Dim id As Double
            id = CDbl(txtInsideDiameter.Text)
            ' Raising any error jumps to the Catch branch, so a non-positive value takes the same
            ' path as unconvertible text.
            If CDbl(txtInsideDiameter.Text) <= 0 Then Err.Raise(1001)
            e.Cancel = False
            txtInsideDiameter.BackColor = Color.White
        Catch
            e.Cancel = True
            MsgBox("Inside Diameter Value Error", MsgBoxStyle.Critical, "Value Error")
            txtInsideDiameter.BackColor = Color.Yellow
        End Try
    End Sub

    ''' <summary>
    ''' Computes the outside diameter as the inside diameter plus twice the wall thickness, using
    ''' the Other pipe boxes, and writes it with one decimal. If either box fails to convert, for
    ''' example because it is empty, a message is shown and the outside diameter box keeps its old
    ''' value.
    ''' </summary>
    Private Sub PopulateOtherInformation()

        Try
            Dim dblInsideDiameter As Double
            Dim dblWallThickness As Double
            Dim dblOutsideDiameter As Double
            ' Both inputs are rounded to one decimal before the sum, e.g. 50.04 and 3.96 become
            ' 50.0 and 4.0, giving 58.0. Digit grouping is off so the formatted text converts back
            ' as a plain number.
            dblInsideDiameter = CDbl(FormatNumber(txtOtherInsideDiameter.Text, 1, TriState.True, TriState.False, TriState.False))
            dblWallThickness = CDbl(FormatNumber(txtOtherWallThickness.Text, 1, TriState.True, TriState.False, TriState.False))
            dblOutsideDiameter = dblInsideDiameter + 2 * dblWallThickness
            txtOtherOutsideDia.Text = FormatNumber(dblOutsideDiameter, 1, TriState.True, TriState.False, TriState.False)
        Catch
            MsgBox("Error Populating Other Pipe Type Information", MsgBoxStyle.Critical, "Other Information Error")
        End Try
    End Sub
    ''' <summary>
    ''' Clears before adding so repeated calls do not duplicate entries. The list is fixed in this
    ''' order, and no default text is set here.
    ''' </summary>
    Private Sub SetupPipeUnitsCombos()
        cboPipeUnit.Items.Clear()
        cboPipeUnit.Items.Add("ft")
        cboPipeUnit.Items.Add("mm")
        cboPipeUnit.Items.Add("in")
        cboPipeUnit.Items.Add("km")
        cboPipeUnit.Items.Add("m")
        cboPipeUnit.Items.Add("cm")

    End Sub
#End Region
#Region "Process Data"
    ''' <summary>
    ''' Each of the flow, timebase, temperature and pressure tables needs keyorder and abbrv columns
    ''' and at least one row. The lowest keyorder row becomes the default unit for its combo.
    ''' </summary>
    Private Sub SetupProcessUnits()
        'This sub reads data from the appropriate tables
        'populates the items in the combo boxes
        'and sets the text field to the default item.
        'This data is stored in tables, as units are difined
        'as being required.

        Dim myView As New DataView
        Dim ds As New DataSet, i As Integer

        'Setup Flow rate.
        OleDbDaUnits.SelectCommand.CommandText = "SELECT flow.* FROM flow"
        ' Only the first query checks the state. Each later block calls Open directly because the
        ' block before it has already closed the connection.
        If OleDbConUnits.State = ConnectionState.Closed Then
            OleDbConUnits.Open()
        Else
            OleDbConUnits.Close()
            OleDbConUnits.Open()
        End If
        OleDbDaUnits.Fill(ds)
        myView.Table = ds.Tables(0)
        myView.Sort = "keyorder ASC"
        Dim iNumRecs As Integer
        iNumRecs = myView.Count
        cboFlowRateUnit.Items.Clear()
        For i = 0 To iNumRecs - 1
            cboFlowRateUnit.Items.Add(myView.Item(i).Item("abbrv"))
        Next
        cboFlowRateUnit.Text = CStr(myView.Item(0).Item("abbrv"))
        OleDbConUnits.Close()

        'Setup Cycle time units
        OleDbDaUnits.SelectCommand.CommandText = "SELECT timebase.* FROM timebase"
        ' Clearing the rows and then removing the table from the DataSet makes Fill create a new
        ' Tables(0) for the next query. Without this, Fill would add the new rows to the existing
        ' table, and the combo would list units from both queries.
        myView.Table.Clear()
        ds.Tables.Clear()
        OleDbConUnits.Open()
        OleDbDaUnits.Fill(ds)
        myView.Table = ds.Tables(0)
        myView.Sort = "keyorder ASC"
        iNumRecs = myView.Count
        cboFlowRateTime.Items.Clear()
        For i = 0 To iNumRecs - 1
            cboFlowRateTime.Items.Add(myView.Item(i).Item("abbrv"))
        Next
        cboFlowRateTime.Text = CStr(myView.Item(0).Item("abbrv"))
        OleDbConUnits.Close()

        'Setup temperature units
        OleDbDaUnits.SelectCommand.CommandText = "SELECT temperature.* FROM temperature"
        myView.Table.Clear()
        ds.Tables.Clear()
        OleDbConUnits.Open()
        OleDbDaUnits.Fill(ds)
        myView.Table = ds.Tables(0)
        myView.Sort = "keyorder ASC"
        iNumRecs = myView.Count
        cboTemperatureUnits.Items.Clear()
        For i = 0 To iNumRecs - 1
            cboTemperatureUnits.Items.Add(myView.Item(i).Item("abbrv"))
        Next
        cboTemperatureUnits.Text = CStr(myView.Item(0).Item("abbrv"))
        OleDbConUnits.Close()

        'Setup pressure units
        OleDbDaUnits.SelectCommand.CommandText = "SELECT pressure.* FROM pressure"
        myView.Table.Clear()
        ds.Tables.Clear()
        OleDbConUnits.Open()
        OleDbDaUnits.Fill(ds)
        myView.Table = ds.Tables(0)
        myView.Sort = "keyorder ASC"
        iNumRecs = myView.Count
        cboPressureUnit.Items.Clear()
        For i = 0 To iNumRecs - 1
            cboPressureUnit.Items.Add(myView.Item(i).Item("abbrv"))
        Next
        ' Unlike the earlier blocks, the connection stays open here and is closed by the final
        ' Close below.
        cboPressureUnit.Text = CStr(myView.Item(0).Item("abbrv"))

        'Setup guage pressure quantity.
        cboAbsoluteGuage.Items.Clear()
        ' The gauge or absolute choice is a fixed two-item list rather than a table, with G as the
        ' default.
        cboAbsoluteGuage.Items.Add("G")
        cboAbsoluteGuage.Items.Add("A")
        cboAbsoluteGuage.Text = "G"

        ds.Dispose()
        myView.Dispose()
        OleDbConUnits.Close()
    End Sub
#End Region
#Region "Fluid Information"
    ''' <summary>
    ''' Lists RealGas names alphabetically, selects the first, and then loads that gas's properties
    ''' while the connection is still open, passing the shared fluid connection and adapter.
    ''' </summary>
    Private Sub LoadRealGasData()
        Dim myView As New DataView
        Dim ds As New DataSet
        Dim i As Integer
        OleDbDaFluids.SelectCommand.CommandText = "SELECT RealGas.* FROM RealGas"
        If OleDbConFluid.State = ConnectionState.Closed Then
            OleDbConFluid.Open()
        Else
            OleDbConFluid.Close()
            OleDbConFluid.Open()
        End If
        OleDbDaFluids.Fill(ds)
        myView.Table = ds.Tables(0)
        myView.Sort = "name ASC"
        Dim iNumRecs As Integer
        iNumRecs = myView.Count
        cboFluid.Items.Clear()
        For i = 0 To iNumRecs - 1
            cboFluid.Items.Add(myView.Item(i).Item("name"))
        Next
        ' Setting Text to a listed name selects it, which can also raise
        ' cboFluid_SelectedIndexChanged. What that handler does depends on cboFluidType.Text.
        cboFluid.Text = CStr(myView.Item(0).Item("name"))
        'Now setup the values behind the fluid and conditions.
        SetupRealGasProperties(OleDbConFluid, OleDbDaFluids, cboFluid.Text)
        ds.Dispose()
        myView.Dispose()
        OleDbConFluid.Close()
    End Sub

    ''' <summary>
    ''' Lists liquids sorted by name and selects the first. No properties are loaded here directly;
    ''' they are loaded through the cboFluid selection handler when that handler runs.
    ''' </summary>
    Private Sub SetupLiquidsData()
        Dim myView As New DataView
        Dim ds As New DataSet, i As Integer
        OleDbDaFluids.SelectCommand.CommandText = "SELECT liquids.* FROM liquids"
        If OleDbConFluid.State = ConnectionState.Closed Then
            OleDbConFluid.Open()
        Else
            OleDbConFluid.Close()
            OleDbConFluid.Open()
        End If
        OleDbDaFluids.Fill(ds)
        myView.Table = ds.Tables(0)
        myView.Sort = "name ASC"
        Dim iNumRecs As Integer
        iNumRecs = myView.Count
        cboFluid.Items.Clear()
        For i = 0 To iNumRecs - 1
            cboFluid.Items.Add(myView.Item(i).Item("name"))
        Next
        cboFluid.Text = CStr(myView.Item(0).Item("name"))
        ds.Dispose()
        myView.Dispose()
        OleDbConFluid.Close()
    End Sub
    ''' <summary>
    ''' If the dialog reports OK, switches the fluid type to Other Gas and then selects the name
    ''' just entered in the dialog.
    ''' </summary>
    Private Sub mnuAddOtherGas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddOtherGas.Click
        Dim frmOtherGas As New frmOtherGas
        frmOtherGas.ShowDialog()
        If frmOtherGas.btnOK.DialogResult = DialogResult.OK Then
            ' A new fluid type loads its list; the type already chosen is loaded again.
            If cboFluidType.Text = "Other Gas" Then SetupIdealGas()
            cboFluidType.Text = "Other Gas"
            cboFluid.Text = frmOtherGas.txtName.Text
        End If
        frmOtherGas.Dispose()
    End Sub
    ''' <summary>
    ''' Lists the user-defined gases from othergas. If the table is empty, frmOtherGas opens for a
    ''' first entry. On OK, the list is refilled and shows only the first stored row. Otherwise, the
    ''' fluid type moves back to the second entry of cboFluidType instead of staying on an empty
    ''' list.
    ''' </summary>
    Private Sub SetupIdealGas()
        Dim myView As New DataView()
        Dim ds As New DataSet, i As Integer
        OleDbDaFluids.SelectCommand.CommandText = "SELECT othergas.* FROM othergas"
        If OleDbConFluid.State = ConnectionState.Closed Then
            OleDbConFluid.Open()
        Else
            OleDbConFluid.Close()
            OleDbConFluid.Open()
        End If
        OleDbDaFluids.Fill(ds)
        myView.Table = ds.Tables(0)
        myView.Sort = "name ASC"
        Dim iNumRecs As Integer
        iNumRecs = myView.Count
        If iNumRecs = 0 Then
            'No data in othergas table
            'Need to add this data, and then populate
            Dim fogas As New frmOtherGas
            fogas.ShowDialog()
            With fogas.btnOK
                If .DialogResult = DialogResult.OK Then
                    'Ok, so refresh table and data.
                    OleDbConFluid.Close()
                    ' ds.Clear removes the rows but keeps the table, so Fill reloads the same
                    ' Tables(0) with what the dialog stored. The code then reads row 0 straight
                    ' from ds rather than through the sorted view, so the dialog must have stored
                    ' at least one row.
                    ds.Clear()
                    OleDbConFluid.Open()
                    OleDbDaFluids.Fill(ds)

                    ' The list may still hold other fluids, so it is cleared before the new gas is added.
                    cboFluid.Items.Clear()
                    cboFluid.Items.Add(CStr(ds.Tables(0).Rows(0).Item("name")))
                    cboFluid.Text = CStr(cboFluid.Items.Item(0))
                Else
                    cboFluidType.Text = cboFluidType.Items.Item(1)
                End If
            End With
            fogas.Dispose()
        Else
            cboFluid.Items.Clear()
            For i = 0 To iNumRecs - 1
                cboFluid.Items.Add(CStr(myView.Item(i).Item("name")))
            Next
            cboFluid.Text = CStr(cboFluid.Items.Item(0))
        End If
        myView.Dispose()
        ds.Dispose()
        OleDbConFluid.Close()
    End Sub
    ''' <summary>
    ''' Follows the same empty-table flow as SetupIdealGas, but for liquifiedgas with
    ''' frmLiquifiedGas. The view is not sorted, so names appear in the order the table returns
    ''' them.
    ''' </summary>
    Private Sub SetupLiquifiedGas()
        Dim myView As New DataView
        Dim ds As New DataSet, i As Integer
        OleDbDaFluids.SelectCommand.CommandText = "SELECT liquifiedgas.* FROM liquifiedgas"
        If OleDbConFluid.State = ConnectionState.Closed Then
            OleDbConFluid.Open()
        Else
            OleDbConFluid.Close()
            OleDbConFluid.Open()
        End If
        OleDbDaFluids.Fill(ds)
        myView.Table = ds.Tables(0)
        Dim iNumRecs As Integer
        iNumRecs = myView.Count
        If iNumRecs = 0 Then
            Dim dlg As New frmLiquifiedGas
            dlg.ShowDialog()
            With dlg.btnOK
                If .DialogResult = DialogResult.OK Then
                    OleDbConFluid.Close()
                    ds.Clear()
                    OleDbConFluid.Open()

                    OleDbDaFluids.Fill(ds)
                    cboFluid.Items.Clear()
                    cboFluid.Items.Add(CStr(ds.Tables(0).Rows(0).Item("name")))
                    cboFluid.Text = CStr(cboFluid.Items.Item(0))

                Else
                    cboFluidType.Text = cboFluidType.Items.Item(1)
                End If
            End With
            dlg.Dispose()
        Else
            cboFluid.Items.Clear()
            For i = 0 To iNumRecs - 1
                cboFluid.Items.Add(CStr(myView.Item(i).Item("name")))
            Next
            cboFluid.Text = CStr(cboFluid.Items.Item(0))
        End If
        myView.Dispose()
        ds.Dispose()
        OleDbConFluid.Close()
    End Sub

    ''' <summary>
    ''' Follows the same empty-table flow for otherLiquid with frmOtherLiquid. Here the names are
    ''' sorted alphabetically.
    ''' </summary>
    Private Sub SetupOtherLiquid()
        Dim myView As New DataView
        Dim ds As New DataSet, i As Integer
        OleDbDaFluids.SelectCommand.CommandText = "SELECT otherLiquid.* FROM otherLiquid"
        If OleDbConFluid.State = ConnectionState.Closed Then
            OleDbConFluid.Open()
        Else
            OleDbConFluid.Close()
            OleDbConFluid.Open()
        End If
        OleDbDaFluids.Fill(ds)
        myView.Table = ds.Tables(0)
        myView.Sort = "name ASC"
        Dim iNumRecs As Integer
        iNumRecs = myView.Count
        If iNumRecs = 0 Then
            Dim dlg As New frmOtherLiquid
            dlg.ShowDialog()
            With dlg.btnOK
                If .DialogResult = DialogResult.OK Then
                    OleDbConFluid.Close()
                    ds.Clear()
                    OleDbConFluid.Open()

                    OleDbDaFluids.Fill(ds)
                    cboFluid.Items.Clear()
                    cboFluid.Items.Add(CStr(ds.Tables(0).Rows(0).Item("name")))
                    cboFluid.Text = CStr(cboFluid.Items.Item(0))
                Else
                    cboFluidType.Text = cboFluidType.Items.Item(1)
                End If
            End With
            dlg.Dispose()
        Else
            cboFluid.Items.Clear()
            For i = 0 To iNumRecs - 1
                cboFluid.Items.Add(CStr(myView.Item(i).Item("name")))
            Next
            cboFluid.Text = CStr(cboFluid.Items.Item(0))
        End If
        myView.Dispose()
        ds.Dispose()
        OleDbConFluid.Close()
    End Sub

    ''' <summary>
    ''' Mirrors mnuAddOtherGas_Click for liquids. When Other Liquid is already the type,
    ''' SetupOtherLiquid reloads the list so it includes the new name before that name is selected.
    ''' </summary>
    Private Sub mnuAddOtherLiquid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddOtherLiquid.Click
        Dim fOtherLiquid As New frmOtherLiquid
        fOtherLiquid.ShowDialog()
        If fOtherLiquid.btnOK.DialogResult = DialogResult.OK Then
            If cboFluidType.Text = "Other Liquid" Then SetupOtherLiquid()
            cboFluidType.Text = "Other Liquid"
            cboFluid.Text = fOtherLiquid.txtName.Text
        End If
        fOtherLiquid.Dispose()
    End Sub

#End Region
#Region "User Settings"
    ''' <summary>
    ''' Delegates entirely to UpdateUserUnits.
    ''' </summary>
    Private Sub mnuOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptions.Click
        'Show the options form.
        'Update the user units menu captions
        'refresh calculated fields.
        'Options form should update modGlobals to store chosen units.
        UpdateUserUnits()
    End Sub

    ''' <summary>
    ''' The unit labels and calculated values change when the dialog closes through OK, or after
    ''' Apply has stored the units. On a plain cancel, the display stays as it was.
    ''' </summary>
    Public Sub UpdateUserUnits()
        'This sub calls for the options display form.
        Dim fOptions As New frmOptions
        ' ShowDialog blocks until the options form closes, so the label updates below read
        ' cDefaults only after that form has finished. The velocity label joins the length and
        ' time units with a slash; for example, m and s give m/s.
        fOptions.ShowDialog()
        With fOptions
            If .btnOK.DialogResult = DialogResult.OK Then
                'Update information display showing data in correct units
                lblDensityUnits.Text = cDefaults.OutputDensity.ToString()
                lblViscosityUnits.Text = cDefaults.OutputViscosity.ToString()
                lblPipeVelocityUnits.Text = cDefaults.OutputVelocityLength.ToString() & "/" & _
                                            cDefaults.OutputVelocityTime.ToString()
                UpdateCalculatedData()
            End If
        End With
        fOptions.Dispose()
    End Sub

#End Region
    ''' <summary>
    ''' Asks about saving only when bApplicationChangesMade is True. Yes stores the changes and No
    ''' discards them. The reset runs in every case, including after a save.
    ''' </summary>
    Private Sub mnuNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        If bApplicationChangesMade = True Then
            '    'The user made changes to the application
            '    'ask the user if these changes should be saved.
            Dim lngUserResponse As Long
            lngUserResponse = MsgBox("The application has changes." + Chr(13) + _
                                     "Save these changes to the database?", _
                                     MsgBoxStyle.YesNo, "Save Changes")
            If lngUserResponse = MsgBoxResult.Yes Then
                'save the changes
                StoreToDatabase()
            End If
        End If
        ResetForNewApplication()
    End Sub

    ''' <summary>
    ''' Every combo whose Items(0) or Items(1) is read here must already be filled, or the item
    ''' access throws. The application index is blanked before SetupProcessControls runs, and
    ''' cApplication and cCustomer are still replaced with new instances near the end.
    ''' </summary>
    Private Sub ResetForNewApplication()
        'This sub resets all form variables to
        'New application state.
        'All cApplication, cCustomer data is reset
        'All tbPipeSizer, tbProcess, tbFluid tabs are reset
        'toolbar buttons enabled/disabled to reflect state.
        'Enable the application name entry label and textbox
        'on the frmApplication form.

        '1.  Reset cApplication and cCustomer
        cApplication.ApplicationIndex = ""
        SetupProcessControls()  're-initializes cApplication, and cCustomer as .New object
        '2.  Reset tbPipeSizer, tbProcess, tbFluid tabs
        'Input
        With txtApplicationName
            .Clear()
        End With
        'flowrate
        With txtFlowRateMin
            .Clear()
        End With
        With txtFlowRateNom
            .Clear()
        End With
        With txtFlowRateMax
            .Clear()
        End With
        'temperature
        With txtTemperatureMin
            .Clear()
        End With
        With txtTemperatureNom
            .Clear()
        End With
        With txtTemperatureMax
            .Clear()
        End With
        'pressure
        With txtPressureMin
            .Clear()
        End With
        With txtPressureNom
            .Clear()
        End With
        With txtPressureMax
            .Clear()
        End With
        'Set fluid type to gas, and fluid index to 0
        'load calculated results labels with "No Data"
        cboFluidType.Text = cboFluidType.Items.Item(1)
        'Show pipe standard, set the index to 0
        cboTypeOfPipe.Text = cboTypeOfPipe.Items.Item(0)
        'Set flow rate unit index to 0
        cboFlowRateUnit.Text = cboFlowRateUnit.Items.Item(0)
        cboFlowRateTime.Text = cboFlowRateTime.Items.Item(0)
        'Set temperature unit index to 0
        cboTemperatureUnits.Text = cboTemperatureUnits.Items.Item(0)
        'Set pressure index to 0
        cboPressureUnit.Text = cboPressureUnit.Items.Item(0)
        'Set guage pressure to 0
        cboAbsoluteGuage.Text = cboAbsoluteGuage.Items.Item(0)

        'Calculated tab - setup
        With lblDensityMin
            .Text = "No Data"
        End With
        With lblDensityNom
            .Text = "No Data"
        End With
        With lblDensityMax
            .Text = "No Data"
        End With
        With lblViscosityMin
            .Text = "No Data"
        End With
        With lblViscosityNom
            .Text = "No Data"
        End With
        With lblViscosityMax
            .Text = "No Data"
        End With
        With lblPipeVelocityMin
            .Text = "No Data"
        End With
        With lblPipeVelocityNom
            .Text = "No Data"
        End With
        With lblPipeVelocityMax
            .Text = "No Data"
        End With
        'Disable the specify meter size button
        ToolBar1.Buttons(14).Enabled = False

        'Disable:
        btnSpecifyMeter.Enabled = False
        cboTypeOfPipe.Text = cboTypeOfPipe.Items.Item(0)
        SetupPipeTypes() 'repopulate all pipe control information

        'Show the application name entry.
        lblApplicationName.Visible = True
        txtApplicationName.Visible = True

        'ObjCollection clean up.
        colSpecifiedMeters = Nothing
        colSizedMeters = Nothing

        'reset program variables for new application
        cApplication = Nothing
        cApplication = New clsApplicationInfo()
        cCustomer = Nothing
        cCustomer = New clsCustomer

        'global flag reset
        bApplicationChangesMade = False
    End Sub


    Private Sub mnuAddCustomer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddCustomer.Click
        ShowCustomerInformation(-1)
    End Sub

    ''' <summary>
    ''' Saturated Pressure disables and clears the temperature inputs and enables the pressure
    ''' inputs. Saturated Temperature does the opposite. Both pass the fluid name to
    ''' SetupSteamParameters. Any other name enables all inputs and loads properties according to
    ''' cboFluidType.Text; a type text that matches none of the five cases loads nothing.
    ''' UpdateCalculatedData runs after every branch.
    ''' </summary>
    Private Sub cboFluid_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFluid.SelectedIndexChanged

        Select Case cboFluid.Text
            Case "Saturated Pressure"
                With lblTemperature
                    .Enabled = False
                End With
                With txtTemperatureMin
                    .Enabled = False
                End With
                With txtTemperatureNom
                    .Enabled = False
                End With
                With txtTemperatureMax
                    .Enabled = False
                End With
                ' Cleared as well as disabled, so values typed for an earlier fluid do not stay in
                ' boxes the user can no longer edit.
                With txtTemperatureMin
                    .Clear()
                End With
                With txtTemperatureNom
                    .Clear()
                End With
                With txtTemperatureMax
                    .Clear()
                End With
                With lblPressure
                    .Enabled = True
                End With
                With txtPressureMin
                    .Enabled = True
                End With
                With txtPressureNom
                    .Enabled = True
                End With
                With txtPressureMax
                    .Enabled = True
                End With
                ' The unit combos stay enabled in both saturated cases, even where their value
                ' boxes are disabled.
                With cboTemperatureUnits
                    .Enabled = True
                End With
                With cboPressureUnit
                    .Enabled = True
                End With
                With cboAbsoluteGuage
                    .Enabled = True
                End With
                'Setup steam parameters
                SetupSteamParameters(cboFluid.Text)
            Case "Saturated Temperature"
                With lblTemperature
                    .Enabled = True
                End With
                With txtTemperatureMin
                    .Enabled = True
                End With
                With txtTemperatureNom
                    .Enabled = True
                End With
                With txtTemperatureMax
                    .Enabled = True
                End With
                With lblPressure
                    .Enabled = False
                End With
                With txtPressureMin
                    .Enabled = False
                End With
                With txtPressureNom
                    .Enabled = False
                End With
                With txtPressureMax
                    .Enabled = False
                End With
                With txtPressureMin
                    .Clear()
                End With
                With txtPressureNom
                    .Clear()
                End With
                With txtPressureMax
                    .Clear()
                End With
                With cboTemperatureUnits
                    .Enabled = True
                End With
                With cboPressureUnit
                    .Enabled = True
                End With
                With cboAbsoluteGuage
                    .Enabled = True
                End With
                SetupSteamParameters(cboFluid.Text)
            Case Else
                With lblTemperature
                    .Enabled = True
                End With
                With txtTemperatureMin
                    .Enabled = True
                End With
                With txtTemperatureNom
                    .Enabled = True
                End With
                With txtTemperatureMax
                    .Enabled = True
                End With
                With lblPressure
                    .Enabled = True
                End With
                With txtPressureMin
                    .Enabled = True
                End With
                With txtPressureNom
                    .Enabled = True
                End With
                With txtPressureMax
                    .Enabled = True
                End With
                With cboTemperatureUnits
                    .Enabled = True
                End With
                With cboPressureUnit
                    .Enabled = True
                End With
                With cboAbsoluteGuage
                    .Enabled = True
                End With
                ' Each property loader receives the shared fluid connection and adapter together
                ' with the selected fluid name.
                Select Case cboFluidType.Text
                    Case "Gas"
                        SetupRealGasProperties(OleDbConFluid, OleDbDaFluids, cboFluid.Text)
                    Case "Other Gas"
                        SetupOtherGasProperties(OleDbConFluid, OleDbDaFluids, cboFluid.Text)
                    Case "Liquid"
                        SetupLiquidProperties(OleDbConFluid, OleDbDaFluids, cboFluid.Text)
                    Case "Other Liquid"
                        SetupOtherLiquidProperties(OleDbConFluid, OleDbDaFluids, cboFluid.Text)
                    Case "Liquified Gas"
                        SetupLiquifiedGasProperties(OleDbConFluid, OleDbDaFluids, cboFluid.Text)
                End Select
        End Select
        'When a new fluid is selected, determine if the Other information can
        'Update now, if not give them access to only be selecting form OK button
        UpdateCalculatedData()
    End Sub

End Class
