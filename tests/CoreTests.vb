' The computing core: conversions, fluid properties, velocity and Reynolds number, the sizing rules
' and the .vta file, on the shipped unit tables.
Public Class CoreTests

    ''' <summary>
    ''' Runs before every test, so each starts on the shipped unit tables.
    ''' </summary>
    Public Sub New()
        DatabaseTests.LoadReferenceData()
    End Sub

    ''' <summary>
    ''' Pressures built here are always gauge ("G"), so absolute targets add barometric pressure.
    ''' </summary>
    Private Shared Function Condition(ByVal dblTemperature As Double, ByVal sTemperatureUnit As String, ByVal dblPressure As Double, ByVal sPressureUnit As String) As clsProcessCondition
        Dim c As New clsProcessCondition
        c.TemperatureValue = dblTemperature : c.TemperatureUnit = sTemperatureUnit
        c.PressureValue = dblPressure : c.PressureUnit = sPressureUnit : c.PressureGuageAbsolute = "G"
        Return c
    End Function

    <Fact>
    Public Sub ConversionsGoThroughTheUnitTables()
        Dim c As clsProcessCondition = Condition(14.696, "deg F", 2, "atm(std)")
        c.DensityValue = 1 : c.DensityUnit = "g/cm^3"
        c.ViscosityValue = 1 : c.ViscosityUnit = "cP"
        ' 1 g/cm^3 is 62.428 lb/ft^3; the third argument is the number of decimals compared.
        Assert.Equal(62.428, ConvertDensityTo("lb/ft^3", c), 2)
        Assert.Equal(0.001, ConvertViscosityTo("Pa*s", c), 6)
        ' Gauge to absolute adds the barometric pressure of the defaults (14.696 psi).
        Assert.Equal(44.088, ConvertPressureTo("psi-A", c), 2)
        ' Gauge to gauge in the same unit returns the value unchanged, checked to 9 decimals.
        Assert.Equal(2.0, ConvertPressureTo("atm(std)-G", c), 9)
        Dim pipe As New clsPipeData
        pipe.PipeInsideDiameter = 2 : pipe.ApplicationPipeUnits = "in"
        ' 2 in times 25.4 gives 50.8 mm.
        Assert.Equal(50.8, ConvertPipeID_To("mm", pipe), 6)
        pipe.PipeVelocityValue = 1 : pipe.PipeVelocityUnit = "m/sec"
        Assert.Equal(3.28084, ConvertVelocityTo("ft/sec", pipe), 4)
        ' Standard and normal flows convert by the ratio of their densities, either way.
        cApplication = New clsApplicationInfo
        cApplication.cStandardConditions.DensityValue = 0.0763 : cApplication.cStandardConditions.DensityUnit = "lb/ft^3"
        cApplication.cNormalConditions.DensityValue = 0.0807 : cApplication.cNormalConditions.DensityUnit = "lb/ft^3"
        c.FlowRateValue = 1 : c.FlowRateUnit = "Nm^3" : c.FlowRateTime = "min"
        ' 1 Nm^3 is 35.3146667 ft^3; times 0.0807 / 0.0763 (about 1.0577) that is about 37.35
        ' SCF/min.
        Assert.Equal(35.3146667 * 0.0807 / 0.0763, ConvertFlowRateTo("SCF/min", c, cApplication), 6)
        c.FlowRateValue = 100 : c.FlowRateUnit = "SCF"
        ' The reverse: 100 SCF is 2.8317 m^3, times 0.0763 / 0.0807 gives about 2.677 Nm^3/min.
        Assert.Equal(100 / 35.3146667 * 0.0763 / 0.0807, ConvertFlowRateTo("Nm^3/min", c, cApplication), 6)
    End Sub

    <Fact>
    Public Sub WaterAndSteamProperties()
        Dim water As clsProcessCondition = Condition(60, "deg F", 0, "psi")
        WaterCalculation_Density(water)
        WaterCalculation_Viscosity(water)
        Assert.InRange(water.DensityValue, 62.3, 62.4)
        Assert.InRange(water.ViscosityValue, 1.08, 1.16)
        ' Saturated steam at 100 psig: 337.9 deg F, 0.258 lb/ft^3.
        Dim steam As clsProcessCondition = Condition(0, "deg F", 100, "psi")
        ' Temperature comes from the pressure, so the 0 passed to Condition is overwritten.
        CalcSteamTempFromPressure(steam)
        SteamCalculation_Density(steam)
        SteamCalculation_Viscosity(steam)
        ' With 0 decimals both sides round to 338, so this only checks the whole degree.
        Assert.Equal(337.9, steam.TemperatureValue, 0)
        Assert.InRange(steam.DensityValue, 0.25, 0.27)
        Assert.InRange(steam.ViscosityValue, 0.014, 0.016)
        ' The range is centred on 114.7, which is 100 psig plus 14.696.
        CalculateSteamPressureFromTemperature(steam)
        Assert.InRange(steam.PressureValue, 113.7, 115.7)
    End Sub

    <Fact>
    Public Sub VelocityAndReynoldsNumber()
        Dim c As clsProcessCondition = Condition(60, "deg F", 0, "psi")
        c.FlowRateValue = 50 : c.FlowRateUnit = "gal" : c.FlowRateTime = "min"
        c.DensityValue = 62.37 : c.DensityUnit = "lb/ft^3"
        c.ViscosityValue = 1.12 : c.ViscosityUnit = "cP"
        ' A fresh global application, so nothing set by an earlier test is in place.
        cApplication = New clsApplicationInfo
        Dim pipe As New clsPipeData
        pipe.PipeInsideDiameter = 2.067 : pipe.ApplicationPipeUnits = "in"
        FluidCalculation_Velocity(pipe, c)
        Dim dblRe As Double = CalculateReynoldsNumber(pipe, c)
        ' 50 gal/min in a 2.067 in bore is about 4.78 ft/sec; Re = 62.37 × 4.78 × 0.1723 ft /
        ' 0.000753 lb/(ft·sec) gives about 68,200.
        Assert.InRange(dblRe, 67000, 69000)
        ' Inverting the Reynolds number must give back the same velocity.
        Assert.Equal(4.78, CalcVelocityFromRe(dblRe, 2.067, c), 2)
    End Sub

    ' A 2-inch inline meter (1.939 in bore) for water, its flows given in gal/min.
    Private Shared Function SizeTwoInchMeter(ByVal dblMin As Double, ByVal dblNom As Double, ByVal dblMax As Double) As clsSizedMeters
        cApplication = New clsApplicationInfo
        cApplication.ApplicationFluidType = "Water"
        cApplication.cPipeData.PipeInsideDiameter = 2.067 : cApplication.cPipeData.ApplicationPipeUnits = "in"
        Dim i As Integer = 0
        ' Index i picks the min, nominal and max flow for the matching condition in this order.
        For Each c As clsProcessCondition In New clsProcessCondition() {cApplication.cProcessCondMin, cApplication.cProcessCondNom, cApplication.cProcessCondMax}
            c.FlowRateValue = New Double() {dblMin, dblNom, dblMax}(i) : c.FlowRateUnit = "gal" : c.FlowRateTime = "min"
            c.TemperatureValue = 70 : c.TemperatureUnit = "deg F"
            c.PressureValue = 50 : c.PressureUnit = "psi" : c.PressureGuageAbsolute = "G"
            WaterCalculation_Density(c)
            WaterCalculation_Viscosity(c)
            i += 1
        Next
        Dim meter As New clsSizedMeters("MODEL_M22")
        meter.cMeterM22.MeterSizeName = "2-inch"
        meter.cMeterM22.MeterInsideDiameter = 1.939 : meter.cMeterM22.MeterInsideDiameterUnit = "in"
        ' DoSizing works on the global colSizedMeters; with this one meter in it, the results are
        ' read off the returned object.
        colSizedMeters = New Collection
        colSizedMeters.Add(meter)
        DoSizing()
        Return meter
    End Function

    ' Within the meter's limits the sizing is good; past them it warns and is less suitable.
    <Fact>
    Public Sub SizingRatesTheMeterAgainstItsLimits()
        Dim meter As clsSizedMeters = SizeTwoInchMeter(20, 80, 200)
        Assert.Equal("Good", meter.ApplicationWarning)
        ' 200 gal/min is 0.4456 ft^3/sec through the 1.939 in bore (0.02051 ft^2), about 21.7
        ' ft/sec, so the velocity is taken in the meter, not the pipe.
        Assert.InRange(meter.MaximumVelocity, 21.6, 21.8)
        Assert.True(meter.MeterMinimumFlow < 20 AndAlso meter.MeterMaximumFlow > 200)
        Assert.Equal("", meter.MaxVelocityWarning)
        ' 1 gal/min is about 0.11 ft/sec and 400 gal/min about 43.5 ft/sec, past both velocity
        ' limits.
        meter = SizeTwoInchMeter(1, 200, 400)
        Assert.Equal("Velocity above meter maximum", meter.MaxVelocityWarning)
        Assert.Equal("Velocity below meter minimum", meter.MinVelocityWarning)
        Assert.Equal("Below minimum Reynolds value", meter.MinReyWarning)
        Assert.Equal("Less Suitable", meter.ApplicationWarning)
        Assert.True(meter.AppWarning)
    End Sub

    <Fact>
    Public Sub VtaFileRoundTrip()
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "roundtrip.vta")
        cCustomer = New clsCustomer
        cCustomer.CompanyName = "Acme Water" : cCustomer.City = "Springfield"
        DatabaseTests.NewWaterApplication()
        cApplication.cPipeData.DIN_Number = "0"
        Dim meter As New clsSpecifiedMeter
        meter.TagNumber = "FT-4" : meter.MeterSizeName = "2-inch" : meter.InsideDiameter = 1.939
        meter.PrintInfo = True : meter.SpecialNotes = "Spare"
        meter.SelectedAccessories.Tables(0).Rows.Add("2", "RD", "Remote display")
        colSpecifiedMeters = New Collection
        colSpecifiedMeters.Add(meter)
        StoreApplicationData(sFile)
        ' Globals are cleared so the asserts below pass only on values read from the file.
        cCustomer = New clsCustomer
        cApplication = New clsApplicationInfo
        colSpecifiedMeters = Nothing
        LoadApplicationData(sFile)
        Assert.Equal("Acme Water", cCustomer.CompanyName)
        ' The name and max flow are set nowhere in this test, so they come from
        ' NewWaterApplication through the file.
        Assert.Equal("Cooling water", cApplication.ApplicationName)
        Assert.Equal(100.0, cApplication.cProcessCondMax.FlowRateValue)
        Assert.Equal("gal", cApplication.cProcessCondMax.FlowRateUnit)
        Dim back As clsSpecifiedMeter = colSpecifiedMeters(1)
        ' Notes are trimmed before comparing, so padding from the file doesn't count.
        Assert.Equal(New Object() {"FT-4", 1.939, True, "Spare"}, New Object() {back.TagNumber, back.InsideDiameter, back.PrintInfo, back.SpecialNotes.Trim})
        Assert.Equal("RD", back.SelectedAccessories.Tables(0).Rows(0)("OrderCode"))
    End Sub

    ' A file that is not a .vta (its line holds no numbers) is refused as in the wrong format.
    <Fact>
    Public Sub PlainTextFileIsRefusedAsWrongFormat()
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "plain.vta")
        File.WriteAllText(sFile, "Notes" & vbCrLf)
        ' Decrypting a plain line must finish within 5 seconds rather than hang.
        Assert.True(Task.Run(Function() New clsEncription().DecriptString("Notes")).Wait(5000))
        ' The box answerer clicks OK on the error box so LoadApplicationData returns.
        Using boxes As New BoxAnswerer
            LoadApplicationData(sFile)
            Assert.Equal(New String() {"Wrong Format"}, boxes.Titles)
        End Using
    End Sub

End Class
