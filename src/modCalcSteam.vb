' Steam property formulas: density from temperature and absolute pressure, viscosity from
' temperature, saturation temperature from pressure, and saturation pressure from temperature. The
' two saturation routines overwrite the temperature or the pressure of the process condition they
' are given, so a caller that needs the original value must read it first. The public calculation
' routines get their inputs through the shared conversion functions and write results in fixed
' units.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Module modCalcSteam

	Private sSteamType As String

	Private dblSteamTemperatureValue As Double
	Private sSteamTemperatureUnit As String

	Public Sub SteamCalculation_Density(ByRef ProcessConditions As clsProcessCondition)

		Dim dblTemperatureK As Double
		Dim dblPressure As Double

		dblTemperatureK = ConvertTemperatureTo("K", ProcessConditions)
		dblPressure = ConvertPressureTo("atm(STD)-A", ProcessConditions)

		CalculateSteamDensity(dblTemperatureK, dblPressure, ProcessConditions)

	End Sub

	Public Sub CalcSteamTempFromPressure(ByRef ProcessConditions As clsProcessCondition)

		Dim dblPressPsi As Double
		Dim dblPressPsiLn As Double
		Dim dblA As Double
		Dim dblB As Double
		Dim dblC As Double
		Dim dblD As Double
		Dim dblE As Double
		Dim dblF As Double
		Dim dblG As Double
		Dim dblH As Double
		Dim dblI As Double

		dblPressPsi = ConvertPressureTo("psi-A", ProcessConditions)

		' Pressure must be positive: Math.Log returns negative infinity for 0 and NaN for a
		' negative value, and the temperature follows.
		dblPressPsiLn = Math.Log(dblPressPsi)

		' Two fitted coefficient sets meet at 11.526 psi absolute.
		If dblPressPsi < 11.526 Then
			dblA = 4.6223895
			dblB = 0.328791079
			dblC = -0.0317464561
			dblD = 0.00626235201
			dblE = -0.00120301371
			dblF = 0.000168077986
			dblG = -0.0000354367791
			dblH = 0.0000277471538
			dblI = -0.00000645624479
		Else
			dblA = 4.4111081
			dblB = 0.7258719
			dblC = -0.350837193
			dblD = 0.149368514
			dblE = -0.0404274452
			dblF = 0.00694505606
			dblG = -0.000733922786
			dblH = 0.0000435973695
			dblI = -0.00000111578817
		End If

		' A degree-eight polynomial in ln P, in Horner form, then exponentiated; at 1 psi ln P is
		' 0 and the result is exp(4.6223895), about 101.7 deg F.
		ProcessConditions.TemperatureValue = Math.Exp((((((((dblI * dblPressPsiLn + dblH) * dblPressPsiLn + dblG) * dblPressPsiLn + dblF) * dblPressPsiLn + dblE) * dblPressPsiLn + dblD) * dblPressPsiLn + dblC) * dblPressPsiLn + dblB) * dblPressPsiLn + dblA)
		ProcessConditions.TemperatureUnit = "deg F"

	End Sub

	Private Sub CalculateSteamDensity(ByVal dblTemperatureK As Double, ByVal dblPressure As Double, ByRef ProcessConditions As clsProcessCondition)

		Dim dblBvalue As Double
		Dim dblInverseTemperature As Double
		Dim dblDvalue As Double
		Dim dblVvalue As Double
		Dim dblCValue As Double
		Dim dblSpecificVolume As Double

		' dblInverseTemperature holds 1/T in 1/K, and the fit below is written in that reciprocal.
		dblInverseTemperature = 1 / dblTemperatureK

		dblCValue = 82.546 * dblInverseTemperature - 162460 * dblInverseTemperature ^ 2
		dblDvalue = 0.21828 - 126970 * dblInverseTemperature ^ 2
		dblBvalue = 1.89 - 2641.62 * dblInverseTemperature * 10 ^ (80870 * dblInverseTemperature * dblInverseTemperature)

		' V is added to the term 4.55504 * T / P in the next step, and density is 62.428 divided
		' by the resulting specific volume, in lb/ft^3.
		dblVvalue = dblBvalue + dblBvalue ^ 2 * dblCValue * dblInverseTemperature * dblPressure + dblBvalue ^ 4 * dblDvalue * dblInverseTemperature ^ 3 * dblPressure ^ 3

		dblSpecificVolume = 4.55504 * dblTemperatureK / dblPressure + dblVvalue

		ProcessConditions.DensityValue = 1 / (dblSpecificVolume / 62.428)
		ProcessConditions.DensityUnit = "lb/ft^3"

	End Sub

	Public Sub SteamCalculation_Viscosity(ByRef ProcessConditions As clsProcessCondition)

		Dim dblTemperatureK As Double

		dblTemperatureK = ConvertTemperatureTo("K", ProcessConditions)

		' At 373.15 K: 0.001501 * 19.317 / (1 + 1.1974), about 0.0132 cP.
		ProcessConditions.ViscosityValue = 0.001501 * Math.Sqrt(dblTemperatureK) / (1 + (446.8 / dblTemperatureK))
		ProcessConditions.ViscosityUnit = "cP"

	End Sub

	Public Sub CalculateSteamPressureFromTemperature(ByRef ProcessConditions As clsProcessCondition)

		Dim dblA As Double
		Dim dblB As Double
		Dim dblC As Double
		Dim dblTemperatureK As Double
		Dim dblTemperatureReduced As Double
		Dim dblTau As Double

		dblTemperatureK = ConvertTemperatureTo("K", ProcessConditions)

		dblTemperatureReduced = dblTemperatureK / 647.3

		dblTau = 1 - dblTemperatureReduced

		dblA = ((((-118.9646225 * dblTau + 64.23285504) * dblTau + -168.1706546) * dblTau + -26.0802369) * dblTau + -7.691234564) * dblTau
		dblB = (20.9750676 * dblTau + 4.16711732) * dblTau + 1
		dblC = 6 + 1000000000.0 * dblTau * dblTau

		' At T = 647.3 K, tau is 0, so A = 0, B = 1 and C = 6, and the result is exactly
		' 3208.2347586 psi absolute.
		ProcessConditions.PressureValue = 3208.2347586 * Math.Exp(dblA / (dblB * dblTemperatureReduced) - (dblTau / dblC))
		ProcessConditions.PressureUnit = "psi"
		' With the absolute flag set, a later ConvertPressureTo to any absolute unit adds no
		' barometric pressure to this value.
		ProcessConditions.PressureGuageAbsolute = "A"

	End Sub

	Public Sub SetupSteamParameters(ByVal sName As String)

		sSteamType = sName

	End Sub

End Module
