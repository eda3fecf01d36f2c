' The reference database as the program opens it, a fresh copy in Databases\ beside it, through
' the program's own database code. Its OleDb classes (the stand-in) share their
' names with System.Data's, so the tests hold them as Object.
Public Class DatabaseTests

    ''' <summary>
    ''' Looks the type up by full name in the assembly that defines clsDefaults, not in System.Data,
    ''' and builds it with the constructor matching args. A name that assembly lacks makes GetType
    ''' return Nothing, and CreateInstance then throws.
    ''' </summary>
    Private Shared Function NewOleDb(ByVal sClass As String, ByVal ParamArray args() As Object) As Object
        Return Activator.CreateInstance(GetType(clsDefaults).Assembly.GetType("System.Data.OleDb." & sClass), args)
    End Function

    ''' <summary>
    ''' Asserts that the database file exists before building the connection, so a missing copy
    ''' fails here rather than at the first query; the connection is returned unopened.
    ''' </summary>
    Private Shared Function Connect(ByVal sName As String) As Object
        ProgramFolder.Prepare()
        Dim sFolder As String = System.Windows.Forms.Application.StartupPath
        Assert.True(File.Exists(Path.Combine(sFolder, "Databases", sName & ".mdb")))
        Dim cn As Object = NewOleDb("OleDbConnection")
        cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sFolder & AppDataPath & sName & ".mdb"
        Return cn
    End Function

    ''' <summary>
    ''' Each call gives a new adapter with its own new select command on the shared connection; the
    ''' command text is left unset here.
    ''' </summary>
    Private Shared Function Adapter(ByVal cn As Object) As Object
        Dim da As Object = NewOleDb("OleDbDataAdapter")
        da.SelectCommand = NewOleDb("OleDbCommand")
        da.SelectCommand.Connection = cn
        Return da
    End Function

    ' What the main window does at start: the unit tables and the defaults.
    Friend Shared Function LoadReferenceData() As Object
        Dim cn As Object = Connect("DCsizing")
        ' A new DataSet on every call, so the eight unit tables are read afresh rather than added
        ' to a set left by an earlier test.
        dsgDataSetUnits = New DataSet
        For Each sTable As String In New String() {"Density", "Viscosity", "Length", "TimeBase", "Temperature", "Pressure", "Flow", "mass"}
            GetAllDatabaseTableInfo(cn, Adapter(cn), dsgDataSetUnits, sTable)
        Next
        ' Defaults are read through the same connection with an adapter of their own; the customer
        ' is a fresh object, so fields an earlier test set don't carry over.
        cDefaults = New clsDefaults
        cDefaults.InitializeDefaults(cn, Adapter(cn))
        cCustomer = New clsCustomer
        Return cn
    End Function

    ''' <summary>
    ''' Values and units go in before the two water routines take the condition.
    ''' </summary>
    Private Shared Sub SetCondition(ByVal c As clsProcessCondition, ByVal dblFlow As Double, ByVal dblTemperature As Double, ByVal dblPressure As Double)
        c.FlowRateValue = dblFlow : c.FlowRateUnit = "gal" : c.FlowRateTime = "min"
        c.TemperatureValue = dblTemperature : c.TemperatureUnit = "deg F"
        c.PressureValue = dblPressure : c.PressureUnit = "psi" : c.PressureGuageAbsolute = "G"
        WaterCalculation_Density(c)
        WaterCalculation_Viscosity(c)
    End Sub

    ' Water at 60 to 80 deg F in a 2-inch schedule 40 ANSI pipe.
    Friend Shared Sub NewWaterApplication()
        cApplication = New clsApplicationInfo
        cApplication.ApplicationName = "Cooling water"
        cApplication.ApplicationFluidType = "Water"
        cApplication.ApplicationFluid = "Water"
        With cApplication.cPipeData
            .ApplicationPipeType = "ANSI Pipe" : .ApplicationPipeOD = "2" : .ApplicationPipeSchedule = "40"
            .PipeInsideDiameter = 2.067 : .ApplicationPipeUnits = "in"
        End With
        ' Each condition takes flow, temperature and gauge pressure in that order: the minimum is
        ' 10 gal/min at 60 deg F and 30 psig.
        SetCondition(cApplication.cProcessCondMin, 10, 60, 30)
        SetCondition(cApplication.cProcessCondNom, 50, 70, 40)
        SetCondition(cApplication.cProcessCondMax, 100, 80, 50)
    End Sub

    ' Each fluid type reads its fluid by name; the density at 60 deg F and 0 psig, in lb/ft^3.
    <Theory>
    <InlineData("Gas", "Air", 0.0764, 0.001)>
    <InlineData("Liquid", "n-Hexane", 41.4, 0.5)>
    <InlineData("Other Gas", "Ammonia", 0.0454, 0.001)>
    <InlineData("Liquified Gas", "Liquid Nitrogen", 50.38, 0.01)>
    Public Sub FluidPropertiesComeFromTheirTable(ByVal sType As String, ByVal sName As String, ByVal dblDensity As Double, ByVal dblTolerance As Double)
        Dim cn As Object = LoadReferenceData()
        Dim c As New clsProcessCondition
        c.TemperatureValue = 60 : c.TemperatureUnit = "deg F"
        c.PressureValue = 0 : c.PressureUnit = "psi" : c.PressureGuageAbsolute = "G"
        ' Case Else serves Liquified Gas and any other type string; each branch pairs the setup
        ' that loads the named fluid with the density routine for that type.
        Select Case sType
            Case "Gas"
                SetupRealGasProperties(cn, Adapter(cn), sName)
                RealGasCalculation_Density(c)
            Case "Liquid"
                SetupLiquidProperties(cn, Adapter(cn), sName)
                LiquidCalculation_Density(c)
            Case "Other Gas"
                SetupOtherGasProperties(cn, Adapter(cn), sName)
                IdealGasCalculation_Density(c)
            Case Else
                SetupLiquifiedGasProperties(cn, Adapter(cn), sName)
                LiquifiedGasCalculation_Density(c)
        End Select
        ' The density, converted to lb/ft^3, must lie within the tolerance either side, so Air
        ' passes between 0.0754 and 0.0774.
        Assert.InRange(ConvertDensityTo("lb/ft^3", c), dblDensity - dblTolerance, dblDensity + dblTolerance)
    End Sub

End Class
