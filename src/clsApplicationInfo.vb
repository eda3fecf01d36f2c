' Holds one application's identifying strings together with its minimum, nominal and maximum
' process conditions, its pipe data, and its standard and normal reference conditions. The
' constructor sets every string to empty and creates each sub-object, loading the reference
' conditions from cDefaults, so a new instance can be read or copied at once.
' GetApplicationInformation fills the strings, and also cCustomer, from one row of the application
' table. CopyValues pushes this instance's state into another instance.
Option Strict Off
Option Explicit On
Public Class clsApplicationInfo

    'Population parameters
    Private sApplicationIndex As String
    Private sApplicationName As String
    Private sApplicationFluidType As String
    Private sApplicationFluid As String
    ''' <summary>
    ''' The three operating points of the application. Each starts as a blank instance created in
    ''' New, and because they are public, callers may replace them.
    ''' </summary>
    Public cProcessCondMin As clsProcessCondition
    Public cProcessCondNom As clsProcessCondition
    Public cProcessCondMax As clsProcessCondition

    Public cPipeData As clsPipeData

    ''' <summary>
    ''' Reference conditions for the standard and normal states, filled from cDefaults in New.
    ''' </summary>
    Public cStandardConditions As clsProcessCondition
    Public cNormalConditions As clsProcessCondition
    '============================================================================
    'Properties
    '============================================================================
    Public Property ApplicationIndex() As String
        Get
            ApplicationIndex = sApplicationIndex
        End Get
        Set(ByVal Value As String)
            sApplicationIndex = Value
        End Set
    End Property

    Public Property ApplicationName() As String
        Get
            ApplicationName = sApplicationName
        End Get
        Set(ByVal Value As String)
            sApplicationName = Value
        End Set
    End Property

    Public Property ApplicationFluidType() As String
        Get
            ApplicationFluidType = sApplicationFluidType
        End Get
        Set(ByVal Value As String)
            sApplicationFluidType = Value
        End Set
    End Property

    Public Property ApplicationFluid() As String
        Get
            ApplicationFluid = sApplicationFluid
        End Get
        Set(ByVal Value As String)
            sApplicationFluid = Value
        End Set
    End Property
    '============================================================================
    'Methods
    '============================================================================
    Public Sub New()
        sApplicationIndex = ""
        sApplicationName = ""
        sApplicationFluidType = ""
        sApplicationFluid = ""

        cProcessCondMin = New clsProcessCondition
        cProcessCondNom = New clsProcessCondition
        cProcessCondMax = New clsProcessCondition
        cStandardConditions = New clsProcessCondition
        cNormalConditions = New clsProcessCondition
        cPipeData = New clsPipeData
        ' Both reference sets take their values from cDefaults, and their gauge/absolute field is
        ' set to "A" rather than being left at whatever clsProcessCondition starts with.
        cStandardConditions.TemperatureValue = cDefaults.StandardCondTemperatureValue
        cStandardConditions.TemperatureUnit = cDefaults.StandardCondTemperatureUnit
        cStandardConditions.PressureValue = cDefaults.StandardCondPressureValue
        cStandardConditions.PressureUnit = cDefaults.StandardCondPressureUnit
        cStandardConditions.PressureGuageAbsolute = "A"
        cNormalConditions.TemperatureValue = cDefaults.NormalCondTemperatureValue
        cNormalConditions.TemperatureUnit = cDefaults.NormalCondTemperatureUnit
        cNormalConditions.PressureValue = cDefaults.NormalCondPressureValue
        cNormalConditions.PressureUnit = cDefaults.NormalCondPressureUnit
        cNormalConditions.PressureGuageAbsolute = "A"
    End Sub

    Public Sub GetApplicationInformation(ByRef oledbConnection As System.Data.OleDb.OleDbConnection, ByRef oledbDataAdapter As System.Data.OleDb.OleDbDataAdapter, ByVal iApplicationRow As Integer)
        Dim oRecordset As New DataSet
        Dim oView As New DataView

        oledbDataAdapter.SelectCommand.CommandText = "SELECT application.* FROM application"
        ' A closed connection is simply opened, and any other state is closed and reopened, so
        ' Fill always runs on a freshly opened connection.
        If oledbConnection.State = ConnectionState.Closed Then
            oledbConnection.Open()
        Else
            oledbConnection.Close()
            oledbConnection.Open()
        End If

        ' Fill loads every row of the application table into the first table of the DataSet; the
        ' SQL does no filtering, and the row is picked by position afterwards.
        oledbDataAdapter.Fill(oRecordset)

        oView.Table = oRecordset.Tables(0)
        ' The sort makes iApplicationRow a zero-based position in ascending Index order, not an
        ' Index value; a position outside the row count throws.
        oView.Sort = "Index ASC"

        ' Under Option Strict Off, the Object column values are converted to String implicitly on
        ' assignment, with no explicit casts.
        sApplicationIndex = oView.Item(iApplicationRow).Item("Index")
        sApplicationName = oView.Item(iApplicationRow).Item("title")
        sApplicationFluidType = oView.Item(iApplicationRow).Item("fluidtype")
        sApplicationFluid = oView.Item(iApplicationRow).Item("fluid")

        'Update Customer Level Information
        cCustomer.CustomerIndex = oView.Item(iApplicationRow).Item("CustomerId")
        ' cCustomer is not a member of this class, so loading an application also overwrites its
        ' customer index and company name.
        cCustomer.CompanyName = oView.Item(iApplicationRow).Item("customername")


        ' The connection is closed after the read so that it is not left open between calls.
        oRecordset.Dispose()
        oledbConnection.Close()
    End Sub

    Public Sub GetApplicationProcessParams(ByRef oledbConnection As System.Data.OleDb.OleDbConnection, ByRef oledbDataAdapter As System.Data.OleDb.OleDbDataAdapter, ByVal iCustomerNumber As Integer)

    End Sub
    ''' <summary>
    ''' Copies this instance's state into obj, writing the private string fields directly, which is
    ''' allowed because obj is of the same class. obj's sub-objects must already exist, as New
    ''' guarantees.
    ''' </summary>
    Public Sub CopyValues(ByRef obj As clsApplicationInfo)
        obj.sApplicationIndex = sApplicationIndex
        obj.sApplicationName = sApplicationName
        obj.sApplicationFluidType = sApplicationFluidType
        obj.sApplicationFluid = sApplicationFluid
        ' Each sub-object copies through its own CopyData, with this instance's object as the
        ' source and obj's matching object as the argument.
        cProcessCondMin.CopyData(obj.cProcessCondMin)
        cProcessCondNom.CopyData(obj.cProcessCondNom)
        cProcessCondMax.CopyData(obj.cProcessCondMax)
        cStandardConditions.CopyData(obj.cStandardConditions)
        cNormalConditions.CopyData(obj.cNormalConditions)
        cPipeData.CopyData(obj.cPipeData)


        ' The five fields of both reference conditions are then assigned on obj explicitly, so
        ' after this method they match this instance whatever CopyData copied.
        obj.cStandardConditions.TemperatureValue = cStandardConditions.TemperatureValue
        obj.cStandardConditions.TemperatureUnit = cStandardConditions.TemperatureUnit
        obj.cStandardConditions.PressureValue = cStandardConditions.PressureValue
        obj.cStandardConditions.PressureUnit = cStandardConditions.PressureUnit
        obj.cStandardConditions.PressureGuageAbsolute = cStandardConditions.PressureGuageAbsolute
        obj.cNormalConditions.TemperatureValue = cNormalConditions.TemperatureValue
        obj.cNormalConditions.TemperatureUnit = cNormalConditions.TemperatureUnit
        obj.cNormalConditions.PressureValue = cNormalConditions.PressureValue
        obj.cNormalConditions.PressureUnit = cNormalConditions.PressureUnit
        obj.cNormalConditions.PressureGuageAbsolute = cNormalConditions.PressureGuageAbsolute
    End Sub


End Class
