' Supplies fixed density and viscosity for a named liquified gas, each with its own unit string.
' SetupLiquifiedGasProperties reads the gas's row from the liquifiedgas table into module fields.
' The two calculation routines then copy those stored values unchanged into a ProcessCondition, so
' their results do not vary with process temperature or pressure. The public properties read or
' overwrite the same fields.
Option Strict Off
Option Explicit On
Module modCalcLiquifiedGas
	
	''' <summary>
	''' These start at zero with empty units; until setup or a setter runs, the calculations pass
	''' these defaults through.
	''' </summary>
	Private dblLiquifiedGasDensityValue As Double = 0
	Private sLiquifiedGasDensityUnit As String = ""
	Private dblLiquifiedGasViscosityValue As Double = 0
	Private sLiquifiedGasViscosityUnit As String = ""
	
	'This subroutine calculates the viscosity of the "fully saturated gas/liquid" mixture
	Public Sub LiquifiedGasCalculation_Viscosity(ByRef ProcessConditions As clsProcessCondition)
		
		' The unit is copied as stored, so any conversion to another viscosity unit is left to the
		' caller.
		ProcessConditions.ViscosityValue = dblLiquifiedGasViscosityValue
		ProcessConditions.ViscosityUnit = sLiquifiedGasViscosityUnit
		
	End Sub
	
	'This Subroutine calculates the density as a fully saturated gas/liquid
	Public Sub LiquifiedGasCalculation_Density(ByRef ProcessConditions As clsProcessCondition)
		
		ProcessConditions.DensityValue = dblLiquifiedGasDensityValue
		ProcessConditions.DensityUnit = sLiquifiedGasDensityUnit
		
	End Sub
	
	Public Sub SetupLiquifiedGasProperties(ByRef oledbcnConnection As System.Data.OleDb.OleDbConnection, ByRef oledbdaAdapter As System.Data.OleDb.OleDbDataAdapter, ByVal sName As String)
		Dim dsDataSet As System.Data.DataSet
		Dim dvView As System.Data.DataView
		Dim vIndex As Integer
		
		dsDataSet = New System.Data.DataSet
		dvView = New System.Data.DataView
		
		oledbdaAdapter.SelectCommand.CommandText = "SELECT liquifiedgas.* FROM liquifiedgas"
		
		If oledbcnConnection.State = ConnectionState.Closed Then
			oledbcnConnection.Open()
		Else
			oledbcnConnection.Close()
			oledbcnConnection.Open()
		End If
		oledbdaAdapter.Fill(dsDataSet)
		
		dvView.Table = dsDataSet.Tables(0)
		dvView.Sort = "name ASC"
		' Find needs the name sort set just above; it returns -1 when the name is absent, and the
		' first row read below then throws before any field changes.
		vIndex = dvView.Find((sName))
		
		dblLiquifiedGasDensityValue = dvView.Item(vIndex)("density")
		' Units are read from the row rather than fixed in code.
		sLiquifiedGasDensityUnit = dvView.Item(vIndex)("densityunit")
		
		dblLiquifiedGasViscosityValue = dvView.Item(vIndex)("viscosity")
		sLiquifiedGasViscosityUnit = dvView.Item(vIndex)("viscosityunit")
		
		dsDataSet.Dispose()
		dvView.Dispose()
		oledbcnConnection.Close()
	End Sub
	
	
	''' <summary>
	''' Setters overwrite what setup loaded, and a later setup call replaces any value set here.
	''' </summary>
	Public Property GetLiquifiedGasDensityValue() As Double
		Get
			GetLiquifiedGasDensityValue = dblLiquifiedGasDensityValue
		End Get
		Set(ByVal Value As Double)
			dblLiquifiedGasDensityValue = Value
		End Set
	End Property
	
	Public Property GetLiquifiedGasDensityUnit() As String
		Get
			GetLiquifiedGasDensityUnit = sLiquifiedGasDensityUnit
		End Get
		Set(ByVal Value As String)
			sLiquifiedGasDensityUnit = Value
		End Set
	End Property
	
	Public Property GetLiquifiedGasViscosityValue() As Double
		Get
			GetLiquifiedGasViscosityValue = dblLiquifiedGasViscosityValue
		End Get
		Set(ByVal Value As Double)
			dblLiquifiedGasViscosityValue = Value
		End Set
	End Property
	
	Public Property GetLiquifiedGasViscosityUnit() As String
		Get
			GetLiquifiedGasViscosityUnit = sLiquifiedGasViscosityUnit
		End Get
		Set(ByVal Value As String)
			sLiquifiedGasViscosityUnit = Value
		End Set
	End Property
	
End Module
