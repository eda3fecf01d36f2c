Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class frmSpecifyMeter
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Each M23 combo handler below maps the chosen description to its order code, writes it to the
	''' matching text box and rebuilds the model code. The combo text must equal a description in
	''' the table exactly, or Find returns -1 and the row lookup throws.
	''' </summary>
	Private Sub cboM23ProbeLength_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboM23ProbeLength.SelectedIndexChanged
		Dim dvView As DataView
		Dim indexFound As Integer
		
		'Create a temporary dataview object
		'set the table to use in the dataview
		'sort the table in the dataview
		'each time the user selects a new value you must set up the
		dvView = New DataView
        dvView.Table = modGlobals.dsDataSetM23Features.Tables("ProbeLength")
		' Find searches the sort column, so the sort must be set before Find and must be on the
		' column being matched.
		dvView.Sort = "description ASC"
		
		indexFound = dvView.Find((cboM23ProbeLength.Text))
		txtM23ProbeLength.Text = CStr(dvView(indexFound).Item("ordercode"))
        UpdateProcessConnectionCombo(dsDataSetM23Features, cboM23ProcessConnection, "ProcessConnection")
		
		' dispose of the dataview
        dvView.Dispose()
		
		' Runs last so the model code picks up the order code just written.
		Call UpdateModelCode()
	End Sub
	
	Private Sub cboM23ElectronicsMounting_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboM23ElectronicsMounting.SelectedIndexChanged
		Dim dvView As DataView
		Dim indexFound As Integer
		
		'Create a temporary dataview object
		'set the table to use in the dataview
		'sort the table in the dataview
		'each time the user selects a new value you must set up the
		dvView = New DataView
        dvView.Table = modGlobals.dsDataSetM23Features.Tables("ElectronicsMounting")
		dvView.Sort = "description ASC"
		indexFound = dvView.Find((cboM23ElectronicsMounting.Text))
		txtM23ElectronicsMounting.Text = CStr(dvView(indexFound).Item("ordercode"))
		
		' dispose of the dataview
        dvView.Dispose()
		
		' Order code E2 makes the text box read-only; any other code leaves it editable.
		If txtM23ElectronicsMounting.Text = "E2" Then
            txtM23ElectronicsMounting.ReadOnly = True
		Else
            txtM23ElectronicsMounting.ReadOnly = False
		End If
		
		Call UpdateModelCode()
	End Sub
	
	Private Sub cboM23DisplayOption_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboM23DisplayOption.SelectedIndexChanged
		Dim indexFound As Integer
		
		'Create a temporary dataview object
		'set the table to use in the dataview
		'sort the table in the dataview
		'each time the user selects a new value you must set up the
		Dim dvView As New DataView
        dvView.Table = modGlobals.dsDataSetM23Features.Tables("DisplayOption")
		dvView.Sort = "description ASC"
		
		indexFound = dvView.Find((cboM23DisplayOption.Text))
		txtM23DisplayOption.Text = CStr(dvView(indexFound).Item("ordercode"))
		
		' dispose of the dataview
        dvView.Dispose()
		
		Call UpdateModelCode()
	End Sub
	
	Private Sub cboM23InputPower_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboM23InputPower.SelectedIndexChanged
		Dim indexFound As Integer
		Dim temp As String
		
		' Holds the input power code from before this selection, since it is overwritten below. It
		' is used to tell when the user switches away from PV1L.
		temp = txtM23InputPower.Text
		
		'Create a temporary dataview object
		'set the table to use in the dataview
		'sort the table in the dataview
		'each time the user selects a new value you must set up the
        Dim dvView As New DataView
        dvView.Table = modGlobals.dsDataSetM23Features.Tables("InputPower")
		dvView.Sort = "description ASC"
		indexFound = dvView.Find((cboM23InputPower.Text))
		txtM23InputPower.Text = CStr(dvView(indexFound).Item("ordercode"))
		
		' Case-insensitive match on "loop" anywhere in the description. The output signal list is
		' rebuilt for loop-powered choices and when leaving PV1L; other changes keep the current
		' list.
		If InStr(cboM23InputPower.Text, "loop", CompareMethod.Text) > 0 Then 'loop powered
            UpdateOutputSignalCombo(dsDataSetM23Features, cboM23OutputSignal, txtM23OutputSignal, "OutputSignal", txtM23ProcessFluid.Text, txtM23InputPower.Text)
		Else
			If temp = "PV1L" Then
                UpdateOutputSignalCombo(dsDataSetM23Features, cboM23OutputSignal, txtM23OutputSignal, "OutputSignal", txtM23ProcessFluid.Text, txtM23InputPower.Text)
			End If
		End If
		
		' dispose of the dataview
        dvView.Dispose()
		
		Call UpdateModelCode()
	End Sub
	
	Private Sub cboM23OutputSignal_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboM23OutputSignal.SelectedIndexChanged
		Dim dvView As DataView
		Dim indexFound As Integer
		
		'Create a temporary dataview object
		'set the table to use in the dataview
		'sort the table in the dataview
		'each time the user selects a new value you must set up the
		dvView = New DataView
        dvView.Table = modGlobals.dsDataSetM23Features.Tables("OutputSignal")
		
		' PV1L input power forces output signal V4LH. The view is sorted by order code here
		' because the lookup is by code, not by description.
		If txtM23InputPower.Text = "PV1L" Then
			dvView.Sort = "OrderCode ASC"
			If txtM23ProcessFluid.Text = "V" Then 'V-cone
				txtM23OutputSignal.Text = "V4LH"
			Else
				indexFound = dvView.Find(("V4LH"))
				txtM23OutputSignal.Text = CStr(dvView(indexFound).Item("ordercode"))
				cboM23OutputSignal.Text = CStr(dvView(indexFound).Item("description"))
			End If
		Else
			dvView.Sort = "description ASC"
			If txtM23ProcessFluid.Text = "V" Then 'V-cone
				' V-cone rows are looked up by fixed order code, so the description sort set just
				' above is replaced.
				dvView.Sort = "OrderCode ASC"
				If cboM23OutputSignal.Text = "One analog output (4-20 mA), one pulse, MODBUS" Then
					indexFound = dvView.Find(("V4M"))
				ElseIf cboM23OutputSignal.Text = "One analog output (4-20 mA), one pulse, HART" Then 
					indexFound = dvView.Find(("V4H"))
				Else
					indexFound =  - 1
					
				End If
			Else
				indexFound = dvView.Find((cboM23OutputSignal.Text))
			End If
            txtM23OutputSignal.Text = CStr(dvView(indexFound).Item("ordercode"))
		End If
		
		' V4LH requires PV1L input power, so the input power combo and code are pulled back to
		' PV1L. The view now points at a different table, so its sort is set again before Find.
		If txtM23OutputSignal.Text = "V4LH" Then
			dvView.Table = modGlobals.dsDataSetM23Features.Tables("InputPower")
			dvView.Sort = "OrderCode ASC"
			indexFound = dvView.Find(("PV1L"))
			cboM23InputPower.Text = CStr(dvView(indexFound).Item("description"))
			txtM23InputPower.Text = "PV1L"
		End If
		
		' dispose of the dataview
		dvView.Dispose()
		
		Call UpdateModelCode()
	End Sub
	
	Private Sub cboM23ProcessTemperature_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboM23ProcessTemperature.SelectedIndexChanged
		Dim indexFound As Integer
		
		'Create a temporary dataview object
		'set the table to use in the dataview
		'sort the table in the dataview
		'each time the user selects a new value you must set up the
        Dim dvView As New DataView
        dvView.Table = modGlobals.dsDataSetM23Features.Tables("ProcessTemperature")
		dvView.Sort = "description ASC"
		
		indexFound = dvView.Find((cboM23ProcessTemperature.Text))
		txtM23ProcessTemperature.Text = CStr(dvView(indexFound).Item("ordercode"))
        ' The maximum process condition is converted to deg F first so the 500 limit holds in any
        ' unit. Above it, the second list entry is forced, so the list needs at least two items.
        If ConvertTemperatureTo("deg F", cApplication.cProcessCondMax) > 500 Then
            cboM23ProcessTemperature.Text = CStr(cboM23ProcessTemperature.Items(1))
        End If
		' dispose of the dataview
        dvView.Dispose()
		
		Call UpdateModelCode()
	End Sub
	
	Private Sub cboM23PressureTransducer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboM23PressureTransducer.SelectedIndexChanged
		Dim dvView As DataView
		Dim indexFound As Integer
		
		'Create a temporary dataview object
		'set the table to use in the dataview
		'sort the table in the dataview
		'each time the user selects a new value you must set up the
		dvView = New DataView
		dvView.Table = dsDataSetM23Features.Tables("PressureTransducer")
		dvView.Sort = "description ASC"
        ' For VTP fluids the transducer range is set from the maximum pressure in psi-A. Each tier
        ' applies only if the current index is at or below it, so a higher range stays and a lower
        ' one is raised. Example: at 80 psi-A, index 1 becomes Items(2), while index 4 stays
        ' Items(4). This branch needs at least six list items.
        If txtM23ProcessFluid.Text = "VTP" Or txtM23ProcessFluid.Text = "VTP EMS" Then
            If ConvertPressureTo("psi-A", cApplication.cProcessCondMax) < 30 And cboM23PressureTransducer.SelectedIndex <= 1 Then
                cboM23PressureTransducer.Text = CStr(cboM23PressureTransducer.Items(1))
            ElseIf ConvertPressureTo("psi-A", cApplication.cProcessCondMax) < 100 And cboM23PressureTransducer.SelectedIndex <= 2 Then
                cboM23PressureTransducer.Text = CStr(cboM23PressureTransducer.Items(2))
            ElseIf ConvertPressureTo("psi-A", cApplication.cProcessCondMax) < 300 And cboM23PressureTransducer.SelectedIndex <= 3 Then
                cboM23PressureTransducer.Text = CStr(cboM23PressureTransducer.Items(3))
            ElseIf ConvertPressureTo("psi-A", cApplication.cProcessCondMax) < 500 And cboM23PressureTransducer.SelectedIndex <= 4 Then
                cboM23PressureTransducer.Text = CStr(cboM23PressureTransducer.Items(4))
            Else
                cboM23PressureTransducer.Text = CStr(cboM23PressureTransducer.Items(5))
            End If
        Else
            ' Any fluid other than VTP always gets the first entry, whatever the user picked.
            cboM23PressureTransducer.Text = CStr(cboM23PressureTransducer.Items(0))
        End If
		' Looked up after the text may have been forced above, so the order code matches the
		' adjusted entry.
		indexFound = dvView.Find((cboM23PressureTransducer.Text))
		txtM23PressureTransducer.Text = CStr(dvView(indexFound).Item("ordercode"))
		
		' dispose of the dataview
		dvView.Dispose()
		
		Call UpdateModelCode()
	End Sub
	
	Private Sub cboM23ProcessConnection_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboM23ProcessConnection.SelectedIndexChanged
		Dim dvView As DataView
		Dim indexFound As Integer
		
		'Create a temporary dataview object
		'set the table to use in the dataview
		'sort the table in the dataview
		'each time the user selects a new value you must set up the
		dvView = New DataView
		dvView.Table = dsDataSetM23Features.Tables("ProcessConnection")
		dvView.Sort = "description ASC"
		
		indexFound = dvView.Find((cboM23ProcessConnection.Text))
		txtM23ProcessConnection.Text = CStr(dvView(indexFound).Item("ordercode"))
		
		' dispose of the dataview
		dvView.Dispose()
		
		Call UpdateModelCode()
	End Sub
	
	Private Sub frmSpecifyMeter_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		dsMeterAccessories.Dispose()
		dsSelectedAccessories.Dispose()
		cCurrentlySpecifiedMeter = Nothing
	End Sub
	
	Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
		' With no available accessories there is nothing to add.
		If dsAvailableAccessories.Tables("Accessories").Rows.Count <= 0 Then
			Exit Sub
		End If
		
		Dim newRow As DataRow
		
		dsSelectedAccessories = cCurrentlySpecifiedMeter.SelectedAccessories
		dsAvailableAccessories = cCurrentlySpecifiedMeter.AvailableAccessories
		
		' add a new row to dsSelectedAccessories table
		newRow = dsSelectedAccessories.Tables(0).NewRow
		' Qty is stored as text; the increment and decrement handlers convert it back to an
		' integer.
		newRow.Item("Qty") = CStr(1)
		' Values are read before the delete below. CurrentRowIndex indexes Tables(0).Rows
		' directly, which holds only while grid rows and table rows share the same order.
		newRow.Item("OrderCode") = CStr(cCurrentlySpecifiedMeter.AvailableAccessories.Tables(0).Rows(dgAvailableAccessories.CurrentRowIndex).Item("ordercode"))
		newRow.Item("description") = CStr(cCurrentlySpecifiedMeter.AvailableAccessories.Tables(0).Rows(dgAvailableAccessories.CurrentRowIndex).Item("description"))
		' Unbound first: Mono's grid, bound to this table while it was empty, stops following its
		' current row once a row is added (it is bound again below).
		dgSelectedAccessories.DataSource = Nothing
		dsSelectedAccessories.Tables(0).Rows.Add(newRow)
		dsSelectedAccessories.AcceptChanges()
		' AcceptChanges after Delete removes the row outright. Without it the deleted row would
		' stay in Rows, row indexes would no longer match grid rows, and reading its items would
		' throw.
		dsAvailableAccessories.Tables(0).Rows(dgAvailableAccessories.CurrentRowIndex).Delete()
		dsAvailableAccessories.AcceptChanges()
		
		' The meter keeps its own copies of both datasets, separate from the sets bound to the
		' grids.
		cCurrentlySpecifiedMeter.AvailableAccessories = dsAvailableAccessories.Copy()
		cCurrentlySpecifiedMeter.SelectedAccessories = dsSelectedAccessories.Copy()
		
		' set datasource to display the updateds values
		dgSelectedAccessories.DataSource = dsSelectedAccessories.Tables("Accessories")
		dgAvailableAccessories.DataSource = dsAvailableAccessories.Tables("Accessories")
		
		bApplicationChangesMade = True
		btnDatabaseStore.Enabled = True
		' Toolbar button 6 is enabled by index together with the store button and menu, so
		' reordering the toolbar changes which button this hits.
		Me.ToolBar1.Buttons(6).Enabled = True
		mnuStoreToDatabase.Enabled = True
	End Sub
	
	Private Sub btnIncrement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIncrement.Click
		Dim iCurrentRow As Integer
		Dim iQuantity As Integer
		
		Me.dsSelectedAccessories = Me.cCurrentlySpecifiedMeter.SelectedAccessories
		Me.dsAvailableAccessories = Me.cCurrentlySpecifiedMeter.AvailableAccessories
		
		If dgSelectedAccessories.CurrentRowIndex < 0 Then
			Exit Sub
		End If
		
		' This is an implicit conversion under Option Strict Off, and a non-numeric Qty throws
		' here.
		iQuantity = dsSelectedAccessories.Tables(0).Rows(dgSelectedAccessories.CurrentRowIndex).Item("qty")
		iQuantity = iQuantity + 1
		dsSelectedAccessories.Tables(0).Rows(dgSelectedAccessories.CurrentRowIndex).Item("qty") = CStr(iQuantity)
		' Saved before the DataSource is reassigned, because rebinding moves the grid off the
		' current row. It is restored below.
		iCurrentRow = dgSelectedAccessories.CurrentRowIndex 'save the current row index
		cCurrentlySpecifiedMeter.SelectedAccessories = dsSelectedAccessories.Copy()
		dgSelectedAccessories.DataSource = dsSelectedAccessories.Tables("Accessories")
		dgAvailableAccessories.DataSource = dsAvailableAccessories.Tables("Accessories")
		dgSelectedAccessories.Focus()
		dgSelectedAccessories.CurrentRowIndex = iCurrentRow
		
		bApplicationChangesMade = True
		btnDatabaseStore.Enabled = True
		Me.ToolBar1.Buttons(6).Enabled = True
		mnuStoreToDatabase.Enabled = True
	End Sub
	
	Private Sub btnDecrement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDecrement.Click
		Dim iCurrentRow As Integer
		Dim iQuantity As Integer
		
		Me.dsSelectedAccessories = Me.cCurrentlySpecifiedMeter.SelectedAccessories
		Me.dsAvailableAccessories = Me.cCurrentlySpecifiedMeter.AvailableAccessories
		
		If dgSelectedAccessories.CurrentRowIndex < 0 Then
			Exit Sub
		End If
		
		iQuantity = dsSelectedAccessories.Tables(0).Rows(dgSelectedAccessories.CurrentRowIndex).Item("qty")
		' The quantity never drops below 1; an accessory is dropped only through Remove.
		If iQuantity > 1 Then
			iQuantity = iQuantity - 1
		End If
		dsSelectedAccessories.Tables(0).Rows(dgSelectedAccessories.CurrentRowIndex).Item("qty") = CStr(iQuantity)
		iCurrentRow = dgSelectedAccessories.CurrentRowIndex 'save the current row index
		cCurrentlySpecifiedMeter.SelectedAccessories = dsSelectedAccessories.Copy()
		dgSelectedAccessories.DataSource = dsSelectedAccessories.Tables("Accessories")
		dgAvailableAccessories.DataSource = dsAvailableAccessories.Tables("Accessories")
		dgSelectedAccessories.Focus()
		dgSelectedAccessories.CurrentRowIndex = iCurrentRow
		
		bApplicationChangesMade = True
		btnDatabaseStore.Enabled = True
		Me.ToolBar1.Buttons(6).Enabled = True
		mnuStoreToDatabase.Enabled = True
	End Sub
	
	Private Sub btnRemoveItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemoveItem.Click
		Dim newRow As DataRow
		
		' This is checked on the form's field, then again after refreshing from the meter.
		If dsSelectedAccessories.Tables(0).Rows.Count = 0 Then 'empty table
			Exit Sub
		End If
		
		dsSelectedAccessories = cCurrentlySpecifiedMeter.SelectedAccessories
		dsAvailableAccessories = cCurrentlySpecifiedMeter.AvailableAccessories
		If dsSelectedAccessories.Tables(0).Rows.Count = 0 Then 'empty table
			Exit Sub
		End If
		'add item to available accessories table
		newRow = dsAvailableAccessories.Tables(0).NewRow
		' The row goes back to the available list without its Qty.
		newRow.Item("ordercode") = CStr(dsSelectedAccessories.Tables(0).Rows(dgSelectedAccessories.CurrentRowIndex).Item("ordercode"))
		newRow.Item("description") = CStr(dsSelectedAccessories.Tables(0).Rows(dgSelectedAccessories.CurrentRowIndex).Item("description"))
		dsAvailableAccessories.Tables(0).Rows.Add(newRow)
		dsAvailableAccessories.AcceptChanges()
		
		'remove item from selected accessories table
		dsSelectedAccessories.Tables(0).Rows(dgSelectedAccessories.CurrentRowIndex).Delete()
		dsSelectedAccessories.AcceptChanges()
		
		cCurrentlySpecifiedMeter.SelectedAccessories = dsSelectedAccessories.Copy()
		cCurrentlySpecifiedMeter.AvailableAccessories = dsAvailableAccessories.Copy()
		dgSelectedAccessories.DataSource = dsSelectedAccessories.Tables("Accessories")
		dgAvailableAccessories.DataSource = dsAvailableAccessories.Tables("Accessories")
		
		bApplicationChangesMade = True
		btnDatabaseStore.Enabled = True
		Me.ToolBar1.Buttons(6).Enabled = True
		mnuStoreToDatabase.Enabled = True
	End Sub
	
	Private Sub btnRemoveAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemoveAll.Click
		'add items from the selected accessories table to the available accessories table
		Dim newRow As DataRow
		
		dsSelectedAccessories = cCurrentlySpecifiedMeter.SelectedAccessories
		dsAvailableAccessories = cCurrentlySpecifiedMeter.AvailableAccessories
		' Always takes row 0. After Delete and AcceptChanges the next row moves up to index 0, so
		' the loop ends when the table is empty. On an empty table the loop is skipped, but
		' changes are still flagged.
		While dsSelectedAccessories.Tables(0).Rows.Count > 0
			newRow = dsAvailableAccessories.Tables(0).NewRow
			dgSelectedAccessories.CurrentRowIndex = 0
			newRow.Item("ordercode") = CStr(dsSelectedAccessories.Tables(0).Rows(dgSelectedAccessories.CurrentRowIndex).Item("ordercode"))
			newRow.Item("description") = CStr(dsSelectedAccessories.Tables(0).Rows(dgSelectedAccessories.CurrentRowIndex).Item("description"))
			dsAvailableAccessories.Tables(0).Rows.Add(newRow)
			dsAvailableAccessories.AcceptChanges()
			dsSelectedAccessories.Tables(0).Rows(dgSelectedAccessories.CurrentRowIndex).Delete()
			dsSelectedAccessories.AcceptChanges()
			newRow = Nothing
		End While
		
		cCurrentlySpecifiedMeter.SelectedAccessories = dsSelectedAccessories.Copy()
		cCurrentlySpecifiedMeter.AvailableAccessories = dsAvailableAccessories.Copy()
		dgSelectedAccessories.DataSource = dsSelectedAccessories.Tables("Accessories")
		dgAvailableAccessories.DataSource = dsAvailableAccessories.Tables("Accessories")
		
		bApplicationChangesMade = True
		btnDatabaseStore.Enabled = True
		Me.ToolBar1.Buttons(6).Enabled = True
		mnuStoreToDatabase.Enabled = True
	End Sub
	
	Public Sub CopySelectedMeterData(ByRef cSelectedMeter As clsSizedMeters)
		Dim sString As String
		Dim sLabelString As String
		
		' Any meter type other than MODEL_M22 is treated as Model 241.
		If cSelectedMeter.MeterType.ToString = "MODEL_M22" Then 'Model 240 meter
			cCurrentlySpecifiedMeter.ParentNumber = InlineModel
			cCurrentlySpecifiedMeter.MeterSizeName = cSelectedMeter.cMeterM22.MeterSizeName
			cCurrentlySpecifiedMeter.InsideDiameter = cSelectedMeter.cMeterM22.MeterInsideDiameter
			cCurrentlySpecifiedMeter.InsidiameterUnit = cSelectedMeter.cMeterM22.MeterInsideDiameterUnit
		Else
			cCurrentlySpecifiedMeter.ParentNumber = InsertionModel
			cCurrentlySpecifiedMeter.MeterSizeName = cSelectedMeter.cMeterM23.MeterSizeName
			cCurrentlySpecifiedMeter.InsideDiameter = cSelectedMeter.cMeterM23.MeterInsideDiameter
			cCurrentlySpecifiedMeter.InsidiameterUnit = cSelectedMeter.cMeterM23.MeterInsideDiameterUnit
		End If
		
		' setup the labels for the meter
		sLabelString = SetupGridLabels(fgMeterSizing, 3)
		
		' set the meter index used in the meter sizing grid
		sString = "2|"
		' enter the grid data for the selected meter size only
		sString = sString & EnterGridData(fgMeterSizing, cSelectedMeter, 1)
		
		' now resize the grid cells
		ResizeGridCells(fgMeterSizing, sString, sLabelString)
		
		' call to get the meter warnings
		GetMeterSizingWarnings(cSelectedMeter, fgMeterSizing)
	End Sub
	
	''' <summary>
	''' Returns False and leaves the meter untouched if any required order code is empty. Tag number
	''' and material are not required. Warnings are copied only when all fields are present.
	''' </summary>
	Private Function CollectSpecifiedMeterData(ByRef cSpecifiedMeter As clsSpecifiedMeter) As Boolean
		' This sub checks to see if all the required fields are filled out
		' then collects the data from the frmSpecifyMeter form
		Dim rtn As Boolean = False 'init to false
		
		If cSpecifiedMeter.ParentNumber = InlineModel Then
			If txtM22ParentModelNumber.Text = "" Or txtM22ProcessFluid.Text = "" Or txtM22MeterSize.Text = "" Or txtM22Flange.Text = "" Or txtM22ElectronicsMountingM22.Text = "" Or txtM22DisplayOption.Text = "" Or txtM22InputPower.Text = "" Or txtM22OutputSignal.Text = "" Or txtM22ProcessTemperature.Text = "" Or txtM22PressureTransducer.Text = "" Then
				Return rtn
			End If
			
			rtn = True
			
			'if all data present then fill in the meter object
			With cSpecifiedMeter
				.TagNumber = txtM22TagNumber.Text
				.ParentNumber = txtM22ParentModelNumber.Text
				.ProcessFluid = txtM22ProcessFluid.Text
				.ProbeLength_MeterSize = txtM22MeterSize.Text
				.ProcessConnection_Flange = txtM22Flange.Text
				.ConnectionMaterial = cboM22Material.Text
				.ElectronicsMounting = txtM22ElectronicsMountingM22.Text
				.DisplayOptions = txtM22DisplayOption.Text
				.InputPower = txtM22InputPower.Text
				.OutputSignal = txtM22OutputSignal.Text
				.ProcessTemperature = txtM22ProcessTemperature.Text
				.PressureTransducer = txtM22PressureTransducer.Text
				.PrintInfo = cbDoNotPrintMeter.Checked
			End With
		Else 'Model M23 meter
			If txtM23ParentModelNumber.Text = "" Or txtM23ProcessFluid.Text = "" Or txtM23ProbeLength.Text = "" Or txtM23ElectronicsMounting.Text = "" Or txtM23DisplayOption.Text = "" Or txtM23InputPower.Text = "" Or txtM23OutputSignal.Text = "" Or txtM23ProcessTemperature.Text = "" Or txtM23ProcessConnection.Text = "" Or txtM23PressureTransducer.Text = "" Then
				Return rtn
			End If
			
			rtn = True
			
			'if all data present then fill in the meter object
			With cSpecifiedMeter
				.TagNumber = txtM23TagNumber.Text
				.ParentNumber = txtM23ParentModelNumber.Text
				.ProcessFluid = txtM23ProcessFluid.Text
				.ProbeLength_MeterSize = txtM23ProbeLength.Text
				.ElectronicsMounting = txtM23ElectronicsMounting.Text
				.DisplayOptions = txtM23DisplayOption.Text
				.InputPower = txtM23InputPower.Text
				.OutputSignal = txtM23OutputSignal.Text
				.ProcessTemperature = txtM23ProcessTemperature.Text
				.PressureTransducer = txtM23PressureTransducer.Text
				.ProcessConnection_Flange = txtM23ProcessConnection.Text
				' M23 meters always get this fixed material; no control is read.
				.ConnectionMaterial = "316L Stainless Steel"
				.PrintInfo = cbDoNotPrintMeter.Checked
			End With
		End If
		
		cSpecifiedMeter.SpecifiedMeterWarnings = txtSpecifiedMeterWarnings.Text
		
		Return rtn
	End Function
	
	Private Sub frmSpecifyMeter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim sFileName As String
		Dim bmp As Bitmap
		
		Me.StatusBar1.Panels(0).Text = CStr(iMeterIndex) & " of " & CStr(colSpecifiedMeters.Count)
		' With fewer than two meters both navigation buttons are disabled.
		If colSpecifiedMeters.Count < 2 Then
			btnPrevious.Enabled = False
			btnNext.Enabled = False
		Else
			If iMeterIndex > 1 Then
				btnPrevious.Enabled = True
				btnNext.Enabled = iMeterIndex < colSpecifiedMeters.Count
			Else
				btnPrevious.Enabled = False
				btnNext.Enabled = True
			End If
		End If
		
		' Warnings are recomputed on every load and replace any stored text.
		cCurrentlySpecifiedMeter.SpecifiedMeterWarnings = ValidateAll(cCurrentlySpecifiedMeter)
		txtSpecifiedMeterWarnings.Text = cCurrentlySpecifiedMeter.SpecifiedMeterWarnings
		bUserClick = False
		Me.Text = "Specify Lansato  Vortex Meter"
		gbModelM22.Text = "Lansato Model 240"
		gbModelM23.Text = "Lansato Model 241"
		mnuSizingHelp.Text = "TalraNia Help..."
		
		' The icon files are read from the startup folder, and a missing file throws.
		Me.Icon = New System.Drawing.Icon(Application.StartupPath & "\SpecifyMeter.ico")
		
		'use this code to provide an icon to a MDI child window
		sFileName = Application.StartupPath & "/MeterSmall.ico"
		bmp = New Bitmap(sFileName)
		' The image list must hold at least 21 images. The new bitmap is appended at the end, so
		' it takes slot 20 only when that was the last image.
		ImageList1.Images.RemoveAt(20)
		ImageList1.Images.Add(bmp)
		
	End Sub
	
	Private Sub txtSerialNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSerialNumber.LostFocus
		Try
			' Any exception is swallowed, so a failed save keeps the meter's old serial number
			' with no message. Cut, copy and paste are disabled once focus leaves the box.
			cCurrentlySpecifiedMeter.SerialNumber = txtSerialNumber.Text
			ToolBar1.Buttons(11).Enabled = False
			ToolBar1.Buttons(12).Enabled = False
			ToolBar1.Buttons(13).Enabled = False
			mnuCut.Enabled = False
			mnuCopy.Enabled = False
			mnuPaste.Enabled = False
		Catch
			'do nothing
		End Try
	End Sub
	
	Private Sub txtSpecialNotes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSpecialNotes.LostFocus
		Try
			' Same pattern as the serial number; on an exception the meter keeps its previous
			' notes.
			cCurrentlySpecifiedMeter.SpecialNotes = txtSpecialNotes.Text
			ToolBar1.Buttons(11).Enabled = False
			ToolBar1.Buttons(12).Enabled = False
			ToolBar1.Buttons(13).Enabled = False
			mnuCut.Enabled = False
			mnuCopy.Enabled = False
			mnuPaste.Enabled = False
		Catch
			'do nothing
		End Try
	End Sub
	
	Private Sub btnCustomer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCustomer.Click
		ShowCustomerInformation(1)
	End Sub
	
	Private Sub btnDatabaseLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDatabaseLoad.Click
		Dim iResponse As MsgBoxResult
		
		If bApplicationChangesMade Then
			' Answering No goes on to load without saving, and unsaved changes are lost.
			iResponse = MsgBox("The application has changes." & Chr(13) & "Save these changes to the database?", MsgBoxStyle.YesNo, "Save Changes")
			If iResponse = MsgBoxResult.Yes Then
				Call StoreToDatabase()
			End If
		End If
		
		' The meter collection is cleared and the form closed only after a successful load. On
		' failure the form stays open with its meters.
		If LoadApplicationFromDatabase() = True Then
			colSpecifiedMeters = Nothing
			btnDatabaseLoad.DialogResult = System.Windows.Forms.DialogResult.OK
			Me.Close()
		End If
	End Sub
End Class
