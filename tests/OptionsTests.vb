''' <summary>
''' Drives the Tools &gt; Options form: each test rebuilds the start state with OpenOptions, edits
''' boxes, presses OK, Cancel, Apply or a defaults button, and checks the shared cDefaults and
''' cApplication. StoredDefaults then reads the defaults table afresh, so each check can tell what
''' was stored from what is only held in memory.
''' </summary>
Public Class OptionsTests

    ' The state the program starts with (fresh databases, the unit tables, cDefaults from the
    ' defaults table, an application); then Tools > Options shows the form.
    Private Shared Function OpenOptions() As frmOptions
        DatabaseTests.LoadReferenceData()
        cApplication = New clsApplicationInfo
        OpenOptions = New frmOptions
        OpenOptions.Show()
    End Function

    ''' <summary>
    ''' A second form is made only for its defaults connection and adapter and then disposed, so the
    ''' values come from the table rather than from cDefaults.
    ''' </summary>
    Private Shared Function StoredDefaults() As clsDefaults
        Dim f As New frmOptions
        StoredDefaults = New clsDefaults
        StoredDefaults.InitializeDefaults(f.OleDbConDefaults, f.OleDbDaDefaults)
        f.Dispose()
    End Function

    <Fact>
    Public Sub OkAppliesAndStoresUnitAndReferenceCondition()
        Dim f As frmOptions = OpenOptions()
        f.cboDensity.Text = "kg/m^3"
        f.txtStandardTemperature.Text = "15"
        f.cboStandardTemperature.Text = "deg C"
        f.btnOK.PerformClick()

        Assert.Equal(DialogResult.OK, f.btnOK.DialogResult)
        Assert.Equal("kg/m^3", cDefaults.OutputDensity)
        Assert.Equal(15.0, cApplication.cStandardConditions.TemperatureValue)
        Dim stored As clsDefaults = StoredDefaults()
        Assert.Equal("kg/m^3", stored.OutputDensity)
        Assert.Equal(15.0, stored.StandardCondTemperatureValue)
        Assert.Equal("deg C", stored.StandardCondTemperatureUnit)
    End Sub

    <Fact>
    Public Sub CancelPutsBackUnitsAndTypedDigitFormats()
        Dim f As frmOptions = OpenOptions()
        Dim sLengthFormat As String = cDefaults.LengthDisplayDigitsFormat
        f.cboDigitsType.Text = "Length"
        ' Choosing Length shows the format currently held in cDefaults.
        Assert.Equal(sLengthFormat, f.cboDigitsFormat.Text)
        f.cboDigitsFormat.Text = "#,##0.0"
        f.cboViscosity.Text = "P"
        f.btnCancel.PerformClick()

        Assert.NotEqual(DialogResult.OK, f.btnOK.DialogResult)
        Assert.Equal(sLengthFormat, cDefaults.LengthDisplayDigitsFormat)
        Assert.Equal("cP", cDefaults.OutputViscosity)
        ' Neither the shared defaults nor the table keep the P chosen before Cancel.
        Assert.Equal("cP", StoredDefaults().OutputViscosity)
    End Sub

    <Fact>
    Public Sub DefaultsButtonThenApplyStoresWithoutClosing()
        Dim f As frmOptions = OpenOptions()
        f.txtNormalPressure.Text = "2"
        f.TabControl1.SelectedTab = f.tpNormalConditions
        ' The defaults button replaces the typed 2, so Apply stores 1 in atm(std).
        f.btnNormalDefaults.PerformClick()
        f.btnApply.PerformClick()

        Assert.True(f.Visible)
        ' Apply leaves the form open yet still sets OK's DialogResult.
        Assert.Equal(DialogResult.OK, f.btnOK.DialogResult)
        Assert.Equal(1.0, StoredDefaults().NormalCondPressureValue)
        Assert.Equal("atm(std)", cApplication.cNormalConditions.PressureUnit)
        f.Close()
    End Sub

    ' A reference value that is not a number, or none, is refused: OK and Apply keep the form open.
    <Fact>
    Public Sub NonNumericReferenceValueIsRefused()
        Dim f As frmOptions = OpenOptions()
        f.txtAveragePressure.Text = "abc"
        Using New BoxAnswerer
            Assert.False(f.ValidateChildren())
            Assert.Equal(Drawing.Color.Yellow, f.txtAveragePressure.BackColor)
            f.txtAveragePressure.Text = "1"
            ' The bad pressure is corrected and the standard temperature emptied, so the refusal
            ' below comes from the empty box alone.
            f.txtStandardTemperature.Text = ""
            f.btnApply.PerformClick()
            f.btnOK.PerformClick()
            Assert.True(f.Visible)
            Assert.Equal(Drawing.Color.Yellow, f.txtStandardTemperature.BackColor)
            f.Close()
        End Using
    End Sub

End Class
