' Computes gas density and viscosity for one named gas from constants in the RealGas table.
' SetupRealGasProperties fills the five module fields that both calculation routines read, so it
' must run first; before that the fields are 0. Density is divided by a compressibility factor Z,
' which GasZ finds by iteration from the reduced pressure and temperature.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Module modCalcRealGas

	Private dblGasConstC3 As Double = 0.0
	Private dblGasConstC4 As Double = 0.0
	Private dblGasSpecificGravity As Double = 0.0
	Private dblGasCriticalPressure As Double = 0.0
	Private dblGasCriticalTemperature As Double = 0.0

	Public Sub RealGasCalculation_Density(ByRef ProcessConditions As clsProcessCondition)

		Dim dblGasZ As Double
		Dim dblPressure As Double
		Dim dblTemperature As Double

		Try
			dblGasZ = GasZ(ProcessConditions)
			dblPressure = ConvertPressureTo("atm(std)-A", ProcessConditions)
			dblTemperature = ConvertTemperatureTo("K", ProcessConditions)

			' Example: specific gravity 1, Z of 1, 1 atm and 273.15 K give 1 / 1 * (0.0807223 * 1
			' / 1) = 0.0807223 lb/ft^3.
			ProcessConditions.DensityValue = dblGasSpecificGravity / dblGasZ * (0.0807223 * dblPressure / (dblTemperature / 273.15))
			ProcessConditions.DensityUnit = "lb/ft^3"

		Catch
			' On any error the user sees a message, and the density and unit keep the values they
			' held before.
			MsgBox("FLUID_REALGAS - " & Err.Description, MsgBoxStyle.OkOnly, "Error")

		End Try

	End Sub

	Private Function GasZ(ByRef ProcessConditions As clsProcessCondition) As Double

		Dim dblNewZ As Double
		Dim dblH As Double
		Dim dblPr As Double
		Dim dblTempR As Double
		Dim dblPressure As Double
		Dim dblTemperature As Double
		Dim blAcceptableValue As Boolean
		Dim intCount As Integer

		dblTemperature = ConvertTemperatureTo("Rk", ProcessConditions)
		dblPressure = ConvertPressureTo("psi-A", ProcessConditions)

		' Pressure is taken in psi absolute and temperature in Rk, so the table's pc and tc must
		' be stored in those units for these ratios to be dimensionless.
		dblPr = dblPressure / dblGasCriticalPressure
		dblTempR = dblTemperature / dblGasCriticalTemperature

		intCount = 0
		blAcceptableValue = False
		dblNewZ = 1

		' Fixed-point iteration on Z, starting from 1. It stops once two successive values differ
		' by less than 0.001. If it has not converged in 25 passes, Z is set to 1.0.
		Do While blAcceptableValue = False And intCount < 25
			intCount = intCount + 1

			dblH = 0.0867 * dblPr / (dblNewZ * dblTempR)
			' With a reduced pressure of zero, H is 0 and Z comes out as exactly 1 on the first
			' pass, which is within 0.001 of the starting value.
			GasZ = 1 / (1 - dblH) - 4.934 / dblTempR ^ 1.5 * (dblH / (1 + dblH))

			If Math.Abs(GasZ - dblNewZ) < 0.001 Then
				blAcceptableValue = True
			Else
				dblNewZ = GasZ
			End If
		Loop

		' A converged run returns the latest computed Z, not the previous one; after 25
		' unconverged passes the result is forced to 1.0.
		If intCount >= 25 And Not blAcceptableValue Then
			GasZ = 1.0#
		End If

	End Function

	Public Sub RealGasCalculation_Viscosity(ByRef ProcessConditions As clsProcessCondition)

		Dim dblTemperature As Double

		dblTemperature = ConvertTemperatureTo("K", ProcessConditions)
		ProcessConditions.ViscosityValue = dblGasConstC3 * (dblTemperature ^ dblGasConstC4) * 1000
		ProcessConditions.ViscosityUnit = "cP"

	End Sub

	Public Sub SetupRealGasProperties(ByRef oledbcnConnection As System.Data.OleDb.OleDbConnection, ByRef oledbdaAdapter As System.Data.OleDb.OleDbDataAdapter, ByVal sName As String)

		Dim dsData As New DataSet
		Dim dvData As New DataView

		oledbdaAdapter.SelectCommand.CommandText = "SELECT RealGas.* FROM RealGas"

		If oledbcnConnection.State = ConnectionState.Closed Then
			oledbcnConnection.Open()
		Else
			oledbcnConnection.Close()
			oledbcnConnection.Open()
		End If

		oledbdaAdapter.Fill(dsData)

		dvData.Table = dsData.Tables(0)
		dvData.Sort = "name ASC"

		Dim iRowIndex As Integer = dvData.Find(sName)

		dblGasConstC3 = CDbl(dvData(iRowIndex).Item("constc3"))
		dblGasConstC4 = CDbl(dvData(iRowIndex).Item("constc4"))
		dblGasSpecificGravity = CDbl(dvData(iRowIndex).Item("gs"))
		dblGasCriticalPressure = CDbl(dvData(iRowIndex).Item("pc"))
		dblGasCriticalTemperature = CDbl(dvData(iRowIndex).Item("tc"))

		dsData.Dispose()
		dvData.Dispose()

		oledbcnConnection.Close()

	End Sub

End Module
