' Unit conversions for process and pipe values, all driven by tables in the shared dsgDataSetUnits
' data set. Each function sorts a DataView on abbrv, uses Find to get the rows for the source and
' target units, and combines their factor column and, where used, their offset column. Every unit
' string must therefore exist in the matching table, or the row access throws. Velocity, area and
' flow combine length, time and flow factors, while pressure adds a barometric amount when it
' switches between gauge and absolute.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic

Module modConversion


	'-----------------------------------------------------------------------------------------------------
	' Converts the Density Unit to desired Unit
	'-----------------------------------------------------------------------------------------------------
	Public Function ConvertDensityTo(ByVal sUnit As String, ByRef ProcessCondition As clsProcessCondition) As Double

		' Affine rule, also used for viscosity, temperature and pipe diameter: base = (value +
		' oldOffset) * oldFactor, then result = base / newFactor - newOffset. Example: value 5,
		' old offset 10, old factor 2, new factor 4 and new offset 1 give 30 / 4 - 1 = 6.5. When
		' both units are the same, the steps cancel and the value comes back unchanged.
		Dim dblNewFactor As Double
		Dim dblNewOffset As Double
		Dim dblOldFactor As Double
		Dim dblOldOffset As Double
		Dim dblTempValue As Double
		Dim dvData As New DataView

		'- change units of density
		dvData.Table = dsgDataSetUnits.Tables("Density")
		dvData.Sort = "abbrv ASC"

		Dim iRowIndex As Integer = dvData.Find(sUnit)
		dblNewFactor = CDbl(dvData(iRowIndex).Item("factor"))
		dblNewOffset = CDbl(dvData(iRowIndex).Item("offset"))

		' The source unit comes from the condition itself, so DensityUnit must already hold an
		' abbreviation that is in the Density table.
		iRowIndex = dvData.Find(ProcessCondition.DensityUnit)
		dblOldFactor = CDbl(dvData(iRowIndex).Item("factor"))
		dblOldOffset = CDbl(dvData(iRowIndex).Item("offset"))

		'- do the conversion
		dblTempValue = (ProcessCondition.DensityValue + dblOldOffset) * dblOldFactor
		dblTempValue = dblTempValue / dblNewFactor - dblNewOffset

		dvData.Dispose()

		Return dblTempValue

	End Function

	'-----------------------------------------------------------------------------------------------------
	' Converts the Viscosity from current to new units
	'-----------------------------------------------------------------------------------------------------
	Public Function ConvertViscosityTo(ByVal sUnit As String, ByRef ProcessConditions As clsProcessCondition) As Double

		' Same two-row lookup and affine rule as ConvertDensityTo, applied to ViscosityValue and
		' ViscosityUnit through the Viscosity table.
		Dim dblOldFactor As Double
		Dim dblOldOffset As Double
		Dim dblNewFactor As Double
		Dim dblNewOffset As Double
		Dim dblUserValue As Double
		Dim dvData As New DataView

		'- Find the row
		dvData.Table = dsgDataSetUnits.Tables("Viscosity")
		dvData.Sort = "abbrv ASC"
		Dim iRowIndex As Integer = dvData.Find(sUnit)
		dblNewFactor = CDbl(dvData(iRowIndex).Item("factor"))
		dblNewOffset = CDbl(dvData(iRowIndex).Item("offset"))

		iRowIndex = dvData.Find(ProcessConditions.ViscosityUnit)
		dblOldFactor = CDbl(dvData(iRowIndex).Item("factor"))
		dblOldOffset = CDbl(dvData(iRowIndex).Item("offset"))

		dblUserValue = (ProcessConditions.ViscosityValue + dblOldOffset) * dblOldFactor
		dblUserValue = dblUserValue / dblNewFactor - dblNewOffset

		dvData.Dispose()

		Return dblUserValue

	End Function

	'-----------------------------------------------------------------------------------------------------
	' Converts to velocity from current to new units
	'-----------------------------------------------------------------------------------------------------
	Public Function ConvertVelocityTo(ByVal sUnit As String, ByRef PipeData As clsPipeData) As Double

		' sUnit and PipeVelocityUnit have the form length/time, and each is split at its first
		' slash; a string without a slash makes Left receive a negative length and throw.
		Dim dblNewFactor As Double
		Dim dblOldFactor As Double
		Dim dblUserValue As Double
		Dim dvData As New DataView
		Dim iRowIndex As Integer
		Dim sNewTimebase As String
		Dim sNewUnit As String
		Dim sOldTimebase As String
		Dim sOldUnit As String

		sNewUnit = Left(sUnit, (InStr(1, sUnit, "/") - 1))
		sNewTimebase = Right(sUnit, Len(sUnit) - InStr(1, sUnit, "/"))

		sOldUnit = Left(PipeData.PipeVelocityUnit, (InStr(1, PipeData.PipeVelocityUnit, "/") - 1))
		sOldTimebase = Right(PipeData.PipeVelocityUnit, Len(PipeData.PipeVelocityUnit) - InStr(1, PipeData.PipeVelocityUnit, "/"))

		'- change length units
		dvData.Table = dsgDataSetUnits.Tables("Length")
		dvData.Sort = "abbrv ASC"
		iRowIndex = dvData.Find(sOldUnit)
		dblOldFactor = CDbl(dvData(iRowIndex).Item("factor"))

		iRowIndex = dvData.Find(sNewUnit)
		dblNewFactor = CDbl(dvData(iRowIndex).Item("factor"))

		'- change units of time
		dvData.Table = dsgDataSetUnits.Tables("TimeBase")
		dvData.Sort = "abbrv ASC"
		iRowIndex = dvData.Find(sOldTimebase)
		' A velocity factor is a length factor divided by a time factor, because time is the
		' denominator; offsets play no part here.
		dblOldFactor = dblOldFactor / CDbl(dvData(iRowIndex).Item("factor"))

		iRowIndex = dvData.Find(sNewTimebase)
		dblNewFactor = dblNewFactor / CDbl(dvData(iRowIndex).Item("factor"))

		'- do the conversion
		dblUserValue = PipeData.PipeVelocityValue * dblOldFactor / dblNewFactor

		dvData.Dispose()

		Return dblUserValue

	End Function

	'-----------------------------------------------------------------------------------------------------
	' Converts Temperature from current to new values
	'-----------------------------------------------------------------------------------------------------
	Public Function ConvertTemperatureTo(ByVal sUnitTo As String, ByRef ProcessCondition As clsProcessCondition) As Double

		' Because this uses offsets, scales with different zero points convert correctly: from a
		' unit with factor 1 and offset 0 to one with factor 1 and offset 10, a value v becomes v
		' - 10.
		Dim dblNewFactor As Double
		Dim dblNewOffset As Double
		Dim dblOldFactor As Double
		Dim dblOldOffset As Double
		Dim dblTempValue As Double
		Dim dvData As New DataView

		'- change units of temperature
		dvData.Table = dsgDataSetUnits.Tables("Temperature")
		dvData.Sort = "abbrv ASC"

		Dim iRowIndex As Integer = dvData.Find(sUnitTo)
		dblNewFactor = CDbl(dvData(iRowIndex).Item("factor"))
		dblNewOffset = CDbl(dvData(iRowIndex).Item("offset"))

		iRowIndex = dvData.Find(ProcessCondition.TemperatureUnit)
		dblOldFactor = CDbl(dvData(iRowIndex).Item("factor"))
		dblOldOffset = CDbl(dvData(iRowIndex).Item("offset"))

		'- do the conversion
		dblTempValue = (ProcessCondition.TemperatureValue + dblOldOffset) * dblOldFactor
		dblTempValue = dblTempValue / dblNewFactor - dblNewOffset

		dvData.Dispose()

		Return dblTempValue

	End Function

	'-----------------------------------------------------------------------------------------------------
	' Converts the Pressure Unit to desired Unit
	'-----------------------------------------------------------------------------------------------------
	Public Function ConvertPressureTo(ByVal sUnitsToConvertTo As String, ByRef ProcessConditions As clsProcessCondition) As Double

		' The target has the form unit-G or unit-A and is split at its first hyphen, so a unit
		' abbreviation must not contain a hyphen of its own. If the target string exactly matches
		' the stored unit and flag, PressureValue is returned untouched and no table lookup takes
		' place.
		Dim dblPipeBarometricDiff As Double
		Dim dblTempValue As Double
		Dim sNewGuageAbsolute As String
		Dim sNewUnit As String
		Dim sOldGuageAbsolute As String
		Dim sOldUnit As String

		'- Check if no changes were made on units
		If (ProcessConditions.PressureUnit & "-" & ProcessConditions.PressureGuageAbsolute = sUnitsToConvertTo) Then
			'- return the original process values
			Return ProcessConditions.PressureValue
		End If

		sNewUnit = Left(sUnitsToConvertTo, (InStr(1, sUnitsToConvertTo, "-") - 1))
		sNewGuageAbsolute = Right(sUnitsToConvertTo, Len(sUnitsToConvertTo) - InStr(1, sUnitsToConvertTo, "-"))

		sOldUnit = ProcessConditions.PressureUnit
		sOldGuageAbsolute = ProcessConditions.PressureGuageAbsolute

		If Not (sNewGuageAbsolute = sOldGuageAbsolute) Then

			' Switching between gauge and absolute needs the barometric pressure from cDefaults,
			' converted to Pa absolute with no offset. ConvertPressure adds this amount after it
			' multiplies by the source factor, so the Pressure table's factors must convert into
			' Pa for the sum to be consistent.
			dblPipeBarometricDiff = ConvertPressure("Pa-A", cDefaults.BarometricPressureUnit & "-A", cDefaults.BarometricPressureValue, 0)

			' Converting to gauge subtracts the barometric amount and converting to absolute adds
			' it. Example: 2 in a unit of factor 1000, plus 101325 Pa, gives 103325, which becomes
			' 103.325 after dividing by the same factor.
			If (sNewGuageAbsolute = "G") Then dblPipeBarometricDiff = -dblPipeBarometricDiff
		Else
			dblPipeBarometricDiff = 0
		End If

		dblTempValue = ConvertPressure(sUnitsToConvertTo, ProcessConditions.PressureUnit & "-" & ProcessConditions.PressureGuageAbsolute, ProcessConditions.PressureValue, dblPipeBarometricDiff)

		Return dblTempValue

	End Function

	''' <summary>
	''' Converts dblUserValue between the unit parts of two unit-G/A strings; the G/A parts are
	''' split off, but only dblOffset, already in the base unit, accounts for them.
	''' </summary>
	Private Function ConvertPressure(ByVal sUnitsConvertTo As String, ByVal sUnitsConvertFrom As String, ByVal dblUserValue As Double, ByVal dblOffset As Double) As Double

		Dim dblNewFactor As Double
		Dim dblOldFactor As Double
		Dim dvData As New DataView
		Dim iRowIndex As Integer
		Dim sNewGuageAbsolute As String
		Dim sNewUnit As String
		Dim sOldGuageAbsolute As String
		Dim sOldUnit As String

		'- change units of pressure
		sNewUnit = Left(sUnitsConvertTo, (InStr(1, sUnitsConvertTo, "-") - 1))
		sNewGuageAbsolute = Right(sUnitsConvertTo, Len(sUnitsConvertTo) - InStr(1, sUnitsConvertTo, "-"))

		sOldUnit = Left(sUnitsConvertFrom, (InStr(1, sUnitsConvertFrom, "-") - 1))
		sOldGuageAbsolute = Right(sUnitsConvertFrom, Len(sUnitsConvertFrom) - InStr(1, sUnitsConvertFrom, "-"))

		dvData.Table = dsgDataSetUnits.Tables("Pressure")
		dvData.Sort = "abbrv ASC"

		iRowIndex = dvData.Find(sOldUnit)
		dblOldFactor = CDbl(dvData(iRowIndex).Item("factor"))

		'- accounting for guage pressure
		dblUserValue = dblUserValue * dblOldFactor + dblOffset

		' The offset is applied between the two factors, in the table's base unit, so it does not
		' depend on either the source or the target unit.
		iRowIndex = dvData.Find(sNewUnit)
		dblNewFactor = CDbl(dvData(iRowIndex).Item("factor"))
		dblUserValue = dblUserValue / dblNewFactor

		dvData.Dispose()

		Return dblUserValue

	End Function

	'-----------------------------------------------------------------------------------------------------
	' Finds the flowrate type based on abbr given
	'-----------------------------------------------------------------------------------------------------
	Public Function GetFlowRateType(ByVal sUnit As String) As Integer

		' Returns the integer in the Flow table's offset column; ConvertFlowRateTo reads the same
		' column as a flow-type code rather than as an additive offset.
		Dim dvData As New DataView
		Dim iOffset As Integer

		dvData.Table = dsgDataSetUnits.Tables("Flow")
		dvData.Sort = "abbrv ASC"

		Dim iRowIndex As Integer = dvData.Find(sUnit)
		iOffset = CInt(dvData(iRowIndex).Item("offset"))

		GetFlowRateType = iOffset

		dvData.Dispose()

	End Function

	'-----------------------------------------------------------------------------------------------------
	' Converts the Flowrate from current unit to new unit
	'-----------------------------------------------------------------------------------------------------
	Public Function ConvertFlowRateTo(ByVal sUnit As String, ByRef ProcessCondition As clsProcessCondition, ByRef Application As clsApplicationInfo) As Double

		' sUnit has the form flow/time and is split at its first slash, while the source unit and
		' time base come separately from FlowRateUnit and FlowRateTime. The result is the value
		' times three factors: flow units old over new, time bases new over old, and a density
		' factor that stays 1 unless the two units have different flow-type codes.
		Dim dblDensityConversionFactor As Double
		Dim dblTimeBaseFactor As Double
		Dim dblFlowUnitFactor As Double
		Dim dblFlowRateValue As Double
		Dim dblNewFactor As Double
		Dim dblOldFactor As Double
		Dim dblNewOffset As Double
		Dim dblOldOffset As Double
		Dim dvData As New DataView
		Dim iConvertedOffset As Integer
		Dim iNewOffset As Integer
		Dim iOldOffset As Integer
		Dim iRowIndex As Integer
		Dim sNewTimebase As String
		Dim sNewUnit As String
		Dim sOldTimebase As String
		Dim sOldUnit As String

		sNewUnit = Left(sUnit, (InStr(1, sUnit, "/") - 1))
		sNewTimebase = Right(sUnit, Len(sUnit) - InStr(1, sUnit, "/"))

		sOldUnit = ProcessCondition.FlowRateUnit
		sOldTimebase = ProcessCondition.FlowRateTime

		'- change units of flow
		dvData.Table = dsgDataSetUnits.Tables("Flow")
		dvData.Sort = "abbrv ASC"
		iRowIndex = dvData.Find(sOldUnit)
		dblOldFactor = CDbl(dvData(iRowIndex).Item("factor"))
		iOldOffset = CInt(dvData(iRowIndex).Item("offset"))

		iRowIndex = dvData.Find(sNewUnit)
		dblNewFactor = CDbl(dvData(iRowIndex).Item("factor"))
		iNewOffset = CInt(dvData(iRowIndex).Item("offset"))

		dblFlowUnitFactor = dblOldFactor / dblNewFactor

		'- change units of time
		dvData.Table = dsgDataSetUnits.Tables("TimeBase")
		dvData.Sort = "abbrv ASC"

		iRowIndex = dvData.Find(sOldTimebase)
		dblOldFactor = CDbl(dvData(iRowIndex).Item("factor"))
		dblOldOffset = CDbl(dvData(iRowIndex).Item("offset"))

		iRowIndex = dvData.Find(sNewTimebase)
		dblNewFactor = CDbl(dvData(iRowIndex).Item("factor"))
		dblNewOffset = CDbl(dvData(iRowIndex).Item("offset"))

		' This is inverted relative to the flow factor because time is the denominator; an old
		' factor of 1 and a new factor of 60 multiply the value by 60.
		dblTimeBaseFactor = dblNewFactor / dblOldFactor

		dblDensityConversionFactor = 1

		' Every pair of different codes from 0 to 3 has its own factor, taken from the process,
		' standard or normal density, each first converted to lb/ft^3. Application's standard and
		' normal conditions must therefore carry densities. Example: old code 0 to new code 1 with
		' a process density of 62.4 lb/ft^3 multiplies the value by 62.4. Codes outside 0 to 3
		' leave the factor at 1.
		If iNewOffset <> iOldOffset Then
			Select Case iNewOffset
				Case 0
					Select Case iOldOffset
						Case 2
							dblDensityConversionFactor = ConvertDensityTo("lb/ft^3", Application.cStandardConditions) / ConvertDensityTo("lb/ft^3", ProcessCondition)
						Case 3
							dblDensityConversionFactor = ConvertDensityTo("lb/ft^3", Application.cNormalConditions) / ConvertDensityTo("lb/ft^3", ProcessCondition)

						Case 1
							dblDensityConversionFactor = 1 / ConvertDensityTo("lb/ft^3", ProcessCondition)

					End Select

				Case 1
					Select Case iOldOffset
						Case 0
							dblDensityConversionFactor = ConvertDensityTo("lb/ft^3", ProcessCondition)
						Case 2
							dblDensityConversionFactor = 1 / ConvertDensityTo("lb/ft^3", Application.cStandardConditions)
						Case 3
							dblDensityConversionFactor = 1 / ConvertDensityTo("lb/ft^3", Application.cNormalConditions)
					End Select

				Case 2
					Select Case iOldOffset
						Case 0
							dblDensityConversionFactor = ConvertDensityTo("lb/ft^3", ProcessCondition) / ConvertDensityTo("lb/ft^3", Application.cStandardConditions)
						Case 1
							dblDensityConversionFactor = ConvertDensityTo("lb/ft^3", Application.cStandardConditions)
						Case 3
							dblDensityConversionFactor = ConvertDensityTo("lb/ft^3", Application.cNormalConditions) / ConvertDensityTo("lb/ft^3", Application.cStandardConditions)
					End Select

				Case 3
					Select Case iOldOffset
						Case 0
							dblDensityConversionFactor = ConvertDensityTo("lb/ft^3", ProcessCondition) / ConvertDensityTo("lb/ft^3", Application.cNormalConditions)
						Case 1
							dblDensityConversionFactor = ConvertDensityTo("lb/ft^3", Application.cNormalConditions)

						Case 2
							dblDensityConversionFactor = ConvertDensityTo("lb/ft^3", Application.cStandardConditions) / ConvertDensityTo("lb/ft^3", Application.cNormalConditions)
					End Select
			End Select
		End If
		' Example: 10 with a flow factor of 2, a time factor of 60 and a density factor of 1 gives
		' 1200.
		dblFlowRateValue = ProcessCondition.FlowRateValue * dblDensityConversionFactor * dblFlowUnitFactor * dblTimeBaseFactor

		ConvertFlowRateTo = dblFlowRateValue

		dvData.Dispose()

	End Function


	'-----------------------------------------------------------------------------------------------------
	' Converts the PipeID to specified units
	'-----------------------------------------------------------------------------------------------------
	Public Function ConvertPipeID_To(ByVal sUnit As String, ByRef PipeParameters As clsPipeData) As Double

		' Affine length conversion of PipeInsideDiameter from ApplicationPipeUnits, taken as text,
		' to sUnit.
		Dim dblNewFactor As Double
		Dim dblNewOffset As Double
		Dim dblOldFactor As Double
		Dim dblOldOffset As Double
		Dim dblTempValue As Double
		Dim dvData As New DataView

		'-change units of length
		dvData.Table = dsgDataSetUnits.Tables("Length")
		dvData.Sort = "abbrv ASC"

		Dim iRowIndex As Integer = dvData.Find(sUnit)
		dblNewFactor = CDbl(dvData(iRowIndex).Item("factor"))
		dblNewOffset = CDbl(dvData(iRowIndex).Item("offset"))

		iRowIndex = dvData.Find(PipeParameters.ApplicationPipeUnits.ToString)
		dblOldFactor = CDbl(dvData(iRowIndex).Item("factor"))
		dblOldOffset = CDbl(dvData(iRowIndex).Item("offset"))

		'- do the conversion
		dblTempValue = (PipeParameters.PipeInsideDiameter + dblOldOffset) * dblOldFactor
		dblTempValue = dblTempValue / dblNewFactor - dblNewOffset

		dvData.Dispose()

		Return dblTempValue

	End Function

	'-----------------------------------------------------------------------------------------------------
	' Converts the Area from current value to new value
	'-----------------------------------------------------------------------------------------------------
	Public Function ConvertAreaTo(ByVal sUnitTo As String, ByRef PipeData As clsPipeData) As Double

		' Area factors are the squared length factors, with no offsets; a length ratio of 2.54
		' becomes an area ratio of 6.4516.
		Dim dblNewFactor As Double
		Dim dblOldFactor As Double
		Dim dvData As New DataView
		Dim iRowIndex As Integer

		'- change length units
		dvData.Table = dsgDataSetUnits.Tables("Length")
		dvData.Sort = "abbrv ASC"
		iRowIndex = dvData.Find(PipeData.ApplicationPipeUnits)
		dblOldFactor = CDbl(dvData(iRowIndex).Item("factor"))

		iRowIndex = dvData.Find(sUnitTo)
		dblNewFactor = CDbl(dvData(iRowIndex).Item("factor"))

		'- change units of area (square of length)
		dblNewFactor = dblNewFactor ^ 2
		dblOldFactor = dblOldFactor ^ 2

		'- get value from units
		ConvertAreaTo = PipeData.PipeAreaValue * dblOldFactor / dblNewFactor

		dvData.Dispose()

	End Function

End Module
