' Water density and viscosity from temperature alone, written in lb/ft^3 and cP.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Module modCalcWater

	Public Sub WaterCalculation_Density(ByRef ProcessConditions As clsProcessCondition)

		Dim dblSpecificVolume As Double
		Dim dblD As Double
		Dim dblTemperature As Double

		dblTemperature = ConvertTemperatureTo("deg C", ProcessConditions)

		'--- 1 / (g/cm^3) -> g/cm^3 -> kg/m^3 -> lb/ft^3
		dblD = 374.11 - dblTemperature

		' dblD is the distance below 374.11 deg C. At 374.11 it is 0, the volume is 3.1975 and the
		' density is 62.4279514 / 3.1975, about 19.52 lb/ft^3. Above that temperature dblD is
		' negative, and raising it to 1/3 yields NaN.
		dblSpecificVolume = (3.1975 - 0.3151548 * (dblD ^ (1 / 3)) - 0.001203375 * dblD + 0.000000000000748908 * (dblD ^ 4)) / (1 + 0.1342489 * (dblD ^ (1 / 3)) - 0.003946263 * dblD)

		ProcessConditions.DensityValue = (1 / dblSpecificVolume) * 62.4279514
		ProcessConditions.DensityUnit = "lb/ft^3"

	End Sub

	Public Sub WaterCalculation_Viscosity(ByRef ProcessConditions As clsProcessCondition)

		Dim dblTemperatureF As Double
		Dim dblViscosity As Double

		dblTemperatureF = ConvertTemperatureTo("deg F", ProcessConditions)

		' Cases are tested from the top down, so each range's lower bound is exclusive; exactly 32
		' deg F falls to the freezing branch, and 100 deg F gives about 0.67 cP.
		Select Case dblTemperatureF

			Case Is > 212
				dblViscosity = 83.040272 * dblTemperatureF ^ (-1.0737018)
			Case Is > 68
				dblViscosity = 118.33509 * dblTemperatureF ^ (-1.1234488)
			Case Is > 32
				dblViscosity = 26.44787 * dblTemperatureF ^ (-0.77173993)
			Case Else
				dblViscosity = 1
				MsgBox("The temperature of the water is below freezing.", MsgBoxStyle.Critical, "Temperature Error")
		End Select

		ProcessConditions.ViscosityValue = dblViscosity
		ProcessConditions.ViscosityUnit = "cP"

	End Sub

End Module
