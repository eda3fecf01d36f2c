''' <summary>
''' Drives the user-fluid dialogs by filling their boxes and clicking OK, Cancel or the close box,
''' then reads back what was stored through the program's setup and calculation routines. The
''' constructor runs before each test, reloading the reference data and making a frmOptions whose
''' units connection and adapter serve every lookup and RowCount. Refusal checks compare row counts
''' taken before and after, and message boxes raised on the way are answered by BoxAnswerer so no
''' test waits on one.
''' </summary>
Public Class FluidDialogTests

    ' Fresh databases and the unit tables the program loads at start; a connection and adapter on
    ' DCsizing, as the fluid list has.
    Private ReadOnly f As frmOptions

    Public Sub New()
        DatabaseTests.LoadReferenceData()
        f = New frmOptions
    End Sub

    ''' <summary>
    ''' A fresh DataSet on each call makes Tables(0) the table just read; an empty table gives 0.
    ''' </summary>
    Private Function RowCount(ByVal sTable As String) As Integer
        Dim ds As New DataSet
        GetAllDatabaseTableInfo(f.OleDbConUnits, f.OleDbDaUnits, ds, sTable)
        Return ds.Tables(0).Rows.Count
    End Function

    <Fact>
    Public Sub AddedGasGivesItsDensityAndViscosity()
        Dim fGas As New frmOtherGas
        fGas.Show()
        fGas.txtName.Text = "Test Gas"
        fGas.txtSpecificGravity.Text = "2"
        fGas.txtCompressibility.Text = "0.5"
        fGas.txtViscosity.Text = "0.02"
        fGas.cboViscosityUnit.Text = "P"
        fGas.btnOK.PerformClick()
        ' The button's own DialogResult marks an accepted entry; the refusal test expects it not
        ' to be OK.
        Assert.Equal(DialogResult.OK, fGas.btnOK.DialogResult)

        SetupOtherGasProperties(f.OleDbConUnits, f.OleDbDaUnits, "Test Gas")
        Dim cCondition As New clsProcessCondition
        cCondition.PressureValue = 2
        cCondition.PressureUnit = "atm(std)"
        cCondition.PressureGuageAbsolute = "A"
        cCondition.TemperatureValue = 0
        cCondition.TemperatureUnit = "deg C"
        IdealGasCalculation_Density(cCondition)
        IdealGasCalculation_Viscosity(cCondition)
        ' Specific gravity 2 over compressibility 0.5 gives 4, times 0.0807223, times the 2 atm
        ' absolute: 0.6457784, checked to six decimals.
        Assert.Equal(2 / 0.5 * 0.0807223 * 2, cCondition.DensityValue, 6)
        ' The 0.02 P entered comes back as 2.0, the same viscosity in centipoise.
        Assert.Equal(2.0, cCondition.ViscosityValue, 6)
    End Sub

    <Fact>
    Public Sub AddedLiquidGivesItsDensityAndViscosity()
        Dim fLiquid As New frmOtherLiquid
        fLiquid.Show()
        fLiquid.txtName.Text = "Test Oil"
        fLiquid.txtDensity.Text = "850"
        fLiquid.cboDensityUnit.Text = "kg/m^3"
        fLiquid.txtViscosity.Text = "5"
        fLiquid.btnOK.PerformClick()
        Assert.Equal(DialogResult.OK, fLiquid.btnOK.DialogResult)

        SetupOtherLiquidProperties(f.OleDbConUnits, f.OleDbDaUnits, "Test Oil")
        Dim cCondition As New clsProcessCondition
        OtherLiquidCalculation_Density(cCondition)
        OtherLiquidCalculation_Viscosity(cCondition)
        ' 850 kg/m^3 is 53.064 lb/ft^3; no temperature or pressure was set on the condition.
        Assert.Equal(53.064, ConvertDensityTo("lb/ft^3", cCondition), 3)
        Assert.Equal(5.0, cCondition.ViscosityValue)
        Assert.Equal("cP", cCondition.ViscosityUnit)
    End Sub

    <Fact>
    Public Sub EmptyNameOrNonNumericPropertyIsRefused()
        Dim nGases As Integer = RowCount("othergas")
        Dim nLiquids As Integer = RowCount("otherliquid")
        Dim fGas As New frmOtherGas
        Dim fLiquid As New frmOtherLiquid
        fGas.Show()
        ' The gas dialog gets numbers but no name; the liquid gets a name but a density that is
        ' not a number.
        fGas.txtSpecificGravity.Text = "1"
        fGas.txtCompressibility.Text = "1"
        fGas.txtViscosity.Text = "1"
        fLiquid.Show()
        fLiquid.txtName.Text = "Bad Oil"
        fLiquid.txtDensity.Text = "heavy"
        fLiquid.txtViscosity.Text = "1"
        Using New BoxAnswerer
            fGas.btnOK.PerformClick()
            fLiquid.btnOK.PerformClick()
            fGas.Dispose()
            fLiquid.Dispose()
        End Using

        Assert.NotEqual(DialogResult.OK, fGas.btnOK.DialogResult)
        Assert.NotEqual(DialogResult.OK, fLiquid.btnOK.DialogResult)
        Assert.Equal(Drawing.Color.Yellow, fLiquid.txtDensity.BackColor)
        ' Row counts match those taken before, so neither refused entry was stored.
        Assert.Equal(nGases, RowCount("othergas"))
        Assert.Equal(nLiquids, RowCount("otherliquid"))
    End Sub

    ' Cancel, and the close box (Close), close an untouched dialog without a message.
    <Fact>
    Public Sub CancelOrCloseEndsAnUntouchedDialog()
        Dim fGas As New frmOtherGas
        Dim fLiquid As New frmLiquifiedGas
        fGas.Show()
        fLiquid.Show()
        Using boxes As New BoxAnswerer
            fGas.btnCancel.PerformClick()
            fLiquid.Close()
            ' Checked inside the Using, before the answerer is disposed.
            Assert.Empty(boxes.Titles)
        End Using
        Assert.True(fGas.IsDisposed And fLiquid.IsDisposed)
    End Sub

End Class
