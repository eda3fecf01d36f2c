Option Strict Off
Option Explicit On

''' <summary>
''' Calculations that hold for any fluid: velocity in the pipe, Reynolds number and its inverse, and
''' the check of a velocity against the meter's limits. Velocities are in ft/sec throughout.
''' </summary>
Module modCalcFluid

	' 1 cP in lb/(ft.sec)
	Private Const LB_PER_FT_SEC_PER_CP As Double = 0.0006719689

	'-----------------------------------------------------------------------------------------------------
	' Velocity of the condition's flow through the pipe's inside diameter, in ft/sec. It is also
	' written into the pipe's velocity fields, where callers read it back.
	'-----------------------------------------------------------------------------------------------------
	Public Function FluidCalculation_Velocity(ByRef PipeData As clsPipeData, ByRef ProcessConditions As clsProcessCondition) As Double

		Dim dblArea As Double
		Dim dblVelocity As Double

		' The area is worked out again from the inside diameter, in the pipe's own units.
		PipeData.PipeAreaValue = Math.PI * (PipeData.PipeInsideDiameter / 2) ^ 2
		PipeData.PipeAreaUnits = PipeData.ApplicationPipeUnits
		dblArea = ConvertAreaTo("ft", PipeData)

		If dblArea > 0 Then
			dblVelocity = ConvertFlowRateTo("ft^3/sec", ProcessConditions, cApplication) / dblArea
		End If

		PipeData.PipeVelocityValue = dblVelocity
		PipeData.PipeVelocityUnit = "ft/sec"

		Return dblVelocity

	End Function

	'-----------------------------------------------------------------------------------------------------
	' Reynolds number = density * velocity * diameter / absolute viscosity, in lb/ft^3, ft/sec, ft
	' and lb/(ft.sec).
	'-----------------------------------------------------------------------------------------------------
	Public Function CalculateReynoldsNumber(ByRef PipeData As clsPipeData, ByRef ProcessConditions As clsProcessCondition) As Double

		Return ConvertDensityTo("lb/ft^3", ProcessConditions) * ConvertVelocityTo("ft/sec", PipeData) * ConvertPipeID_To("ft", PipeData) _
			/ (ConvertViscosityTo("cP", ProcessConditions) * LB_PER_FT_SEC_PER_CP)

	End Function

	'-----------------------------------------------------------------------------------------------------
	' The velocity in ft/sec that gives dblReynolds in a bore of dblDiameterIn inches.
	'-----------------------------------------------------------------------------------------------------
	Public Function CalcVelocityFromRe(ByVal dblReynolds As Double, ByVal dblDiameterIn As Double, ByRef ProcessConditions As clsProcessCondition) As Double

		Return dblReynolds * ConvertViscosityTo("cP", ProcessConditions) * LB_PER_FT_SEC_PER_CP _
			/ (ConvertDensityTo("lb/ft^3", ProcessConditions) * dblDiameterIn / 12)

	End Function

	'-----------------------------------------------------------------------------------------------------
	' Checks the velocity held in PipeData against the meter's lowest measurable velocity and the
	' highest velocity allowed for the fluid and bore. Returns "" when it is within both.
	'-----------------------------------------------------------------------------------------------------
	Public Function CheckVelocity(ByRef PipeData As clsPipeData, ByRef cMeters As clsSizedMeters) As String

		Dim dblVelocity As Double = ConvertVelocityTo("ft/sec", PipeData)
		Dim dblDiameter As Double = ConvertPipeID_To("in", PipeData)
		Dim dblMaxVelocity As Double
		' MinMeasuredVelocity overwrites the velocity of the pipe it is given, so it gets a copy.
		Dim MinimumVelocity As New clsPipeData

		If cApplication.ApplicationFluidType = "Liquid" Or cApplication.ApplicationFluidType = "Water" Or cApplication.ApplicationFluidType = "Other Liquid" Then
			dblMaxVelocity = MAX_LIQUID_VEL
		Else
			dblMaxVelocity = MAX_GAS_VEL
			If dblDiameter <= 1.51 Then dblMaxVelocity = MAX_1_5_GAS_VEL
			If dblDiameter <= 0.958 Then dblMaxVelocity = MAX_1_GAS_VEL
			If dblDiameter <= 0.743 Then dblMaxVelocity = MAX_3_4_GAS_VEL
			If dblDiameter <= 0.547 Then dblMaxVelocity = MAX_1_2_GAS_VEL
		End If

		MinimumVelocity.PipeInsideDiameter = PipeData.PipeInsideDiameter
		MinimumVelocity.ApplicationPipeUnits = PipeData.ApplicationPipeUnits
		MinMeasuredVelocity(MinimumVelocity, cMeters)

		If dblVelocity > dblMaxVelocity Then
			Return "Velocity above meter maximum"
		ElseIf dblVelocity < MinimumVelocity.PipeVelocityValue Then
			Return "Velocity below meter minimum"
		End If
		Return ""

	End Function

End Module
