Option Strict Off
Option Explicit On
Module modCalcIdealGas
	
	
	'These module-level private variables hold the properties of the Other Gas
	Private dblOtherGasViscosity As Double = 0		'In cP
	Private sOtherGasViscosityUnit As String = ""		'In cP
	Private dblOtherGasCompressibility As Double = 0
	Private dblOtherGasSpecificGravity As Double = 0		'Relative to standard air at 1.0 atm and 64 deg F.
	
	'This function calculates the density for an ideal gas consistent with other density calculations in this program
	'Force Ideal Gas Equation    Pm = SG rho-std Z0 (R Zi) T f p       Where
	'   f = 1 / (14.7 (492))
	' And Conversions
	'   con1 = 0.0807223
	'   con2 = 273.15
	
	'This subroutine calculates the viscosity of the ideal gas
	
	'This Subroutine retrieves the various properties of the other gas from the database.
	'This fills the variables that hold the properties of the miscellaneous gas
	Public Sub SetupOtherGasProperties(ByRef oledbcnConnection As System.Data.OleDb.OleDbConnection, ByRef oledbdaAdapter As System.Data.OleDb.OleDbDataAdapter, ByVal sName As String)
		Dim dsDataSet As System.Data.DataSet
		Dim dvView As System.Data.DataView
		Dim vIndex As Integer
		
		dsDataSet = New System.Data.DataSet
		dvView = New System.Data.DataView
		
		oledbdaAdapter.SelectCommand.CommandText = "SELECT othergas.* FROM othergas"
		
		If oledbcnConnection.State = ConnectionState.Closed Then
			oledbcnConnection.Open()
		Else
			oledbcnConnection.Close()
			oledbcnConnection.Open()
		End If
		oledbdaAdapter.Fill(dsDataSet)
		
		dvView.Table = dsDataSet.Tables(0)
		dvView.Sort = "name ASC"
		' Find needs the Sort on the line above and returns -1 when the name is not in the table,
		' so the reads below throw for an unknown gas.
		vIndex = dvView.Find((sName))
		
		dblOtherGasViscosity = dvView.Item(vIndex)("viscosity")
		sOtherGasViscosityUnit = "cP"
		
		dblOtherGasCompressibility = dvView.Item(vIndex)("z")
		
		dblOtherGasSpecificGravity = dvView.Item(vIndex)("gs")
		
		dsDataSet.Dispose()
		dvView.Dispose()
		oledbcnConnection.Close()
	End Sub
	
	Public Property GetOtherGasViscosity() As Double
		Get
			GetOtherGasViscosity = dblOtherGasViscosity
		End Get
		Set(ByVal Value As Double)
			dblOtherGasViscosity = Value
		End Set
	End Property
	
	Public Property GetOtherGasViscosityUnit() As String
		Get
			GetOtherGasViscosityUnit = sOtherGasViscosityUnit
		End Get
		Set(ByVal Value As String)
			sOtherGasViscosityUnit = Value
		End Set
	End Property
	
	Public Property GetOtherGasCompressibility() As Double
		Get
			GetOtherGasCompressibility = dblOtherGasCompressibility
		End Get
		Set(ByVal Value As Double)
			dblOtherGasCompressibility = Value
		End Set
	End Property
	
	Public Property GetOtherGasSpecificGravity() As Double
		Get
			GetOtherGasSpecificGravity = dblOtherGasSpecificGravity
		End Get
		Set(ByVal Value As Double)
			dblOtherGasSpecificGravity = Value
		End Set
	End Property
	
	Public Sub IdealGasCalculation_Density(ByRef ProcessConditions As clsProcessCondition)
		Dim dblPressureValue As Double
		Dim dblPressureAbsolute As Double
		Dim dblTemperatureValue As Double
		Dim dblTemperatureKelvin As Double
		
		dblPressureAbsolute = modConversion.ConvertPressureTo("atm(std)-A", ProcessConditions)
		dblTemperatureKelvin = modConversion.ConvertTemperatureTo("K", ProcessConditions)
		
		' SetupOtherGasProperties must run first, because compressibility starts at zero. With SG
		' 1, Z 1, 1 atm and 273.15 K this gives 0.0807223 lb/ft^3, and density scales with P/T. At
		' 2 atm and 546.3 K it is still 0.0807223.
		ProcessConditions.DensityValue = dblOtherGasSpecificGravity / dblOtherGasCompressibility * (0.0807223 * dblPressureAbsolute / (dblTemperatureKelvin / 273.15))
		ProcessConditions.DensityUnit = "lb/ft^3"
		
	End Sub
	
	Public Sub IdealGasCalculation_Viscosity(ByRef ProcessConditions As VortexSizer.clsProcessCondition)
		
		' Viscosity is the stored table value and does not change with process temperature or
		' pressure.
		ProcessConditions.ViscosityValue = dblOtherGasViscosity
		ProcessConditions.ViscosityUnit = "cP"
		
	End Sub
End Module
