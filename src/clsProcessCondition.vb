Option Strict Off
Option Explicit On
''' <summary>
''' One operating point: flow rate, temperature and pressure as entered, each with its units, and
''' the density and viscosity calculated for it.
''' </summary>
Public Class clsProcessCondition
    ''' <summary>
    ''' Each value is kept with the unit text it was entered in; nothing here converts between
    ''' units, so a reader must use the matching unit field.
    ''' </summary>
    Private dblFlowRateValue As Double
    Private sFlowRateUnit As String
    ''' <summary>
    ''' The flow rate has a second unit for its time base, loaded from Unit1 of the flow row,
    ''' alongside the unit held in FlowRateUnit.
    ''' </summary>
    Private sFlowRateTime As String
    Private dblTemperatureValue As Double
    Private sTemperatureUnit As String
    Private dblPressureValue As Double
    Private sPressureUnit As String
    ''' <summary>
    ''' Gauge or absolute reference for the pressure, as text; it is loaded from Unit1 of the
    ''' pressure row.
    ''' </summary>
    Private sPressureGuageAbsolute As String
    ''' <summary>
    ''' GetApplicationProcessParameters never sets density or viscosity, so after a load they still
    ''' hold their earlier values until something recalculates them.
    ''' </summary>
    Private dblDensityValue As Double
    Private sDensityUnit As String
    Private dblViscosityValue As Double
    Private sViscosityUnit As String

    Public Property FlowRateValue() As Double
        Get
            FlowRateValue = dblFlowRateValue
        End Get
        Set(ByVal Value As Double)
            dblFlowRateValue = Value
        End Set
    End Property
    Public Property FlowRateUnit() As String
        Get
            FlowRateUnit = sFlowRateUnit
        End Get
        Set(ByVal Value As String)
            sFlowRateUnit = Value
        End Set
    End Property
    Public Property FlowRateTime() As String
        Get
            FlowRateTime = sFlowRateTime
        End Get
        Set(ByVal Value As String)
            sFlowRateTime = Value
        End Set
    End Property
    Public Property TemperatureValue() As Double
        Get
            TemperatureValue = dblTemperatureValue
        End Get
        Set(ByVal Value As Double)
            dblTemperatureValue = Value
        End Set
    End Property
    Public Property TemperatureUnit() As String
        Get
            TemperatureUnit = sTemperatureUnit
        End Get
        Set(ByVal Value As String)
            sTemperatureUnit = Value
        End Set
    End Property
    Public Property PressureValue() As Double
        Get
            PressureValue = dblPressureValue
        End Get
        Set(ByVal Value As Double)
            dblPressureValue = Value
        End Set
    End Property
    Public Property PressureUnit() As String
        Get
            PressureUnit = sPressureUnit
        End Get
        Set(ByVal Value As String)
            sPressureUnit = Value
        End Set
    End Property
    Public Property PressureGuageAbsolute() As String
        Get
            PressureGuageAbsolute = sPressureGuageAbsolute
        End Get
        Set(ByVal Value As String)
            sPressureGuageAbsolute = Value
        End Set
    End Property
    Public Property DensityValue() As Double
        Get
            DensityValue = dblDensityValue
        End Get
        Set(ByVal Value As Double)
            dblDensityValue = Value
        End Set
    End Property
    Public Property DensityUnit() As String
        Get
            DensityUnit = sDensityUnit
        End Get
        Set(ByVal Value As String)
            sDensityUnit = Value
        End Set
    End Property
    Public Property ViscosityValue() As Double
        Get
            ViscosityValue = dblViscosityValue
        End Get
        Set(ByVal Value As Double)
            dblViscosityValue = Value
        End Set
    End Property
    Public Property ViscosityUnit() As String
        Get
            ViscosityUnit = sViscosityUnit
        End Get
        Set(ByVal Value As String)
            sViscosityUnit = Value
        End Set
    End Property
    ''' <summary>
    ''' Only the unit strings need setting, to empty rather than Nothing; the Double fields already
    ''' start at 0.
    ''' </summary>
    Public Sub New()
        sFlowRateUnit = ""
        sFlowRateTime = ""
        sTemperatureUnit = ""
        sPressureUnit = ""
        sPressureGuageAbsolute = ""
        sDensityUnit = ""
        sViscosityUnit = ""
    End Sub
    ''' <summary>
    ''' Reads this condition from the application's ProcessParams rows, which are stored in the
    ''' order flow, temperature, pressure. iConditionIndex picks the column: 1 minimum, 2 nominal,
    ''' 3 maximum. Density and viscosity are left to be calculated again.
    ''' </summary>
    Public Sub GetApplicationProcessParameters(ByRef oledbConnection As OleDb.OleDbConnection, ByRef oledbDataAdapter As OleDb.OleDbDataAdapter, ByVal iApplicationIndex As Integer, ByVal iConditionIndex As Integer)
        Dim DataSet As New DataSet
        Dim sColumn As String
        ' The ? placeholder is positional, so the single parameter added below binds to appindex
        ' whatever name it is given.
        oledbDataAdapter.SelectCommand.CommandText = "SELECT processparams.* FROM processparams WHERE (appindex = ?)"
        ' Clearing first removes parameters left on the shared adapter by an earlier query, which
        ' would otherwise shift the positional binding.
        oledbDataAdapter.SelectCommand.Parameters.Clear()
        oledbDataAdapter.SelectCommand.Parameters.AddWithValue("appindex", iApplicationIndex)
        ' Either branch leaves the connection freshly opened for Fill. It is closed at the end of
        ' this method, so a connection the caller had open ends up closed.
        If oledbConnection.State = ConnectionState.Closed Then ' Open the connection
            oledbConnection.Open()
        Else ' Close the connection and open it again
            oledbConnection.Close()
            oledbConnection.Open()
        End If
        ' Rows land in Tables(0) in the order the database returns them. The query has no ORDER
        ' BY, yet the row positions below are read as flow, temperature and pressure.
        oledbDataAdapter.Fill(DataSet)
        ' The adapter is shared, so the parameter is not left behind for the next query.
        oledbDataAdapter.SelectCommand.Parameters.Clear()
        ' Any index other than 1 or 2, such as 0 or 4, reads the Maximum column. For example,
        ' iConditionIndex 2 reads Item("Nominal") from each row.
        Select Case iConditionIndex
            Case 1
                sColumn = "Minimum"
            Case 2
                sColumn = "Nominal"
            Case Else
                sColumn = "Maximum"
        End Select
        ' A row is read only if present. With two rows, flow and temperature load and the pressure
        ' fields keep their previous values; with none, nothing changes.
        With DataSet.Tables(0)
            If .Rows.Count > 0 Then
                ' Option Strict Off converts the column value to Double implicitly. A DBNull in
                ' this column raises a cast exception, and the connection is then left open.
                dblFlowRateValue = .Rows(0).Item(sColumn)
                sFlowRateUnit = .Rows(0).Item("Unit0")
                sFlowRateTime = .Rows(0).Item("Unit1")
            End If
            If .Rows.Count > 1 Then
                dblTemperatureValue = .Rows(1).Item(sColumn)
                sTemperatureUnit = .Rows(1).Item("Unit0")
            End If
            If .Rows.Count > 2 Then
                dblPressureValue = .Rows(2).Item(sColumn)
                sPressureUnit = .Rows(2).Item("Unit0")
                sPressureGuageAbsolute = .Rows(2).Item("Unit1")
            End If
        End With
        DataSet.Dispose()
        oledbConnection.Close()
    End Sub
    ''' <summary>
    ''' Copies all twelve fields from this condition into obj, overwriting everything there,
    ''' including density and viscosity. The private fields are reachable because obj is the same
    ''' class, and obj must not be Nothing.
    ''' </summary>
    Public Sub CopyData(ByRef obj As clsProcessCondition)
        With obj
            .dblFlowRateValue = dblFlowRateValue
            .sFlowRateUnit = sFlowRateUnit
            .sFlowRateTime = sFlowRateTime
            .dblTemperatureValue = dblTemperatureValue
            .sTemperatureUnit = sTemperatureUnit
            .dblPressureValue = dblPressureValue
            .sPressureUnit = sPressureUnit
            .sPressureGuageAbsolute = sPressureGuageAbsolute
            .dblDensityValue = dblDensityValue
            .sDensityUnit = sDensityUnit
            .dblViscosityValue = dblViscosityValue
            .sViscosityUnit = sViscosityUnit
        End With
    End Sub
End Class
