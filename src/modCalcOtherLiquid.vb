' Holds the density and viscosity of one named liquid, read from the otherliquid table, and copies
' them into a process condition when asked. SetupOtherLiquidProperties must run first; until then
' the two calculation routines write 0 and an empty unit. The four module fields are the only
' shared state, so each setup call replaces the values that every later caller sees.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Module modCalcOtherLiquid

	Private dblOtherLiquidDensityValue As Double = 0
	Private sOtherLiquidDensityUnit As String = ""
	Private dblOtherLiquidViscosityValue As Double = 0
	Private sOtherLiquidViscosityUnit As String = ""

	''' <summary>
	''' Copies the stored viscosity and its unit unchanged; the process temperature plays no part.
	''' </summary>
	Public Sub OtherLiquidCalculation_Viscosity(ByRef ProcessConditions As clsProcessCondition)

		ProcessConditions.ViscosityValue = dblOtherLiquidViscosityValue
		ProcessConditions.ViscosityUnit = sOtherLiquidViscosityUnit

	End Sub

	Public Sub OtherLiquidCalculation_Density(ByRef ProcessConditions As clsProcessCondition)

		ProcessConditions.DensityValue = dblOtherLiquidDensityValue
		ProcessConditions.DensityUnit = sOtherLiquidDensityUnit

	End Sub

	''' <summary>
	''' sName must match a name in the table as Find compares it; Find returns -1 when nothing
	''' matches, and the row access then throws.
	''' </summary>
	Public Sub SetupOtherLiquidProperties(ByRef oledbcnConnection As System.Data.OleDb.OleDbConnection, ByRef oledbdaAdapter As System.Data.OleDb.OleDbDataAdapter, ByVal sName As String)

		Dim dsData As New DataSet
		Dim dvData As New DataView

		oledbdaAdapter.SelectCommand.CommandText = "SELECT otherliquid.* FROM otherliquid"

		' Closing an open connection before reopening it starts each read from the same state; the
		' routine closes it again at the end.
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

		dblOtherLiquidDensityValue = CDbl(dvData(iRowIndex).Item("density"))
		sOtherLiquidDensityUnit = CStr(dvData(iRowIndex).Item("densityunit"))
		dblOtherLiquidViscosityValue = CDbl(dvData(iRowIndex).Item("viscosity"))
		sOtherLiquidViscosityUnit = CStr(dvData(iRowIndex).Item("viscosityunit"))

		dsData.Dispose()
		dvData.Dispose()

		oledbcnConnection.Close()

	End Sub

	Public Property GetOtherLiquidDensityValue() As Double
		Get

			GetOtherLiquidDensityValue = dblOtherLiquidDensityValue

		End Get
		Set(ByVal Value As Double)
			dblOtherLiquidDensityValue = Value
		End Set
	End Property

	Public Property GetOtherLiquidDensityUnit() As String
		Get

			GetOtherLiquidDensityUnit = sOtherLiquidDensityUnit

		End Get
		Set(ByVal Value As String)
			sOtherLiquidDensityUnit = Value
		End Set
	End Property

	Public Property GetOtherLiquidViscosityValue() As Double
		Get

			GetOtherLiquidViscosityValue = dblOtherLiquidViscosityValue

		End Get
		Set(ByVal Value As Double)
			dblOtherLiquidViscosityValue = Value
		End Set
	End Property

	Public Property GetOtherLiquidViscosityUnit() As String
		Get

			GetOtherLiquidViscosityUnit = sOtherLiquidViscosityUnit

		End Get
		Set(ByVal Value As String)
			sOtherLiquidViscosityUnit = Value
		End Set
	End Property

End Module
