' Computes saturated-liquid density and viscosity for a named liquid from constants held in module
' state. SetupLiquidProperties must run first: it reads the liquid's row from the liquids table,
' stores its critical constants and two temperature/viscosity points, and fits the viscosity
' constants. The two calculation routines then convert the process temperature to Rk and write
' their results into the passed ProcessCondition.
Option Strict Off
Option Explicit On
Module modCalcLiquid
	
	
	'These module-level private variables hold the raw properties of the liquid
	Private dblCriticalTemperature As Double
	Private dblCriticalPressure As Double
	Private dblMolecularWeight As Double
	Private dblCriticalZ As Double
	
	Private dblTemperature1 As Double
	Private dblViscosity1 As Double
	Private dblTemperature2 As Double
	Private dblViscosity2 As Double
	
	Private dblA As Double
	Private dblB As Double
	
	'This subroutine calculates the density for a saturated liquid.
	'Equations based upon API Technical Data Book Volumetric properties of saturated liquids
	Public Sub LiquidCalculation_Density(ByRef ProcessConditions As clsProcessCondition)
		
		Dim dblTempRk As Double
		Dim dblCalculatedDensity As Double
		
		' Any runtime error jumps to the handler, which shows a message and leaves DensityValue
		' unchanged.
		On Error GoTo ErrHandler
		
		dblTempRk = ConvertTemperatureTo("Rk", ProcessConditions)
		
		dblCalculatedDensity = Goyal_Density(dblTempRk)
		
		ProcessConditions.DensityUnit = "lb/ft^3"
		' A result of zero or less raises a warning and has its sign reversed, so the stored
		' density is never negative.
		If dblCalculatedDensity <= 0 Then
			Dim strMessage As String
			strMessage = "The calculated Density is negative; this is not physically possible." & vbCr & "Please check the values entered and the units."
			MsgBox(strMessage, vbCritical, "Negative Density")
			dblCalculatedDensity = dblCalculatedDensity * -1
		End If
		ProcessConditions.DensityValue = dblCalculatedDensity
		
		
		Exit Sub
		
ErrHandler: 
		MsgBox("FLUID_REALGAS - " & Err.Description, 0, "Error")
		
	End Sub
	
	'This private subroutine calculates the density for a saturated liquid.
	Private Function Goyal_Density(ByVal TempRk As Double) As Double
		
		Dim dblSF As Double
		Dim dblDensity As Double
		
		' Only the ratio TempRk/critical temperature enters, so the table's tc must be on the same
		' scale as the Rk conversion.
		dblSF = (dblCriticalPressure * dblMolecularWeight) / dblCriticalTemperature * (0.008 / (dblCriticalZ ^ 0.773) - 0.01102 * (TempRk / dblCriticalTemperature))
		
		dblDensity = dblSF * 62.3663
		
		Goyal_Density = dblDensity
		
	End Function
	
	Public Sub LiquidCalculation_Viscosity(ByRef ProcessConditions As clsProcessCondition)
		Dim dblTempRk As Double
		
		dblTempRk = modConversion.ConvertTemperatureTo("Rk", ProcessConditions)
		
		'Return the calculated viscosity
		ProcessConditions.ViscosityValue = dblA * System.Math.Exp(dblB / dblTempRk)
		ProcessConditions.ViscosityUnit = "cP"
	End Sub
	
	
	Public Sub SetupLiquidProperties(ByRef oledbcnConnection As System.Data.OleDb.OleDbConnection, ByRef oledbdaAdapter As System.Data.OleDb.OleDbDataAdapter, ByVal sName As String)
		Dim dsDataSet As System.Data.DataSet
		Dim dvView As System.Data.DataView
		Dim vIndex As Integer
		
		dsDataSet = New System.Data.DataSet
		dvView = New System.Data.DataView
		
		oledbdaAdapter.SelectCommand.CommandText = "SELECT liquids.* FROM liquids"
		
		If oledbcnConnection.State = ConnectionState.Closed Then
			oledbcnConnection.Open()
		Else
			oledbcnConnection.Close()
			oledbcnConnection.Open()
		End If
		oledbdaAdapter.Fill(dsDataSet)
		
		dvView.Table = dsDataSet.Tables(0)
		dvView.Sort = "name ASC"
		' Find relies on the name sort set above and returns -1 for an unknown name, which makes
		' the row reads below throw.
		vIndex = dvView.Find((sName))
		
		dblCriticalTemperature = dvView.Item(vIndex)("tc")
		dblCriticalPressure = dvView.Item(vIndex)("pc")
		dblMolecularWeight = dvView.Item(vIndex)("mw")
		dblCriticalZ = dvView.Item(vIndex)("zc")
		dblTemperature1 = dvView.Item(vIndex)("t1")
		dblViscosity1 = dvView.Item(vIndex)("v1")
		dblTemperature2 = dvView.Item(vIndex)("t2")
		dblViscosity2 = dvView.Item(vIndex)("v2")
		
		'    Calculate preliminary constants for viscosity
		dblB = dblTemperature1 * dblTemperature2 * System.Math.Log(dblViscosity1 / dblViscosity2) / (dblTemperature2 - dblTemperature1)
		' Fits viscosity = A·exp(B/T) through both points: B = T1·T2·ln(v1/v2)/(T2−T1), then A =
		' v1/exp(B/T1). Example: T1=500, v1=2, T2=600, v2=1 gives B≈2079.4 and A≈0.03125, which
		' yields 1 at 600. Equal t1 and t2 divide by zero.
		dblA = dblViscosity1 / System.Math.Exp(dblB / dblTemperature1)
		
		dsDataSet.Dispose()
		dvView.Dispose()
		oledbcnConnection.Close()
	End Sub
End Module
