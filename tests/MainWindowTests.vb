' The main window as Sub Main makes it (New frmApplication), on the shipped databases.
Public Class MainWindowTests
    Implements IDisposable

    ' Message boxes that a path shows are answered, and counted, so that a failing job can't block the run.
    Private ReadOnly boxes As New BoxAnswerer

    Public Sub Dispose() Implements IDisposable.Dispose
        boxes.Dispose()
    End Sub

    Friend Shared Function NewMainWindow() As frmApplication
        ProgramFolder.Prepare()
        Dim f As New frmApplication
        f.Show()
        Return f
    End Function

    Friend Shared Sub CloseMainWindow(ByVal f As frmApplication)
        bApplicationChangesMade = False
        f.Dispose()
    End Sub

    ' Water in a 2-inch schedule 40 pipe: 10/50/100 gal/min, 60/70/80 deg F, 50/60/70 psi g. The
    ' boxes' Validating handlers end in UpdateCalculatedData.
    Friend Shared Function WaterApplication() As frmApplication
        Dim f As frmApplication = NewMainWindow()
        f.cboFluidType.Text = "Water"
        f.cboPipeOD.Text = "2"
        f.cboPipeSchedule.Text = "40"
        f.txtFlowRateMin.Text = "10" : f.txtFlowRateNom.Text = "50" : f.txtFlowRateMax.Text = "100"
        f.txtTemperatureMin.Text = "60" : f.txtTemperatureNom.Text = "70" : f.txtTemperatureMax.Text = "80"
        f.txtPressureMin.Text = "50" : f.txtPressureNom.Text = "60" : f.txtPressureMax.Text = "70"
        f.UpdateCalculatedData()
        Return f
    End Function

    <Fact>
    Public Sub StartFillsCombosFromTheDatabase()
        Dim f As frmApplication = NewMainWindow()
        Try
            Assert.Equal("Steam", f.cboFluidType.Text)
            Assert.Equal("Saturated Pressure", f.cboFluid.Text)
            Assert.Equal("ANSI Pipe", f.cboTypeOfPipe.Text)
            Assert.Contains("2", f.cboPipeOD.Items.Cast(Of Object).Select(Function(o) o.ToString))
            Assert.Equal("0.622", f.txtInsideDiameter.Text)
            Assert.Equal("gal", f.cboFlowRateUnit.Text)
            Assert.Equal("deg F", f.cboTemperatureUnits.Text)
            Assert.Equal("lb/ft^3", f.lblDensityUnits.Text)
            Assert.False(bApplicationChangesMade)
        Finally
            CloseMainWindow(f)
        End Try
        Assert.Equal(0, boxes.Titles.Count)
    End Sub

    <Fact>
    Public Sub WaterApplicationShowsDensityViscosityAndVelocity()
        Dim f As frmApplication = WaterApplication()
        Try
            Assert.InRange(CDbl(f.lblDensityNom.Text), 62.2, 62.4)
            Assert.InRange(CDbl(f.lblViscosityNom.Text), 0.95, 1.05)
            ' 50 gal/min through 2.067 in: 0.1114 ft^3/s over 0.02330 ft^2.
            Assert.InRange(CDbl(f.lblPipeVelocityNom.Text), 4.77, 4.79)
            Assert.True(f.btnSizeMeters.Enabled)
        Finally
            CloseMainWindow(f)
        End Try
        Assert.Equal(0, boxes.Titles.Count)
    End Sub

    <Fact>
    Public Sub SizeMetersFillsTheSizedMetersGrid()
        Dim f As frmApplication = WaterApplication()
        Try
            f.btnSizeMeters.PerformClick()
            Assert.Equal(0, boxes.Titles.Count)
            Assert.True(f.gbSizedMeters.Visible)
            Assert.Equal("Application", f.btnAddEditFluid.Text)
            Assert.True(colSizedMeters.Count > 0)
            Assert.Equal(colSizedMeters.Count + 1, f.fgSizedMeters.Cols)
        Finally
            CloseMainWindow(f)
        End Try
    End Sub

    <Fact>
    Public Sub SizeMetersRefusesATemperatureAbove750F()
        Dim f As frmApplication = WaterApplication()
        Try
            f.txtTemperatureMax.Text = "751"
            bApplicationChangesMade = True
            f.btnSizeMeters.PerformClick()
            Application.DoEvents()
            Assert.Equal(1, boxes.Titles.Count)
            Assert.False(f.gbSizedMeters.Visible)
        Finally
            CloseMainWindow(f)
        End Try
    End Sub

    <Fact>
    Public Sub ClearPressureEmptiesOnlyThePressureBoxes()
        Dim f As frmApplication = WaterApplication()
        Try
            f.btnClearPressure.PerformClick()
            Assert.Equal("", f.txtPressureMin.Text & f.txtPressureNom.Text & f.txtPressureMax.Text)
            Assert.Equal("50", f.txtFlowRateNom.Text)
        Finally
            CloseMainWindow(f)
        End Try
    End Sub

    ' In its start state, with empty process boxes: the close box asks to save, as Exit does, and ends the window.
    <Fact>
    Public Sub CloseAsksToSaveAndEndsTheWindow()
        Dim f As frmApplication = NewMainWindow()
        Try
            f.txtFlowRateMin.Text = "10"
            f.Close()
            Assert.Equal({"Save Application"}, boxes.Titles)
            Assert.True(f.IsDisposed)
        Finally
            CloseMainWindow(f)
        End Try
    End Sub

    ' CheckStartup reads the first argument of the process's own command line, which a test can't
    ' set; this runs what it does with that path.
    <Fact>
    Public Sub VtaFileOpensInTheMainWindow()
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "main window " & Guid.NewGuid.ToString & ".vta")
        Dim f As frmApplication = WaterApplication()
        StoreApplicationData(sFile)
        CloseMainWindow(f)
        f = NewMainWindow()
        Try
            LoadApplicationData(sFile)
            f.UpdateFormWithApp()
            f.UpdateCalculatedData()
            Assert.Equal("Water", f.cboFluidType.Text)
            Assert.Equal("2", f.cboPipeOD.Text)
            Assert.Equal("100", f.txtFlowRateMax.Text)
            Assert.InRange(CDbl(f.lblPipeVelocityNom.Text), 4.77, 4.79)
        Finally
            CloseMainWindow(f)
            File.Delete(sFile)
        End Try
        Assert.Equal(0, boxes.Titles.Count)
    End Sub

End Class
