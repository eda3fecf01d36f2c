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

    ' Water in a 2-inch schedule 40 pipe (or the first size of another pipe type): 10/50/100 gal/min,
    ' 60/70/80 deg F, 50/60/70 psi g. The boxes' Validating handlers end in UpdateCalculatedData.
    Friend Shared Function WaterApplication(Optional ByVal sPipe As String = "ANSI Pipe") As frmApplication
        Dim f As frmApplication = NewMainWindow()
        f.cboFluidType.Text = "Water"
        f.cboPipeOD.Text = "2"
        f.cboPipeSchedule.Text = "40"
        f.cboTypeOfPipe.Text = sPipe
        f.txtFlowRateMin.Text = "10" : f.txtFlowRateNom.Text = "50" : f.txtFlowRateMax.Text = "100"
        f.txtTemperatureMin.Text = "60" : f.txtTemperatureNom.Text = "70" : f.txtTemperatureMax.Text = "80"
        f.txtPressureMin.Text = "50" : f.txtPressureNom.Text = "60" : f.txtPressureMax.Text = "70"
        f.UpdateCalculatedData()
        Return f
    End Function

    ' A click on a tool bar button, as Mono's window system hands it to the tool bar.
    Friend Shared Sub ClickToolBar(ByVal f As frmApplication, ByVal button As ToolBarButton)
        Dim wndProc As MethodInfo = GetType(ToolBar).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each iMessage As Integer In New Integer() {&H201, &H202}
            wndProc.Invoke(f.ToolBar1, {Message.Create(f.ToolBar1.Handle, iMessage, New IntPtr(1), New IntPtr((button.Rectangle.Top + 4) << 16 Or (button.Rectangle.Left + 4)))})
        Next
    End Sub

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

    ' The insertion meter and three inline sizes, each column as wide as its widest text
    ' (EnterGridData measures the texts with a label, ResizeGridCells hands the widest to FormatString).
    <Fact>
    Public Sub SizeMetersFillsTheSizedMetersGrid()
        Dim f As frmApplication = WaterApplication()
        Try
            f.btnSizeMeters.PerformClick()
            Assert.Equal(0, boxes.Titles.Count)
            Assert.True(f.gbSizedMeters.Visible)
            Assert.Equal("Application", f.btnAddEditFluid.Text)
            Assert.Equal(colSizedMeters.Count + 1, f.fgSizedMeters.Cols)
            Dim sSizes As New List(Of String)
            With f.fgSizedMeters
                For c As Integer = 1 To .Cols - 1
                    .Col = c : .Row = 1
                    sSizes.Add(.Text)
                    .Row = 4
                    Assert.True(.ColWidth(c) \ 15 >= TextRenderer.MeasureText(.Text, .Font).Width, .Text)
                Next
            End With
            Assert.Equal(New String() {"2", "1.5-inch", "2-inch", "3-inch"}, sSizes.ToArray)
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

    ' Sub Main opens the .vta named on the command line, as the program's own process: the file's
    ' meter brings up a Specify Meter window (one more on the display than the tests' own).
    <Fact>
    Public Sub StartOpensTheVtaNamedOnTheCommandLine()
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "start " & Guid.NewGuid.ToString & ".vta")
        Dim specifyWindows As Func(Of Integer) = Function() Regex.Matches(DisplayWindows(), """Specify").Count
        SpecifyMeterTests.Specify(2, Sub(s) StoreApplicationData(sFile))
        Dim nBefore As Integer = specifyWindows()
        Dim program As Process = Process.Start("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VortexSizer.exe") & """ """ & sFile & """")
        Try
            For i As Integer = 1 To 60
                Threading.Thread.Sleep(500)
                If specifyWindows() > nBefore Then Exit For
            Next
            Assert.True(specifyWindows() > nBefore)
        Finally
            program.Kill()
            File.Delete(sFile)
        End Try
    End Sub

    ' A .vta named on the command line that is not in the file's format: its box, answered after
    ' the splash timer's first tick, gives way to the main window (under Mono the tick hung the box).
    <Fact>
    Public Sub StartAnswersTheWrongFormatBoxAfterTheSplashTick()
        Dim sFile As String = Path.GetTempFileName()
        File.WriteAllText(sFile, "not an application")
        Dim program As Process = Process.Start("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VortexSizer.exe") & """ """ & sFile & """")
        Try
            For i As Integer = 1 To 60
                Threading.Thread.Sleep(500)
                If DisplayWindows().Contains("""Wrong Format""") Then Exit For
            Next
            Threading.Thread.Sleep(4000)
            Process.Start("sh", "-c ""xdotool windowfocus $(xdotool search --name 'Wrong Format') key Return""").WaitForExit()
            For i As Integer = 1 To 20
                Threading.Thread.Sleep(500)
                If DisplayWindows().Contains("""Vortex Meter Application""") Then Exit For
            Next
            Assert.Contains("""Vortex Meter Application""", DisplayWindows())
        Finally
            program.Kill()
            File.Delete(sFile)
        End Try
    End Sub

    ' The names of the windows on the display.
    Private Shared Function DisplayWindows() As String
        Return Process.Start(New ProcessStartInfo("xwininfo", "-root -children") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd()
    End Function

    ' A DIN and an Other pipe are saved to a .vta, and open back with their own pipe.
    <Fact>
    Public Sub DinAndOtherPipesSaveAndOpenBack()
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "pipes " & Guid.NewGuid.ToString & ".vta")
        For Each sPipe As String In New String() {"DIN Pipe", "Other"}
            Dim f As frmApplication = WaterApplication(sPipe)
            Dim sSize As String = f.cboDIN_Number.Text & f.txtOtherOutsideDia.Text
            StoreApplicationData(sFile)
            CloseMainWindow(f)
            f = NewMainWindow()
            Try
                LoadApplicationData(sFile)
                f.UpdateFormWithApp()
                Assert.Equal(sPipe, f.cboTypeOfPipe.Text)
                Assert.Equal(sSize, f.cboDIN_Number.Text & f.txtOtherOutsideDia.Text)
            Finally
                CloseMainWindow(f)
                File.Delete(sFile)
            End Try
        Next
    End Sub

    ' A liquid added from the menu and a gas added from the tool bar, while their type is chosen,
    ' are listed and chosen, with their density computed.
    <Fact>
    Public Sub AddedFluidIsListedAndChosen()
        Dim f As frmApplication = WaterApplication()
        Dim fill As Action(Of Form) = Sub(fm)
                                          If TypeOf fm Is frmOtherLiquid Then
                                              CType(fm, frmOtherLiquid).txtName.Text = "Test Oil" : CType(fm, frmOtherLiquid).txtDensity.Text = "53"
                                              CType(fm, frmOtherLiquid).txtViscosity.Text = "5" : CType(fm, frmOtherLiquid).btnOK.PerformClick()
                                          ElseIf TypeOf fm Is frmOtherGas Then
                                              CType(fm, frmOtherGas).txtName.Text = "Test Gas" : CType(fm, frmOtherGas).txtSpecificGravity.Text = "2"
                                              CType(fm, frmOtherGas).txtCompressibility.Text = "1" : CType(fm, frmOtherGas).txtViscosity.Text = "0.02"
                                              CType(fm, frmOtherGas).btnOK.PerformClick()
                                          End If
                                      End Sub
        Try
            Using New BoxAnswerer(actOther:=fill)
                f.cboFluidType.Text = "Other Liquid"
                f.mnuAddOtherLiquid.PerformClick()
                Assert.Equal("Test Oil", f.cboFluid.Text)
                Assert.InRange(CDbl(f.lblDensityNom.Text), 52.9, 53.1)
                f.cboFluidType.Text = "Other Gas"
                ClickToolBar(f, f.tbAddFluid)
                Assert.Equal("Test Gas", f.cboFluid.Text)
            End Using
        Finally
            CloseMainWindow(f)
        End Try
    End Sub

    ' The tool bar's gas dialog cancelled, with another listed gas's name typed in it, keeps the gas chosen.
    <Fact>
    Public Sub CancelledToolBarFluidKeepsTheChosenFluid()
        Dim f As frmApplication = WaterApplication()
        Try
            f.cboFluidType.Text = "Other Gas"
            Assert.Equal("Ammonia", f.cboFluid.Text)
            Using New BoxAnswerer(actOther:=Sub(fm)
                                                If TypeOf fm Is frmOtherGas Then CType(fm, frmOtherGas).txtName.Text = "Propane" : CType(fm, frmOtherGas).btnCancel.PerformClick()
                                            End Sub)
                ClickToolBar(f, f.tbAddFluid)
            End Using
            Assert.Equal("Ammonia", f.cboFluid.Text)
        Finally
            CloseMainWindow(f)
        End Try
    End Sub

    ' With Other Gas chosen and its table emptied meanwhile (by another copy of the program),
    ' Add/Edit Fluid cancelled asks for a first gas: that gas alone is listed and chosen.
    <Fact>
    Public Sub FirstGasAddedToAnEmptyTableIsChosen()
        Dim f As frmApplication = WaterApplication()
        Dim fCancelled As Form = Nothing
        Try
            f.cboFluidType.Text = "Other Gas"
            f.OleDbConFluid.Open()
            Dim cmd As Object = f.OleDbConFluid.CreateCommand()
            cmd.CommandText = "DELETE FROM othergas"
            cmd.ExecuteNonQuery()
            f.OleDbConFluid.Close()
            Using New BoxAnswerer(actOther:=Sub(fm)
                                                If Not TypeOf fm Is frmOtherGas OrElse fm Is fCancelled Then Return
                                                If fCancelled Is Nothing Then
                                                    fCancelled = fm : CType(fm, frmOtherGas).btnCancel.PerformClick()
                                                Else
                                                    CType(fm, frmOtherGas).txtName.Text = "First Gas" : CType(fm, frmOtherGas).txtSpecificGravity.Text = "2"
                                                    CType(fm, frmOtherGas).txtCompressibility.Text = "1" : CType(fm, frmOtherGas).txtViscosity.Text = "0.02"
                                                    CType(fm, frmOtherGas).btnOK.PerformClick()
                                                End If
                                            End Sub)
                f.btnAddEditFluid.PerformClick()
            End Using
            Assert.Equal({"First Gas"}, f.cboFluid.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray)
            Assert.Equal("First Gas", f.cboFluid.Text)
        Finally
            CloseMainWindow(f)
        End Try
    End Sub

    ' Deleting gases while Other Liquid is chosen leaves the liquids listed.
    <Fact>
    Public Sub DeleteGasLeavesTheLiquidList()
        Dim f As frmApplication = WaterApplication()
        Try
            f.cboFluidType.Text = "Other Liquid"
            Using New BoxAnswerer(actOther:=Sub(fm) If TypeOf fm Is frmDataBaseOpen Then CType(fm, frmDataBaseOpen).btnCancel.PerformClick())
                f.mnuDeleteUserGas.PerformClick()
            End Using
            Assert.Contains("Glycerin", f.cboFluid.Items.Cast(Of Object).Select(Function(o) o.ToString))
        Finally
            CloseMainWindow(f)
        End Try
    End Sub

    ' Water chosen after another fluid (a click marks the change) shows water's own density.
    <Fact>
    Public Sub ChoosingWaterShowsWatersOwnValues()
        Dim f As frmApplication = WaterApplication()
        Try
            f.cboFluidType.Text = "Other Liquid"
            bApplicationChangesMade = True
            f.cboFluidType.Text = "Water"
            Assert.InRange(CDbl(f.lblDensityNom.Text), 62.2, 62.4)
            Assert.Equal("Water", cApplication.ApplicationFluidType)
        Finally
            CloseMainWindow(f)
        End Try
    End Sub

    ' The Other pipe's inside diameter is at least 0.5 inch, in the pipe's unit: 0.25 m passes,
    ' 5 mm is refused.
    <Fact>
    Public Sub OtherPipeInsideDiameterLimitIsHalfAnInch()
        Dim f As frmApplication = WaterApplication("Other")
        Dim validate As MethodInfo = GetType(Control).GetMethod("OnValidating", BindingFlags.NonPublic Or BindingFlags.Instance)
        Try
            f.cboPipeUnit.Text = "m"
            f.txtOtherInsideDiameter.Text = "0.25"
            validate.Invoke(f.txtOtherInsideDiameter, {New System.ComponentModel.CancelEventArgs})
            Assert.Equal(0, boxes.Titles.Count)
            f.cboPipeUnit.Text = "mm"
            f.txtOtherInsideDiameter.Text = "5"
            validate.Invoke(f.txtOtherInsideDiameter, {New System.ComponentModel.CancelEventArgs})
            Assert.Equal(New String() {"Value Entry Error"}, boxes.Titles)
        Finally
            CloseMainWindow(f)
        End Try
    End Sub

    ' The tool bar's Cut and Paste act on the box the user was in.
    <Fact>
    Public Sub ToolBarCutAndPasteActOnTheTextBox()
        Dim f As frmApplication = WaterApplication()
        Try
            f.txtFlowRateNom.Focus()
            f.txtFlowRateNom.SelectAll()
            ClickToolBar(f, f.tbCut)
            Assert.Equal("", f.txtFlowRateNom.Text)
            ClickToolBar(f, f.tbPaste)
            Assert.Equal("50", f.txtFlowRateNom.Text)
        Finally
            CloseMainWindow(f)
        End Try
    End Sub

End Class
