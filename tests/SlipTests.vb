' Slips that gave wrong results in the main window's jobs and in the Specify Meter window.
Public Class SlipTests
    Implements IDisposable

    ' Message boxes are answered and a database list is answered with its first row, so that no
    ' path blocks the run.
    Private ReadOnly boxes As New BoxAnswerer(actOther:=Sub(fm) If TypeOf fm Is frmDataBaseOpen Then CType(fm, frmDataBaseOpen).btnOpen.PerformClick())

    Public Sub New()
        ProgramFolder.Prepare()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        boxes.Dispose()
    End Sub

    ' Water at 70 deg F is about 0.98 cP, 0.0098 P.
    <Fact>
    Public Sub ViscosityShowsInTheOutputUnit()
        Dim f As frmApplication = MainWindowTests.WaterApplication()
        Try
            cDefaults.OutputViscosity = "P"
            f.UpdateCalculatedData()
            Assert.InRange(CDbl(f.lblViscosityNom.Text), 0.0095, 0.0105)
        Finally
            cDefaults.OutputViscosity = "cP"
            MainWindowTests.CloseMainWindow(f)
        End Try
    End Sub

    ' 100 deg C at 100 psig is below saturation (about 170 deg C): the temperature is corrected,
    ' and the density is the one at the corrected temperature, as a second update computes it.
    <Fact>
    Public Sub SuperheatedSteamCorrectedInDegreesC()
        Dim f As frmApplication = MainWindowTests.NewMainWindow()
        Try
            f.cboFluid.Text = "Superheated"
            f.cboTemperatureUnits.Text = "deg C"
            f.txtFlowRateNom.Text = "50" : f.txtTemperatureNom.Text = "100" : f.txtPressureNom.Text = "100"
            f.UpdateCalculatedData()
            Assert.InRange(CDbl(f.txtTemperatureNom.Text), 169, 171)
            Dim dblDensity As Double = CDbl(f.lblDensityNom.Text)
            f.UpdateCalculatedData()
            Assert.InRange(dblDensity, CDbl(f.lblDensityNom.Text) * 0.99, CDbl(f.lblDensityNom.Text) * 1.01)
        Finally
            MainWindowTests.CloseMainWindow(f)
        End Try
    End Sub

    ' The user fluid's properties load by fluid type, whatever the title, each type through its
    ' own table's adapter: an Ammonia application titled "Other Liquid" loads, and a Glycerin
    ' application is then stored.
    <Fact>
    Public Sub StoredUserGasLoadsWithItsProperties()
        Dim f As frmApplication = MainWindowTests.WaterApplication()
        Try
            f.cboFluidType.Text = "Other Gas"
            f.cboFluid.Text = "Ammonia"
            cApplication.ApplicationName = "Other Liquid" : cApplication.ApplicationIndex = "0"
            cCustomer.CustomerIndex = "0" : cCustomer.CompanyName = " "
            f.StoreToDatabase()
            f.cboFluidType.Text = "Water"
            f.LoadApplicationFromDatabase()
            Assert.Equal("Ammonia", f.cboFluid.Text)
            Assert.InRange(CDbl(f.lblDensityNom.Text), 0.22, 0.23)
            f.cboFluidType.Text = "Other Liquid"
            f.cboFluid.Text = "Glycerin" : bApplicationChangesMade = True
            f.StoreToDatabase()
            Assert.False(f.btnDatabaseStore.Enabled)
        Finally
            MainWindowTests.CloseMainWindow(f)
        End Try
    End Sub

    ' Schedule 80 in a 2-inch pipe: 1.939 in, so 50 gal/min runs at 4.78 * (2.067 / 1.939)^2 ft/s.
    ' The Other pipe's first sizes, 28.5 in inside and a 0.5 in wall, make 29.5 in outside, as the
    ' boxes' own checks make it (the box is emptied first, and no error is shown).
    <Fact>
    Public Sub PipeChoicesShowTheirOwnSizes()
        Dim f As frmApplication = MainWindowTests.WaterApplication()
        Try
            f.cboPipeSchedule.Text = "80"
            Assert.Equal("1.939", f.txtInsideDiameter.Text)
            Assert.InRange(CDbl(f.lblPipeVelocityNom.Text), 5.42, 5.45)
            f.txtOtherOutsideDia.Text = ""
            f.cboTypeOfPipe.Text = "Other"
            Assert.Equal("29.5", f.txtOtherOutsideDia.Text)
            Assert.Empty(boxes.Titles)
        Finally
            MainWindowTests.CloseMainWindow(f)
        End Try
    End Sub

    ' The tool bar's Database Load, as the Database Load button, starts the loaded application
    ' without the meters of the one before.
    <Fact>
    Public Sub ToolBarDatabaseLoadDropsThePreviousMeters()
        Dim f As frmApplication = MainWindowTests.WaterApplication()
        Try
            cApplication.ApplicationIndex = "0" : cCustomer.CustomerIndex = "0" : cCustomer.CompanyName = " "
            colSpecifiedMeters = Nothing
            f.StoreToDatabase()
            colSpecifiedMeters = New Collection
            colSpecifiedMeters.Add(New clsSpecifiedMeter)
            MainWindowTests.ClickToolBar(f, f.tbDatabaseLoad)
            Assert.True(colSpecifiedMeters Is Nothing OrElse colSpecifiedMeters.Count = 0)
        Finally
            MainWindowTests.CloseMainWindow(f)
        End Try
    End Sub
End Class
