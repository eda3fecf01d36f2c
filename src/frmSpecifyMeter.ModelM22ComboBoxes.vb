' Event handlers for the meter specification form's inline (M22) and insertion (M23) option combo
' boxes. Most handlers find the selected description in a sorted DataView over a features table,
' write that row's order code into a paired text box, and then call UpdateModelCode.
' UpdateModelCode joins those text boxes into the model code label and revalidates
' cCurrentlySpecifiedMeter. Switching the parent model between inline and insertion asks for
' confirmation first. On Yes it replaces cCurrentlySpecifiedMeter with a new object, reloads the
' accessory grids, sizes the meter through clsSizedMeters and ResizeMeter, and appends it to
' colSpecifiedMeters. Several handlers set other combos' Text, which can fire those combos'
' handlers in turn.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmSpecifyMeter
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Index 0 keeps the meter inline. Any other index asks whether to start a new insertion meter.
	''' On No, the text is set back to the first item, which selects that entry again and so runs
	''' this handler through the index 0 branch.
	''' </summary>
	Private Sub cboM22ParentModelNumber_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboM22ParentModelNumber.SelectedIndexChanged
		Dim iAnswer As Microsoft.VisualBasic.MsgBoxResult
		Dim cSizedmeters As clsSizedMeters
		
		If Me.cboM22ParentModelNumber.SelectedIndex = 0 Then
			txtM22ParentModelNumber.Text = InlineModel
			cCurrentlySpecifiedMeter.ParentNumber = InlineModel
			gbModelM22.Visible = True
			gbModelM23.Visible = False
		Else
			iAnswer = MsgBox("WARNING: You are changing the type of meter." & vbCr & "Do you want to create a NEW meter?", MsgBoxStyle.YesNo, "Changing Meter Type")
			If iAnswer = MsgBoxResult.Yes Then
				' Only the reference is replaced. The previous meter object stays in
				' colSpecifiedMeters, and only the new one is added below.
				cCurrentlySpecifiedMeter = New clsSpecifiedMeter
				
				txtM22ParentModelNumber.Text = InsertionModel
				cCurrentlySpecifiedMeter.ParentNumber = InsertionModel
				' The form's available list and the meter's AvailableAccessories each get their
				' own DataSet.Copy of the insertion template. Edits to either therefore leave the
				' template and each other unchanged.
				dsAvailableAccessories = dsInsertionAccessories.Copy
				dsSelectedAccessories = cCurrentlySpecifiedMeter.SelectedAccessories
				dgSelectedAccessories.DataSource = dsSelectedAccessories.Tables("Accessories")
				dgAvailableAccessories.DataSource = dsAvailableAccessories.Tables(0)
				cCurrentlySpecifiedMeter.AvailableAccessories = dsAvailableAccessories.Copy
				gbModelM22.Visible = False
				gbModelM23.Visible = True
				cSizedmeters = New clsSizedMeters("MODEL_M23")
				' The size name is built from the application's pipe data. For example, a DIN pipe
				' with DIN_Number 50 gives "DN 50". An "Other" pipe of 4.026 "in" gives "4.026
				' in". Any other pipe type leaves the M23 size fields unset.
				Select Case cApplication.cPipeData.ApplicationPipeType
					Case "ANSI Pipe"
						cSizedmeters.cMeterM23.MeterSizeName = cApplication.cPipeData.ApplicationPipeOD
						cSizedmeters.cMeterM23.MeterInsideDiameter = cApplication.cPipeData.PipeInsideDiameter
						cSizedmeters.cMeterM23.MeterInsideDiameterUnit = cApplication.cPipeData.ApplicationPipeUnits
					Case "DIN Pipe"
						cSizedmeters.cMeterM23.MeterSizeName = "DN " & cApplication.cPipeData.DIN_Number
						cSizedmeters.cMeterM23.MeterInsideDiameter = cApplication.cPipeData.PipeInsideDiameter
						cSizedmeters.cMeterM23.MeterInsideDiameterUnit = cApplication.cPipeData.ApplicationPipeUnits
					Case "Other"
						cSizedmeters.cMeterM23.MeterSizeName = CStr(cApplication.cPipeData.PipeInsideDiameter) & " " & cApplication.cPipeData.ApplicationPipeUnits
						cSizedmeters.cMeterM23.MeterInsideDiameter = cApplication.cPipeData.PipeInsideDiameter
						cSizedmeters.cMeterM23.MeterInsideDiameterUnit = cApplication.cPipeData.ApplicationPipeUnits
				End Select
				' The order matters: the sized data is copied, then the meter is resized, and only
				' then are the M23 text boxes and model code refreshed from it.
				CopySelectedMeterData(cSizedmeters)
				ResizeMeter(cSizedmeters)
				UpdateM23TextBoxes()
				UpdateModelCode()
				
				txtSerialNumber.Clear()
				txtSpecialNotes.Clear()
				cCurrentlySpecifiedMeter.SerialNumber = ""
				cCurrentlySpecifiedMeter.SpecialNotes = ""
				' The index is computed before Add so that it equals the new meter's 1-based
				' position. With 2 meters already listed it becomes 3, and the status bar then
				' reads "3 of 3".
				iMeterIndex = colSpecifiedMeters.Count + 1
				colSpecifiedMeters.Add(cCurrentlySpecifiedMeter)
				' Both branches set the same state: Previous is enabled and Next is disabled,
				' because the new meter is always last in the collection.
				If iMeterIndex > 1 Then
					btnPrevious.Enabled = True
					btnNext.Enabled = False
				Else
					btnPrevious.Enabled = True
					btnNext.Enabled = False
				End If
			Else
				cboM22ParentModelNumber.Text = CStr(cboM22ParentModelNumber.Items.Item(0))
			End If
			
		End If
		' The status bar is refreshed on every path, including when the user declines.
		StatusBar1.Panels(0).Text = CStr(iMeterIndex) & " of " & CStr(colSpecifiedMeters.Count)
		cSizedmeters = Nothing
	End Sub
    Private Sub cboM22ProcessFluid_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboM22ProcessFluid.SelectedIndexChanged


		Dim dvDataView As New DataView
		Dim iResult As Integer
		
		dvDataView.Table = dsDataSetM22Features.Tables("ProcessFluid")
		dvDataView.Sort = "description ASC"
		
		' Find only works because Sort is set on the matching column. It returns -1 when no row
		' matches, and Item(-1) then raises an exception.
		iResult = dvDataView.Find(cboM22ProcessFluid.Text)
		txtM22ProcessFluid.Text = dvDataView.Item(iResult).Item("ordercode")
		' The output signal and pressure transducer choices are rebuilt here because the output
		' list is filtered by the fluid and input power codes.
		UpdateOutputSignalCombo(dsDataSetM22Features, cboM22OutputSignal, txtM22OutputSignal, "OutputSignal", txtM22ProcessFluid.Text, txtM22InputPower.Text)
		UpdateM22PressureTransducerCombo(dsDataSetM22Features, cboM22PressureTransducer, "PressureTransducer")
		
		dvDataView.Dispose()
		UpdateModelCode()
	End Sub
	
	
	Private Sub cboM22Flange_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboM22Flange.SelectedIndexChanged
		Dim dvDataView As New DataView
		Dim iResult As Integer
		
		dvDataView.Table = dsDataSetM22Features.Tables("Flange")
		dvDataView.Sort = "description ASC"
		
		iResult = dvDataView.Find(cboM22Flange.Text)
		txtM22Flange.Text = dvDataView.Item(iResult).Item("ordercode")


        dvDataView.Dispose()
        UpdateModelCode()
	End Sub
    ''' <summary>
    ''' Material only changes the combined material and size code, so no sizing is redone.
    ''' </summary>
    Private Sub cboM22Material_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboM22Material.SelectedIndexChanged
		UpdateMaterialSize()
		UpdateModelCode()
	End Sub
	
	Private Sub cboM22Size_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboM22Size.SelectedIndexChanged
		Dim cSizedmeter As clsSizedMeters
		
		' Sizing runs only while bUserClick is set. Clearing the flag first means any re-firing of
		' this event during sizing skips the resize.
		If bUserClick Then
			bUserClick = False
			
			cSizedmeter = New clsSizedMeters("MODEL_M22")
			FindM22MeterSize(cSizedmeter)
			CopySelectedMeterData(cSizedmeter)
			ResizeMeter(cSizedmeter)
		End If
		' These updates run whether or not the meter was resized, so the size code and flange list
		' always follow the current size text.
		UpdateMaterialSize()
		
		UpdateProcessConnection()
        cSizedmeter = Nothing
        UpdateModelCode()
    End Sub

	''' <summary>
	''' Looks up the selected size name in the "Inline" table sorted by name and copies its name and
	''' InsideDia into the M22 sized meter. The unit is always recorded as inches.
	''' </summary>
	Private Sub FindM22MeterSize(ByRef cmeters As clsSizedMeters)
		Dim dvDataView As New DataView
		Dim iResult As Integer
		
		dvDataView.Table = dsgDataSetMeters.Tables("Inline")
		dvDataView.Sort = "name ASC"
		
		iResult = dvDataView.Find(cboM22Size.Text)
		
		cmeters.cMeterM22.MeterSizeName = dvDataView.Item(iResult).Item("name")
		cmeters.cMeterM22.MeterInsideDiameter = dvDataView.Item(iResult).Item("InsideDia")
		cmeters.cMeterM22.MeterInsideDiameterUnit = "in"
		dvDataView.Dispose()
	End Sub
	
	''' <summary>
	''' Computes flow limits, pressure drop, Reynolds numbers and velocities at the min, nominal and
	''' max process conditions, then ApplicationGoodness. The sizing grid is redrawn from column 1
	''' of the results behind a "2|" prefix. Finally the inside diameter is copied to the current
	''' meter; any MeterType other than "MODEL_M22" is treated as M23.
	''' </summary>
	Private Sub ResizeMeter(ByRef cMeters As clsSizedMeters)
		MinimumFlow(cMeters)
		MaximumFlow(cMeters)
		DeltaPressure(cMeters)
		ReynoldsMin(cMeters)
		ReynoldsMax(cMeters)
		VelocityMin(cMeters, cApplication.cProcessCondMin)
		VelocityNom(cMeters, cApplication.cProcessCondNom)
		VelocityMax(cMeters, cApplication.cProcessCondMax)
		ApplicationGoodness(cMeters)
		Dim sGridData, sGridLabels As String
		sGridLabels = SetupGridLabels(fgMeterSizing, 3)
		sGridData = "2|"
		sGridData = sGridData & EnterGridData(fgMeterSizing, cMeters, 1)
		ResizeGridCells(fgMeterSizing, sGridData, sGridLabels)
		GetMeterSizingWarnings(cMeters, fgMeterSizing)
		If cMeters.MeterType = "MODEL_M22" Then
			cCurrentlySpecifiedMeter.InsideDiameter = cMeters.cMeterM22.MeterInsideDiameter
			cCurrentlySpecifiedMeter.InsidiameterUnit = cMeters.cMeterM22.MeterInsideDiameterUnit
		Else
			cCurrentlySpecifiedMeter.InsideDiameter = cMeters.cMeterM23.MeterInsideDiameter
			cCurrentlySpecifiedMeter.InsidiameterUnit = cMeters.cMeterM23.MeterInsideDiameterUnit
		End If
	End Sub
	
	Private Sub UpdateProcessConnection()
        Dim iResult As Integer
        Dim dvDataView As New DataView
		Dim iCount As Integer
		
        ' iCount is the index of the last row. For example, 5 flange rows give iCount 4.
        iCount = dsDataSetM22Features.Tables("Flange").Rows.Count - 1 'one less 
        dvDataView.Table = dsDataSetM22Features.Tables("Flange")
        dvDataView.Sort = "code ASC"

        ' Sizes past the seventh entry (index above 6) leave out row 0 of the code-sorted flanges
        ' and default to the first remaining one. Smaller sizes list every row and default to the
        ' second. With 5 rows, that is 4 items versus 5 items. Setting Text fires the flange
        ' handler, which updates the flange code.
        If cboM22Size.SelectedIndex > 6 Then
            cboM22Flange.Items.Clear()
            For iResult = 1 To iCount
                cboM22Flange.Items.Add(CStr(dvDataView.Item(iResult).Item("description")))
            Next iResult
            cboM22Flange.Text = CStr(cboM22Flange.Items.Item(0))
        Else
            cboM22Flange.Items.Clear()
            For iResult = 0 To iCount
                cboM22Flange.Items.Add(CStr(dvDataView.Item(iResult).Item("description")))
            Next iResult
            cboM22Flange.Text = CStr(cboM22Flange.Items.Item(1))
        End If

        dvDataView.Dispose()

	End Sub
	
    ''' <summary>
    ''' Builds the size code as the material order code followed by the size order code. For
    ''' example, material "M1" and size "04" give "M104".
    ''' </summary>
    Private Sub UpdateMaterialSize()
        Dim iResult As Integer
        Dim dvDataView As New DataView

        dvDataView.Table = dsDataSetM22Features.Tables("Size")
        ' A failed lookup raises an exception at Item(-1). The exception is ignored, leaving the
        ' text box as the previous step left it.
        Try
            dvDataView.Sort = "description ASC"
            iResult = dvDataView.Find(cboM22Size.Text)
            txtM22MeterSize.Text = dvDataView.Item(iResult).Item("ordercode")
        Catch
        End Try

        Try
            dvDataView.Table = dsDataSetM22Features.Tables("Material")
            dvDataView.Sort = "description ASC"
            iResult = dvDataView.Find(cboM22Material.Text)
            ' This must run after the size lookup because the material code is prepended to the
            ' size code already in the box.
            txtM22MeterSize.Text = dvDataView.Item(iResult).Item("ordercode") & txtM22MeterSize.Text
        Catch
        End Try

		dvDataView.Dispose()
	End Sub
	
	
	Private Sub cboM22ElectronicsMounting_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboM22ElectronicsMounting.SelectedIndexChanged
		Dim dvDataView As New DataView
		Dim iResult As Integer
		
		dvDataView.Table = dsDataSetM22Features.Tables("ElectronicsMounting")
		dvDataView.Sort = "description ASC"
		
		iResult = dvDataView.Find(cboM22ElectronicsMounting.Text)
		txtM22ElectronicsMountingM22.Text = dvDataView.Item(iResult).Item("ordercode")
		
		dvDataView.Dispose()

        ' Order code "E2" makes the mounting code box read-only; every other code leaves it
        ' editable.
        If Me.txtM22ElectronicsMountingM22.Text = "E2" Then
            Me.txtM22ElectronicsMountingM22.ReadOnly = True
        Else
            Me.txtM22ElectronicsMountingM22.ReadOnly = False
        End If

		UpdateModelCode()
	End Sub
    ''' <summary>
    ''' Repeats the electronics mounting lookup without the read-only toggle and without refreshing
    ''' the model code.
    ''' </summary>
    Private Sub VerifyDalvetoDisplayCode()
        Dim dvDataView As New DataView
        Dim iResult As Integer

        dvDataView.Table = dsDataSetM22Features.Tables("ElectronicsMounting")
        dvDataView.Sort = "description ASC"

        iResult = dvDataView.Find(cboM22ElectronicsMounting.Text)
        txtM22ElectronicsMountingM22.Text = dvDataView.Item(iResult).Item("ordercode")

        dvDataView.Dispose()

    End Sub


    Private Sub cboM22DisplayOption_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboM22DisplayOption.SelectedIndexChanged
		Dim dvDataView As New DataView
		Dim iResult As Integer
		
		dvDataView.Table = dsDataSetM22Features.Tables("DisplayOption")
		dvDataView.Sort = "description ASC"
		
		iResult = dvDataView.Find(cboM22DisplayOption.Text)
		txtM22DisplayOption.Text = dvDataView.Item(iResult).Item("ordercode")
		
		dvDataView.Dispose()
		
		UpdateModelCode()
	End Sub
	
    Private Sub cboM22InputPower_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboM22InputPower.SelectedIndexChanged
        Dim dvDataView As New DataView
        Dim iResult As Integer
        Dim sTemp As String

        ' The previous input power code is kept so that the change can be compared with what was
        ' selected before.
        sTemp = txtM22InputPower.Text

        dvDataView.Table = dsDataSetM22Features.Tables("InputPower")
        dvDataView.Sort = "description ASC"

        iResult = dvDataView.Find(cboM22InputPower.Text)
        txtM22InputPower.Text = dvDataView.Item(iResult).Item("ordercode")

        ' The output list is rebuilt when the new description contains "loop" (case-insensitive)
        ' or when the previous code was "PV1L". It is therefore rebuilt both when choosing such an
        ' option and when leaving "PV1L".
        If InStr(cboM22InputPower.Text, "loop", CompareMethod.Text) > 0 Then
            UpdateOutputSignalCombo(dsDataSetM22Features, cboM22OutputSignal, txtM22OutputSignal, "OutputSignal", txtM22ProcessFluid.Text, txtM22InputPower.Text)
        ElseIf sTemp = "PV1L" Then
            UpdateOutputSignalCombo(dsDataSetM22Features, cboM22OutputSignal, txtM22OutputSignal, "OutputSignal", txtM22ProcessFluid.Text, txtM22InputPower.Text)
        End If

        dvDataView.Dispose()

        UpdateModelCode()
    End Sub
	
	Private Sub cboM22OutputSignal_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboM22OutputSignal.SelectedIndexChanged
		Dim dvDataView As New DataView
		Dim iResult As Integer
		
		dvDataView.Table = dsDataSetM22Features.Tables("OutputSignal")
		
		
		' With input power "PV1L" the output code is forced to "V4LH". For fluid "V" only the code
		' is set. Otherwise the description is also looked up by order code and written into the
		' combo.
		If txtM22InputPower.Text = "PV1L" Then
			dvDataView.Sort = "OrderCode ASC"
			
			
			If txtM22ProcessFluid.Text = "V" Then 'Volume (no temperature)
				txtM22OutputSignal.Text = "V4LH"
			Else
				iResult = dvDataView.Find("V4LH")
				txtM22OutputSignal.Text = dvDataView.Item(iResult).Item("ordercode")
				cboM22OutputSignal.Text = dvDataView.Item(iResult).Item("description")
			End If
			
		Else
			' For fluid "V" the two listed descriptions map to order codes "V4M" and "V4H". Any
			' other description leaves iResult at -1, and the row lookup below then raises an
			' exception.
			If txtM22ProcessFluid.Text = "V" Then
				dvDataView.Sort = "OrderCode ASC"
				If cboM22OutputSignal.Text = "One analog output (4-20 mA), one pulse, MODBUS" Then
					iResult = dvDataView.Find("V4M")
				ElseIf cboM22OutputSignal.Text = "One analog output (4-20 mA), one pulse, HART" Then
					iResult = dvDataView.Find("V4H")
				Else
					iResult = -1
				End If
			Else
				dvDataView.Sort = "description ASC"
				iResult = dvDataView.Find(cboM22OutputSignal.Text)
			End If
			
			txtM22OutputSignal.Text = dvDataView.Item(iResult).Item("ordercode")
		End If
		
		' Output "V4LH" forces input power back to "PV1L", keeping the pair consistent. Setting
		' the combo text can fire the input power handler.
		If txtM22OutputSignal.Text = "V4LH" Then
			dvDataView.Table = dsDataSetM22Features.Tables("InputPower")
			dvDataView.Sort = "OrderCode ASC"
			iResult = dvDataView.Find("PV1L")
			
			cboM22InputPower.Text = dvDataView.Item(iResult).Item("description")
			txtM22InputPower.Text = "PV1L"
		End If
		
		dvDataView.Dispose()
		
		UpdateModelCode()
	End Sub
	
	Private Sub cboM22ProcessTemperature_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboM22ProcessTemperature.SelectedIndexChanged
		Dim dvDataView As New DataView
		Dim iResult As Integer
		
		dvDataView.Table = dsDataSetM22Features.Tables("ProcessTemperature")
		dvDataView.Sort = "description ASC"
		
		iResult = dvDataView.Find(cboM22ProcessTemperature.Text)
		txtM22ProcessTemperature.Text = dvDataView.Item(iResult).Item("ordercode")
		' A maximum process temperature above 500 deg F forces the second temperature entry. When
		' that changes the selection, this handler runs again and the code box picks up the new
		' order code.
		If ConvertTemperatureTo("deg F", cApplication.cProcessCondMax) > 500 Then
			cboM22ProcessTemperature.Text = CStr(cboM22ProcessTemperature.Items.Item(1))
		End If
		
		dvDataView.Dispose()
		UpdateModelCode()
	End Sub
	
	Private Sub cboM22PressureTransducer_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboM22PressureTransducer.SelectedIndexChanged
		Dim dvDataView As New DataView
		Dim iResult As Integer
		
		dvDataView.Table = dsDataSetM22Features.Tables("PressureTransducer")
		dvDataView.Sort = "description ASC"
		
		
		' For fluids "VTP" and "VTP EMS", the transducer entry is chosen from the maximum pressure
		' in psi-A and never drops below the current index. For example, 80 psi-A at index 1 picks
		' item 2. At index 3 it skips to the third test and keeps item 3. From 500 psi-A upward it
		' picks item 5. Any other fluid always gets item 0.
		If (txtM22ProcessFluid.Text = "VTP") Or (txtM22ProcessFluid.Text = "VTP EMS") Then
			If ConvertPressureTo("psi-A", cApplication.cProcessCondMax) < 30 And cboM22PressureTransducer.SelectedIndex <= 1 Then
				cboM22PressureTransducer.Text = CStr(cboM22PressureTransducer.Items.Item(1))
			ElseIf ConvertPressureTo("psi-A", cApplication.cProcessCondMax) < 100 And cboM22PressureTransducer.SelectedIndex <= 2 Then
				cboM22PressureTransducer.Text = CStr(cboM22PressureTransducer.Items.Item(2))
			ElseIf ConvertPressureTo("psi-A", cApplication.cProcessCondMax) < 300 And cboM22PressureTransducer.SelectedIndex <= 3 Then
				cboM22PressureTransducer.Text = CStr(cboM22PressureTransducer.Items.Item(3))
			ElseIf ConvertPressureTo("psi-A", cApplication.cProcessCondMax) < 500 And cboM22PressureTransducer.SelectedIndex <= 4 Then
				cboM22PressureTransducer.Text = CStr(cboM22PressureTransducer.Items.Item(4))
			Else
				cboM22PressureTransducer.Text = CStr(cboM22PressureTransducer.Items.Item(5))
			End If
		Else
			cboM22PressureTransducer.Text = CStr(cboM22PressureTransducer.Items.Item(0))
		End If
		' The lookup uses the text as adjusted above, so the code matches the forced entry.
		iResult = dvDataView.Find(cboM22PressureTransducer.Text)
		txtM22PressureTransducer.Text = dvDataView.Item(iResult).Item("ordercode")
		
		dvDataView.Dispose()
		
		UpdateModelCode()
	End Sub
	
	''' <summary>
	''' Warnings are refreshed only when CollectSpecifiedMeterData returns True. The label is then
	''' rebuilt from scratch on every call.
	''' </summary>
	Public Sub UpdateModelCode()
		If CollectSpecifiedMeterData(cCurrentlySpecifiedMeter) = True Then
			cCurrentlySpecifiedMeter.SpecifiedMeterWarnings = ValidateAll(cCurrentlySpecifiedMeter)
			txtSpecifiedMeterWarnings.Text = cCurrentlySpecifiedMeter.SpecifiedMeterWarnings
		End If
		
		lblModelCode.Text = "Model Code: "
		' Inline codes join the parent, fluid, flange, size and the remaining option codes with
		' dashes. The flange and size codes are joined without one, so flange "F1" with size
		' "M104" gives "...-F1M104-...". Any other ParentNumber uses the M23 boxes, which include
		' probe length and process connection.
		If cCurrentlySpecifiedMeter.ParentNumber = InlineModel Then
			lblModelCode.Text = lblModelCode.Text & Me.txtM22ParentModelNumber.Text & "-"
			lblModelCode.Text = lblModelCode.Text & Me.txtM22ProcessFluid.Text & "-"
			lblModelCode.Text = lblModelCode.Text & Me.txtM22Flange.Text
			lblModelCode.Text = lblModelCode.Text & Me.txtM22MeterSize.Text & "-"
			lblModelCode.Text = lblModelCode.Text & Me.txtM22ElectronicsMountingM22.Text & "-"
			lblModelCode.Text = lblModelCode.Text & Me.txtM22DisplayOption.Text & "-"
			lblModelCode.Text = lblModelCode.Text & Me.txtM22InputPower.Text & "-"
			lblModelCode.Text = lblModelCode.Text & Me.txtM22OutputSignal.Text & "-"
			lblModelCode.Text = lblModelCode.Text & Me.txtM22ProcessTemperature.Text & "-"
			lblModelCode.Text = lblModelCode.Text & Me.txtM22PressureTransducer.Text
		Else
			lblModelCode.Text = lblModelCode.Text & Me.txtM23ParentModelNumber.Text & "-"
			lblModelCode.Text = lblModelCode.Text & Me.txtM23ProcessFluid.Text & "-"
			lblModelCode.Text = lblModelCode.Text & Me.txtM23ProbeLength.Text & "-"
			lblModelCode.Text = lblModelCode.Text & Me.txtM23ElectronicsMounting.Text & "-"
			lblModelCode.Text = lblModelCode.Text & Me.txtM23DisplayOption.Text & "-"
			lblModelCode.Text = lblModelCode.Text & Me.txtM23InputPower.Text & "-"
			lblModelCode.Text = lblModelCode.Text & Me.txtM23OutputSignal.Text & "-"
			lblModelCode.Text = lblModelCode.Text & Me.txtM23ProcessTemperature.Text & "-"
			lblModelCode.Text = lblModelCode.Text & Me.txtM23PressureTransducer.Text & "-"
			lblModelCode.Text = lblModelCode.Text & Me.txtM23ProcessConnection.Text
		End If
	End Sub
	
	''' <summary>
	''' Index 0 asks whether to start a new inline meter. On No, the text is set back to item 1, so
	''' the insertion selection stays. Any other index keeps the meter as insertion.
	''' </summary>
	Private Sub cboM23ParentModelNumber_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboM23ParentModelNumber.SelectedIndexChanged
		
        Dim cSizedmeter As clsSizedMeters
        Dim iAnswer As Microsoft.VisualBasic.MsgBoxResult


        If Me.cboM23ParentModelNumber.SelectedIndex = 0 Then
            iAnswer = MsgBox("WARNING: You are changing the type of meter." & vbCr & "Do you want to create a NEW meter?", MsgBoxStyle.YesNo, "Changing Meter Type")
            If iAnswer = MsgBoxResult.Yes Then
                cCurrentlySpecifiedMeter = New clsSpecifiedMeter
                
                txtM22ParentModelNumber.Text = InlineModel
                cCurrentlySpecifiedMeter.ParentNumber = InlineModel
                ' The inline path uses the general accessory template, and sizes from the current
                ' M22 size text after the M22 text boxes are refreshed.
                dsAvailableAccessories = dsMeterAccessories.Copy
                dsSelectedAccessories = cCurrentlySpecifiedMeter.SelectedAccessories
                dgSelectedAccessories.DataSource = dsSelectedAccessories.Tables("Accessories")
                dgAvailableAccessories.DataSource = dsAvailableAccessories.Tables(0)
                cCurrentlySpecifiedMeter.AvailableAccessories = dsAvailableAccessories.Copy
                gbModelM22.Visible = True
                gbModelM23.Visible = False
                UpdateM22TextBoxes()
                cSizedmeter = New clsSizedMeters("MODEL_M22")
                FindM22MeterSize(cSizedmeter)
                CopySelectedMeterData(cSizedmeter)
                ResizeMeter(cSizedmeter)
                UpdateModelCode()
                
                txtSerialNumber.Clear()
                txtSpecialNotes.Clear()
                cCurrentlySpecifiedMeter.SerialNumber = ""
                cCurrentlySpecifiedMeter.SpecialNotes = ""
                ' The index again equals the new meter's 1-based position once it is added. For
                ' example, 4 existing meters give index 5 and the status "5 of 5".
                iMeterIndex = colSpecifiedMeters.Count + 1
                colSpecifiedMeters.Add(cCurrentlySpecifiedMeter)

                If iMeterIndex > 1 Then
                    btnPrevious.Enabled = True
                    btnNext.Enabled = False
                Else
                    btnPrevious.Enabled = True
                    btnNext.Enabled = False
                End If
            Else
                cboM23ParentModelNumber.Text = CStr(cboM23ParentModelNumber.Items.Item(1))
            End If
            
        Else
            txtM23ParentModelNumber.Text = InsertionModel
            cCurrentlySpecifiedMeter.ParentNumber = InsertionModel
            gbModelM22.Visible = False
            gbModelM23.Visible = True

        End If
        StatusBar1.Panels(0).Text = CStr(iMeterIndex) & " of " & CStr(colSpecifiedMeters.Count)
        cSizedmeter = Nothing
    End Sub
	
	''' <summary>
	''' Mirrors the M22 fluid handler on the M23 features table, but rebuilds the transducer list
	''' with UpdatePressureTransducerCombo.
	''' </summary>
	Private Sub cboM23ProcessFluid_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboM23ProcessFluid.SelectedIndexChanged


		Dim dvDataView As New DataView
		Dim iResult As Integer
		
		dvDataView.Table = dsDataSetM23Features.Tables("ProcessFluid")
		dvDataView.Sort = "description ASC"
		
		iResult = dvDataView.Find(cboM23ProcessFluid.Text)
		txtM23ProcessFluid.Text = dvDataView.Item(iResult).Item("ordercode")
		UpdateOutputSignalCombo(dsDataSetM23Features, cboM23OutputSignal, txtM23OutputSignal, "OutputSignal", txtM23ProcessFluid.Text, txtM23InputPower.Text)
		UpdatePressureTransducerCombo(dsDataSetM23Features, cboM23PressureTransducer, "PressureTransducer")
		
		dvDataView.Dispose()
		UpdateModelCode()
	End Sub

End Class
