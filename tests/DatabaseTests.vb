' The two databases as the program opens them, fresh copies in Databases\ beside it, through the
' program's own database code. Its OleDb classes (the stand-in) share their
' names with System.Data's, so the tests hold them as Object.
Public Class DatabaseTests

    Private Shared Function NewOleDb(ByVal sClass As String, ByVal ParamArray args() As Object) As Object
        Return Activator.CreateInstance(GetType(clsDefaults).Assembly.GetType("System.Data.OleDb." & sClass), args)
    End Function

    Private Shared Function Connect(ByVal sName As String) As Object
        ProgramFolder.Prepare()
        Dim sFolder As String = System.Windows.Forms.Application.StartupPath
        Assert.True(File.Exists(Path.Combine(sFolder, "Databases", sName & ".mdb")))
        Dim cn As Object = NewOleDb("OleDbConnection")
        cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sFolder & AppDataPath & sName & ".mdb"
        Return cn
    End Function

    ' An adapter as the designer makes one: the insert has a parameter per column, in the order of
    ' its column list.
    Private Shared Function Adapter(ByVal cn As Object, Optional ByVal sSelect As String = "", Optional ByVal sInsert As String = "") As Object
        Dim da As Object = NewOleDb("OleDbDataAdapter")
        da.SelectCommand = NewOleDb("OleDbCommand")
        da.SelectCommand.Connection = cn
        da.SelectCommand.CommandText = sSelect
        If sInsert <> "" Then
            da.InsertCommand = NewOleDb("OleDbCommand")
            da.InsertCommand.Connection = cn
            da.InsertCommand.CommandText = sInsert
            For Each sColumn As String In Regex.Match(sInsert, "\((.*?)\)").Groups(1).Value.Split(","c)
                Dim p As Object = NewOleDb("OleDbParameter", sColumn.Trim, Nothing)
                p.SourceColumn = sColumn.Trim
                da.InsertCommand.Parameters.Add(p)
            Next
        End If
        Return da
    End Function

    ' What the main window does at start: the unit tables and the defaults.
    Friend Shared Function LoadReferenceData() As Object
        Dim cn As Object = Connect("DCsizing")
        dsgDataSetUnits = New DataSet
        For Each sTable As String In New String() {"Density", "Viscosity", "Length", "TimeBase", "Temperature", "Pressure", "Flow", "mass"}
            GetAllDatabaseTableInfo(cn, Adapter(cn), dsgDataSetUnits, sTable)
        Next
        cDefaults = New clsDefaults
        cDefaults.InitializeDefaults(cn, Adapter(cn))
        cCustomer = New clsCustomer
        Return cn
    End Function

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
        SetCondition(cApplication.cProcessCondMin, 10, 60, 30)
        SetCondition(cApplication.cProcessCondNom, 50, 70, 40)
        SetCondition(cApplication.cProcessCondMax, 100, 80, 50)
    End Sub

    <Fact>
    Public Sub UnitTablesConvertTemperatureAndPressure()
        LoadReferenceData()
        Dim c As New clsProcessCondition
        c.TemperatureValue = 100 : c.TemperatureUnit = "deg C"
        c.PressureValue = 0 : c.PressureUnit = "psi" : c.PressureGuageAbsolute = "G"
        Assert.Equal(212.0, ConvertTemperatureTo("deg F", c), 6)
        Assert.Equal(671.67, ConvertTemperatureTo("Rk", c), 6)
        Assert.Equal(1.0, ConvertPressureTo("atm(std)-A", c), 3)
    End Sub

    <Fact>
    Public Sub DefaultsRowSetsTheReferenceConditions()
        LoadReferenceData()
        Assert.Equal("lb/ft^3", cDefaults.OutputDensity)
        Assert.Equal(14.696, cDefaults.BarometricPressureValue)
        Dim app As New clsApplicationInfo
        Assert.Equal(60.0, app.cStandardConditions.TemperatureValue)
        Assert.Equal("deg F", app.cStandardConditions.TemperatureUnit)
        Assert.Equal("Pa", app.cNormalConditions.PressureUnit)
    End Sub

    ' Each fluid type reads its fluid by name; the density at 60 deg F and 0 psig, in lb/ft^3.
    <Theory>
    <InlineData("Gas", "Air", 0.0764, 0.001)>
    <InlineData("Liquid", "n-Hexane", 41.4, 0.5)>
    <InlineData("Other Gas", "Ammonia", 0.0454, 0.001)>
    <InlineData("Other Liquid", "Glycerin", 78.72, 0.001)>
    <InlineData("Liquified Gas", "Liquid Nitrogen", 50.38, 0.01)>
    Public Sub FluidPropertiesComeFromTheirTable(ByVal sType As String, ByVal sName As String, ByVal dblDensity As Double, ByVal dblTolerance As Double)
        Dim cn As Object = LoadReferenceData()
        Dim c As New clsProcessCondition
        c.TemperatureValue = 60 : c.TemperatureUnit = "deg F"
        c.PressureValue = 0 : c.PressureUnit = "psi" : c.PressureGuageAbsolute = "G"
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
            Case "Other Liquid"
                SetupOtherLiquidProperties(cn, Adapter(cn), sName)
                OtherLiquidCalculation_Density(c)
            Case Else
                SetupLiquifiedGasProperties(cn, Adapter(cn), sName)
                LiquifiedGasCalculation_Density(c)
        End Select
        Assert.InRange(ConvertDensityTo("lb/ft^3", c), dblDensity - dblTolerance, dblDensity + dblTolerance)
    End Sub

    <Fact>
    Public Sub WaterInTwoInchSchedule40SizesThreeInlineAndOneInsertionMeter()
        Dim cn As Object = LoadReferenceData()
        NewWaterApplication()
        colSizedMeters = New Collection
        GetInlineMeter(cn, Adapter(cn))
        GetInsertionMeter(cn, Adapter(cn))
        DoSizing()
        Dim sNames As New List(Of String)
        For Each m As clsSizedMeters In colSizedMeters
            sNames.Add(If(m.MeterType = "MODEL_M22", m.cMeterM22.MeterSizeName, m.cMeterM23.MeterSizeName))
            Assert.True(m.MeterMaximumFlow > m.MeterMinimumFlow AndAlso m.MeterMinimumFlow > 0)
        Next
        Assert.Equal(New String() {"1.5-inch", "2-inch", "3-inch", "2"}, sNames.ToArray)
        Assert.Equal(2.067, CType(colSizedMeters(4), clsSizedMeters).cMeterM23.MeterInsideDiameter)
    End Sub

    ' Saves the water application as the main window's Store to Database does, with one meter and
    ' one accessory; returns the adapters that read the meters back.
    Private Shared Function StoreApplication(ByVal cn As Object) As Object()
        NewWaterApplication()
        UpdateApplicationTable(cn, Adapter(cn, "SELECT [Index], Title, CreationDate, FluidType, Fluid, PipeType, CustomerId, CustomerName FROM Application", "INSERT INTO Application (Title, CreationDate, FluidType, Fluid, PipeType, CustomerId, CustomerName) VALUES (?, ?, ?, ?, ?, ?, ?)"))
        UpdatePipeTable(cn, Adapter(cn, "SELECT AppIndex, DNNumber, InsideDia, NominalOD, Schedule, Units, Wall, PipeType FROM Pipe", "INSERT INTO Pipe(AppIndex, DNNumber, InsideDia, NominalOD, Schedule, Units, Wall, PipeType) VALUES (?, ?, ?, ?, ?, ?, ?, ?)"))
        Dim daProcess As Object = Adapter(cn, "SELECT AppIndex, Maximum, Minimum, Nominal, Unit0, Unit1 FROM ProcessParams", _
            "INSERT INTO ProcessParams(AppIndex, Maximum, Minimum, Nominal, Unit0, Unit1) VALUES (?, ?, ?, ?, ?, ?)")
        UpdateProcessParametersFlowRate(cn, daProcess)
        UpdateProcessParametersTemperature(cn, daProcess)
        UpdateProcessParametersPressure(cn, daProcess)
        Dim meter As New clsSpecifiedMeter
        meter.TagNumber = "FT-101" : meter.MeterSizeName = "2-inch" : meter.InsideDiameter = 1.939
        meter.InsidiameterUnit = "in" : meter.ParentNumber = "240" : meter.ProcessFluid = "V"
        meter.ProcessConnection_Flange = "F" : meter.PrintInfo = True : meter.SpecialNotes = "Spare"
        meter.SelectedAccessories.Tables(0).Rows.Add("2", "RD", "Remote display")
        colSpecifiedMeters = New Collection
        colSpecifiedMeters.Add(meter)
        Dim daMeters As Object = Adapter(cn, "", "INSERT INTO SpecMeters(AppIndex, DiameterUnits, DisplayOptions, ElectronicsMounting, InputPower, InsideDiameter, MeterNotes, MeterSize, OutputSignal, ParentNumber, PressureTransducer, PrintFlag, ProbeLen_MeterSize, ProcessConnection, ProcessFluid, ProcessTemperature, SerialNumber, Tag) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)")
        Dim daAccessories As Object = Adapter(cn, "SELECT AccessoryIndex, Description, MeterIndex, OrderCode, Qty FROM Accessories", _
            "INSERT INTO Accessories(Description, MeterIndex, OrderCode, Qty) VALUES (?, ?, ?, ?)")
        SaveSpecifiedMeters(cn, daMeters)
        SaveSpecifiedAccessories(cn, daAccessories)
        Return New Object() {daMeters, daAccessories}
    End Function

    <Fact>
    Public Sub StoredApplicationReadsBack()
        LoadReferenceData()
        Dim cn As Object = Connect("NewApps")
        StoreApplication(cn)
        Dim sIndex As String = cApplication.ApplicationIndex
        Dim app As New clsApplicationInfo
        Dim daRead As Object = Adapter(cn, "SELECT * FROM Application")
        Dim ds As New DataSet
        daRead.Fill(ds)
        app.GetApplicationInformation(cn, daRead, ds.Tables(0).Rows.Count - 1)
        Assert.Equal(sIndex, app.ApplicationIndex)
        Assert.Equal("Cooling water", app.ApplicationName)
        Assert.Equal(" ", cCustomer.CompanyName)
        app.cPipeData.GetApplicationPipeInformation(cn, daRead, CInt(sIndex))
        Assert.Equal("2", app.cPipeData.ApplicationPipeOD)
        Assert.Equal(2.067, app.cPipeData.PipeInsideDiameter)
        app.cProcessCondMin.GetApplicationProcessParameters(cn, daRead, CInt(sIndex), 1)
        app.cProcessCondMax.GetApplicationProcessParameters(cn, daRead, CInt(sIndex), 3)
        Assert.Equal(New Object() {10.0, "gal", "min", 60.0, 30.0, "psi", "G"}, New Object() {app.cProcessCondMin.FlowRateValue, app.cProcessCondMin.FlowRateUnit, app.cProcessCondMin.FlowRateTime, app.cProcessCondMin.TemperatureValue, app.cProcessCondMin.PressureValue, app.cProcessCondMin.PressureUnit, app.cProcessCondMin.PressureGuageAbsolute})
        Assert.Equal(New Object() {100.0, 80.0, 50.0}, New Object() {app.cProcessCondMax.FlowRateValue, app.cProcessCondMax.TemperatureValue, app.cProcessCondMax.PressureValue})
        colSpecifiedMeters = Nothing
        GetSpecifiedMeterInformation(cn, Adapter(cn), Adapter(cn))
        Dim meter As clsSpecifiedMeter = colSpecifiedMeters(1)
        Assert.Equal(1, colSpecifiedMeters.Count)
        Assert.Equal(New Object() {"FT-101", "2-inch", 1.939, "240", "F", True, "Spare"}, New Object() {meter.TagNumber, meter.MeterSizeName, meter.InsideDiameter, meter.ParentNumber, meter.ProcessConnection_Flange, meter.PrintInfo, meter.SpecialNotes})
        Dim row As DataRow = meter.SelectedAccessories.Tables(0).Rows(0)
        Assert.Equal(New Object() {2L, "RD", "Remote display"}, New Object() {row("Qty"), row("OrderCode"), row("Description")})
    End Sub

    ' The main window reads an application's meters and later saves them through the same adapter:
    ' the parameter left on its select command is not one the save's statement takes.
    <Fact>
    Public Sub MetersSaveThroughTheAdapterThatReadThem()
        LoadReferenceData()
        Dim cn As Object = Connect("NewApps")
        Dim daMeters As Object = StoreApplication(cn)(0)
        GetSpecifiedMeterInformation(cn, daMeters, Adapter(cn))
        Dim iFirst As Integer = CType(colSpecifiedMeters(1), clsSpecifiedMeter).MeterIndex
        SaveSpecifiedMeters(cn, daMeters)
        Assert.Equal(iFirst + 1, CType(colSpecifiedMeters(1), clsSpecifiedMeter).MeterIndex)
    End Sub

    ' The specify-meter window's insertion accessory list: Jet SQL with "ORDER BY Index".
    <Fact>
    Public Sub InsertionAccessoriesListInIndexOrder()
        Dim cn As Object = Connect("DCsizing")
        Dim ds As New DataSet
        GetSpecifiedTableData(cn, Adapter(cn), "Accessories", "WHERE (ItemNumber = 4 Or ItemNumber = 7) ORDER BY Index ASC", "Accessories", ds)
        Dim sCodes As New List(Of String)
        For Each row As DataRow In ds.Tables("Accessories").Rows
            sCodes.Add(row("OrderCode"))
        Next
        Assert.Equal(New String() {"RD", "IV", "CC", "HT", "CB"}, sCodes.ToArray)
    End Sub

End Class
