Option Strict Off
Option Explicit On 
Imports System
Imports System.Data
''' <summary>
''' Keeps the program's chosen output units, per-quantity display formats and reference conditions.
''' The properties only store and return values. InitializeDefaults fills all of them from the first
''' row of the defaults table, and nothing here converts or validates them.
''' </summary>
Public Class clsDefaults
    'Output Defaults
    Private sOutputDensity As String
    ''' <summary>
    ''' Output unit choices are kept as text, exactly as they are stored in the database.
    ''' </summary>
    Private sOutputViscosity As String
    Private sOutputVelocityLength As String
    Private sOutputVelocityTime As String
    Private sOutputPressureDrop As String
    'Display digits Defaults
    Private sDisplayDigitsType As String
    ''' <summary>
    ''' One format string per kind of quantity; DisplayDigitsType is loaded from the
    ''' DisplayedDigitsType column, whose name differs from the property.
    ''' </summary>
    Private sFlowRateDisplayDigitsFormat As String
    Private sLengthDisplayDigitsFormat As String
    Private sMassDisplayDigitsFormat As String
    Private sPressureDisplayDigitsFormat As String
    Private sTemperatureDisplayDigitsFormat As String
    Private sVolumeDisplayDigitsFormat As String
    Private sAreaDisplayDigitsFormat As String
    Private sDensityDisplayDigitsFormat As String
    Private sVelocityDisplayDigitsFormat As String
    Private sViscosityDisplayDigitsFormat As String
    Private sUnitlessDisplayDigitsFormat As String
    ''' <summary>
    ''' Unitless and percentage values get their own formats, separate from the physical quantities
    ''' above.
    ''' </summary>
    Private sPercentageDisplayDigitsFormat As String
    'Standard conditions and other variables for flow conversions
    Private dblStandardCondTemperatureValue As Double
    ''' <summary>
    ''' Each reference condition is a numeric value paired with a unit string; nothing converts
    ''' between units, so a new value must be set together with its matching unit.
    ''' </summary>
    Private sStandardCondTemperatureUnit As String
    Private dblStandardCondPressureValue As Double
    Private sStandardCondPressureUnit As String
    ''' <summary>
    ''' Normal conditions follow the same value-and-unit pairing as the standard conditions above.
    ''' </summary>
    Private dblNormalCondTemperatureValue As Double
    Private sNormalCondTemperatureUnit As String
    Private dblNormalCondPressureValue As Double
    Private sNormalCondPressureUnit As String
    ''' <summary>
    ''' Barometric pressure is a single condition, again stored as a value together with its unit.
    ''' </summary>
    Private dblBarometricPressureValue As Double
    Private sBarometricPressureUnit As String


    'Output parameters from selected defaults
    Public Property OutputDensity() As String
        Get
            ' Getters assign to the property name instead of using Return; the result is the same.
            OutputDensity = sOutputDensity
        End Get
        Set(ByVal Value As String)
            sOutputDensity = Value
        End Set
    End Property
    Public Property OutputViscosity() As String
        Get
            OutputViscosity = sOutputViscosity
        End Get
        Set(ByVal Value As String)
            sOutputViscosity = Value
        End Set
    End Property
    Public Property OutputVelocityLength() As String
        Get
            OutputVelocityLength = sOutputVelocityLength
        End Get
        Set(ByVal Value As String)
            sOutputVelocityLength = Value
        End Set
    End Property
    Public Property OutputVelocityTime() As String
        Get
            OutputVelocityTime = sOutputVelocityTime
        End Get
        Set(ByVal Value As String)
            sOutputVelocityTime = Value
        End Set
    End Property
    Public Property OutputPressureDrop() As String
        Get
            OutputPressureDrop = sOutputPressureDrop
        End Get
        Set(ByVal Value As String)
            sOutputPressureDrop = Value
        End Set
    End Property
    'Display Digits formating defaults
    Public Property DisplayDigitsType() As String
        Get
            DisplayDigitsType = sDisplayDigitsType
        End Get
        Set(ByVal Value As String)
            sDisplayDigitsType = Value
        End Set
    End Property
    Public Property FlowRateDisplayDigitsFormat() As String
        Get
            FlowRateDisplayDigitsFormat = sFlowRateDisplayDigitsFormat
        End Get
        Set(ByVal Value As String)
            sFlowRateDisplayDigitsFormat = Value
        End Set
    End Property
    Public Property LengthDisplayDigitsFormat() As String
        Get
            LengthDisplayDigitsFormat = sLengthDisplayDigitsFormat
        End Get
        Set(ByVal Value As String)
            sLengthDisplayDigitsFormat = Value
        End Set
    End Property
    Public Property MassDisplayDigitsFormat() As String
        Get
            MassDisplayDigitsFormat = sMassDisplayDigitsFormat
        End Get
        Set(ByVal Value As String)
            sMassDisplayDigitsFormat = Value
        End Set
    End Property
    Public Property PressureDisplayDigitsFormat() As String
        Get
            PressureDisplayDigitsFormat = sPressureDisplayDigitsFormat
        End Get
        Set(ByVal Value As String)
            sPressureDisplayDigitsFormat = Value
        End Set
    End Property
    Public Property TemperatureDisplayDigitsFormat() As String
        Get
            TemperatureDisplayDigitsFormat = sTemperatureDisplayDigitsFormat
        End Get
        Set(ByVal Value As String)
            sTemperatureDisplayDigitsFormat = Value
        End Set
    End Property
    Public Property VolumeDisplayDigitsFormat() As String
        Get
            VolumeDisplayDigitsFormat = sVolumeDisplayDigitsFormat
        End Get
        Set(ByVal Value As String)
            sVolumeDisplayDigitsFormat = Value
        End Set
    End Property
    Public Property AreaDisplayDigitsFormat() As String
        Get
            AreaDisplayDigitsFormat = sAreaDisplayDigitsFormat
        End Get
        Set(ByVal Value As String)
            sAreaDisplayDigitsFormat = Value
        End Set
    End Property
    Public Property DensityDisplayDigitsFormat() As String
        Get
            DensityDisplayDigitsFormat = sDensityDisplayDigitsFormat
        End Get
        Set(ByVal Value As String)
            sDensityDisplayDigitsFormat = Value
        End Set
    End Property
    Public Property VelocityDisplayDigitsFormat() As String
        Get
            VelocityDisplayDigitsFormat = sVelocityDisplayDigitsFormat
        End Get
        Set(ByVal Value As String)
            sVelocityDisplayDigitsFormat = Value
        End Set
    End Property
    Public Property ViscosityDisplayDigitsFormat() As String
        Get
            ViscosityDisplayDigitsFormat = sViscosityDisplayDigitsFormat
        End Get
        Set(ByVal Value As String)
            sViscosityDisplayDigitsFormat = Value
        End Set
    End Property
    Public Property UnitlessDisplayDigitsFormat() As String
        Get
            UnitlessDisplayDigitsFormat = sUnitlessDisplayDigitsFormat
        End Get
        Set(ByVal Value As String)
            sUnitlessDisplayDigitsFormat = Value
        End Set
    End Property
    Public Property PercentageDisplayDigitsFormat() As String
        Get
            PercentageDisplayDigitsFormat = sPercentageDisplayDigitsFormat
        End Get
        Set(ByVal Value As String)
            sPercentageDisplayDigitsFormat = Value
        End Set
    End Property
    'Properties for standard conditions
    Public Property StandardCondTemperatureValue() As Double
        Get
            ' Filled from the StandConTempValue column; the other condition properties map to the
            ' StandCon, NormCon and BaroPress columns in the same way.
            StandardCondTemperatureValue = dblStandardCondTemperatureValue
        End Get
        Set(ByVal Value As Double)
            dblStandardCondTemperatureValue = Value
        End Set
    End Property
    ''' <summary>
    ''' Unit text for the standard temperature; it is not checked against any list.
    ''' </summary>
    Public Property StandardCondTemperatureUnit() As String
        Get
            StandardCondTemperatureUnit = sStandardCondTemperatureUnit
        End Get
        Set(ByVal Value As String)
            sStandardCondTemperatureUnit = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored as a Double from the StandConPressValue column and read in the unit held by
    ''' StandardCondPressureUnit.
    ''' </summary>
    Public Property StandardCondPressureValue() As Double
        Get
            StandardCondPressureValue = dblStandardCondPressureValue
        End Get
        Set(ByVal Value As Double)
            dblStandardCondPressureValue = Value
        End Set
    End Property
    Public Property StandardCondPressureUnit() As String
        Get
            StandardCondPressureUnit = sStandardCondPressureUnit
        End Get
        Set(ByVal Value As String)
            sStandardCondPressureUnit = Value
        End Set
    End Property

    'properties for normal conditons
    Public Property NormalCondTemperatureValue() As Double
        Get
            ' Normal temperature from NormConTempValue, in the unit held by
            ' NormalCondTemperatureUnit.
            NormalCondTemperatureValue = dblNormalCondTemperatureValue
        End Get
        Set(ByVal Value As Double)
            dblNormalCondTemperatureValue = Value
        End Set
    End Property
    Public Property NormalCondTemperatureUnit() As String
        Get
            NormalCondTemperatureUnit = sNormalCondTemperatureUnit
        End Get
        Set(ByVal Value As String)
            sNormalCondTemperatureUnit = Value
        End Set
    End Property
    Public Property NormalCondPressureValue() As Double
        Get
            NormalCondPressureValue = dblNormalCondPressureValue
        End Get
        Set(ByVal Value As Double)
            dblNormalCondPressureValue = Value
        End Set
    End Property
    Public Property NormalCondPressureUnit() As String
        Get
            NormalCondPressureUnit = sNormalCondPressureUnit
        End Get
        Set(ByVal Value As String)
            sNormalCondPressureUnit = Value
        End Set
    End Property
    'other conditions
    Public Property BarometricPressureValue() As Double
        Get
            ' Barometric pressure from BaroPressValue, in the unit held by BarometricPressureUnit.
            BarometricPressureValue = dblBarometricPressureValue
        End Get
        Set(ByVal Value As Double)
            dblBarometricPressureValue = Value
        End Set
    End Property
    Public Property BarometricPressureUnit() As String
        Get
            BarometricPressureUnit = sBarometricPressureUnit
        End Get
        Set(ByVal Value As String)
            sBarometricPressureUnit = Value
        End Set
    End Property

    ''' <summary>
    ''' Loads every default from row 0 of the defaults table into the fields, using the caller's
    ''' connection and adapter. The adapter's SelectCommand text is left set to the defaults query,
    ''' and the connection is closed on return whether or not the load worked. Failures are reported
    ''' only by a message box, so a caller cannot tell from the call itself whether the fields were
    ''' filled.
    ''' </summary>
    Public Sub InitializeDefaults(ByRef oledbcnConnection As OleDb.OleDbConnection, ByRef oledbdaAdapter As OleDb.OleDbDataAdapter)
        Dim Dataset As New DataSet
        Dim DataView As New DataView
        Try
            ' The adapter's select text is replaced before the fill, so whatever query the caller
            ' left in it is lost.
            oledbdaAdapter.SelectCommand.CommandText = "SELECT defaults.* FROM defaults"
            ' An open connection is closed and reopened so that Open never meets a connection that
            ' is already open. This step is inside the Try, so a failed open is reported like any
            ' other load error.
            If oledbcnConnection.State = ConnectionState.Closed Then
                'Open the connection
                oledbcnConnection.Open()
            Else
                'Close the connection and open it again
                oledbcnConnection.Close()
                oledbcnConnection.Open()
            End If

            'Populate the data set
            oledbdaAdapter.Fill(Dataset)
            'Assigns dataset from constructing table to one on form level 
            DataView.Table = Dataset.Tables(0)
            ' Only the first row is read, and any further rows are ignored. An empty table makes
            ' Item(0) throw, which lands in the Catch. With Option Strict Off each column converts
            ' implicitly to the field's type, so a DBNull in any column also throws.
            sOutputDensity = DataView.Item(0).Item("OutputDensity")
            sOutputViscosity = DataView.Item(0).Item("OutputViscosity")
            sOutputVelocityLength = DataView.Item(0).Item("OutputVelocityLength")
            sOutputVelocityTime = DataView.Item(0).Item("OutputVelocityTime")
            sOutputPressureDrop = DataView.Item(0).Item("OutputPressureDrop")
            'Initialize digits format
            sDisplayDigitsType = DataView.Item(0).Item("DisplayedDigitsType")
            sFlowRateDisplayDigitsFormat = DataView.Item(0).Item("FlowRateDisplayDigitsFormat")
            sLengthDisplayDigitsFormat = DataView.Item(0).Item("LengthDisplayDigitsFormat")
            sMassDisplayDigitsFormat = DataView.Item(0).Item("MassDisplayDigitsFormat")
            sPressureDisplayDigitsFormat = DataView.Item(0).Item("PressureDisplayDigitsFormat")
            sTemperatureDisplayDigitsFormat = DataView.Item(0).Item("TemperatureDisplayDigitsFormat")
            sVolumeDisplayDigitsFormat = DataView.Item(0).Item("VolumeDisplayDigitsFormat")
            sAreaDisplayDigitsFormat = DataView.Item(0).Item("AreaDisplayDigitsFormat")
            sDensityDisplayDigitsFormat = DataView.Item(0).Item("DensityDisplayDigitsFormat")
            sVelocityDisplayDigitsFormat = DataView.Item(0).Item("VelocityDisplayDigitsFormat")
            sViscosityDisplayDigitsFormat = DataView.Item(0).Item("ViscosityDisplayDigitsFormat")
            sUnitlessDisplayDigitsFormat = DataView.Item(0).Item("UnitlessDisplayDigitsFormat")
            sPercentageDisplayDigitsFormat = DataView.Item(0).Item("PercentageDisplayDigitsFormat")
            'Initialize standard conditions
            dblStandardCondTemperatureValue = DataView.Item(0).Item("StandConTempValue")
            sStandardCondTemperatureUnit = DataView.Item(0).Item("StandConTempUnit")
            ' Value columns must hold numbers or numeric text to convert to Double; anything else
            ' throws before the remaining fields are set.
            dblStandardCondPressureValue = DataView.Item(0).Item("StandConPressValue")
            sStandardCondPressureUnit = DataView.Item(0).Item("StandConPressUnit")
            'initialize normal conditions
            dblNormalCondTemperatureValue = DataView.Item(0).Item("NormConTempValue")
            sNormalCondTemperatureUnit = DataView.Item(0).Item("NormConTempUnit")
            dblNormalCondPressureValue = DataView.Item(0).Item("NormConPressValue")
            sNormalCondPressureUnit = DataView.Item(0).Item("NormConPressUnit")
            'initialize barometric pressure
            dblBarometricPressureValue = DataView.Item(0).Item("BaroPressValue")
            sBarometricPressureUnit = DataView.Item(0).Item("BaroPressUnit")
        Catch
            ' The error is swallowed after the message. Fields assigned before the failing column
            ' keep their new values, and the rest keep what they held before, which is Nothing or
            ' 0 on a first call.
            MsgBox("Error initializing defaults", MsgBoxStyle.Critical, "Default Initialization Error")
        End Try
        ' Runs after both a successful load and the Catch, so the local data objects are released
        ' and the caller's connection is left closed in both cases.
        Dataset.Dispose()
        DataView.Dispose()
        oledbcnConnection.Close()
    End Sub
End Class
