Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    Private bHasChanges As Boolean

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cboDensity As System.Windows.Forms.ComboBox
    Friend WithEvents cboViscosity As System.Windows.Forms.ComboBox
    Friend WithEvents cboPressureDrop As System.Windows.Forms.ComboBox
    Friend WithEvents cboVelocityTime As System.Windows.Forms.ComboBox
    Friend WithEvents cboVelocityLength As System.Windows.Forms.ComboBox
    Friend WithEvents txtStandardTemperature As System.Windows.Forms.TextBox
    Friend WithEvents cboStandardTemperature As System.Windows.Forms.ComboBox
    Friend WithEvents cboStandardPressure As System.Windows.Forms.ComboBox
    Friend WithEvents txtStandardPressure As System.Windows.Forms.TextBox

    ' --- Updates application default values
    Private Sub UpdateDefaults()
        ' --- Options
        cDefaults.OutputDensity = cboDensity.Text
        cDefaults.OutputViscosity = cboViscosity.Text
        cDefaults.OutputVelocityLength = cboVelocityLength.Text
        cDefaults.OutputVelocityTime = cboVelocityTime.Text
        cDefaults.OutputPressureDrop = cboPressureDrop.Text

        cDefaults.DisplayDigitsType = cboDigitsType.Text
        ' The match is on exact text. A type name missing from this list leaves every stored
        ' format as it was.
        Select Case cDefaults.DisplayDigitsType
            Case "Flow Rate" : cDefaults.FlowRateDisplayDigitsFormat = cboDigitsFormat.Text
            Case "Length" : cDefaults.LengthDisplayDigitsFormat = cboDigitsFormat.Text
            Case "Mass" : cDefaults.MassDisplayDigitsFormat = cboDigitsFormat.Text
            Case "Pressure" : cDefaults.PressureDisplayDigitsFormat = cboDigitsFormat.Text
            Case "Temperature" : cDefaults.TemperatureDisplayDigitsFormat = cboDigitsFormat.Text
            Case "Volume" : cDefaults.VolumeDisplayDigitsFormat = cboDigitsFormat.Text
            Case "Area" : cDefaults.AreaDisplayDigitsFormat = cboDigitsFormat.Text
            Case "Density" : cDefaults.DensityDisplayDigitsFormat = cboDigitsFormat.Text
            Case "Velocity" : cDefaults.VelocityDisplayDigitsFormat = cboDigitsFormat.Text
            Case "Viscosity" : cDefaults.ViscosityDisplayDigitsFormat = cboDigitsFormat.Text
            Case "Unitless" : cDefaults.UnitlessDisplayDigitsFormat = cboDigitsFormat.Text
            Case "Percentage" : cDefaults.PercentageDisplayDigitsFormat = cboDigitsFormat.Text
        End Select

        ' --- Standard, Normal, and Barometric conditions
        cDefaults.StandardCondTemperatureValue = CDbl(txtStandardTemperature.Text)
        cDefaults.StandardCondTemperatureUnit = cboStandardTemperature.Text
        cDefaults.StandardCondPressureValue = CDbl(txtStandardPressure.Text)
        cDefaults.StandardCondPressureUnit = cboStandardPressure.Text

        cDefaults.NormalCondTemperatureValue = CDbl(txtNormalTemperature.Text)
        cDefaults.NormalCondTemperatureUnit = cboNormalTemperature.Text
        cDefaults.NormalCondPressureValue = CDbl(txtNormalPressure.Text)
        cDefaults.NormalCondPressureUnit = cboNormalPressure.Text

        ' Barometric pressure is kept only in cDefaults and is not copied to cApplication below.
        cDefaults.BarometricPressureValue = CDbl(txtAveragePressure.Text)
        cDefaults.BarometricPressureUnit = cboAveragePressure.Text

        ' --- Application defaults
        With cApplication
            .cStandardConditions.TemperatureValue = cDefaults.StandardCondTemperatureValue
            .cStandardConditions.TemperatureUnit = cDefaults.StandardCondTemperatureUnit
            .cStandardConditions.PressureValue = cDefaults.StandardCondPressureValue
            .cStandardConditions.PressureUnit = cDefaults.StandardCondPressureUnit
            ' Reference conditions are always marked "A", whatever the user entered, since the
            ' dialog has no control for it.
            .cStandardConditions.PressureGuageAbsolute = "A"

            .cNormalConditions.TemperatureValue = cDefaults.NormalCondTemperatureValue
            .cNormalConditions.TemperatureUnit = cDefaults.NormalCondTemperatureUnit
            .cNormalConditions.PressureValue = cDefaults.NormalCondPressureValue
            .cNormalConditions.PressureUnit = cDefaults.NormalCondPressureUnit
            .cNormalConditions.PressureGuageAbsolute = "A"
        End With
    End Sub

    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click

        ' ChangeDefaultValues runs only when a format edit has set the flag.
        If bHasChanges Then ChangeDefaultValues()

        ' --- Close form
        btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' This fires on every edit, so the format is written to cDefaults at once, before OK is
    ''' pressed.
    ''' </summary>
    Private Sub cboDigitsFormat_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDigitsFormat.TextChanged
        UpdateDefaultText()
    End Sub

    Private Sub UpdateDefaultText()

        ' An empty format is skipped. Clearing the box keeps the last stored format for the
        ' current type and does not mark the dialog as changed.
        If cboDigitsFormat.Text.Length <> 0 Then

            ' The format goes to whichever type is selected at the moment of the edit.
            Select Case cboDigitsType.Text.ToString
                Case "Flow Rate" : cDefaults.FlowRateDisplayDigitsFormat = cboDigitsFormat.Text.ToString
                Case "Length" : cDefaults.LengthDisplayDigitsFormat = cboDigitsFormat.Text.ToString
                Case "Mass" : cDefaults.MassDisplayDigitsFormat = cboDigitsFormat.Text.ToString
                Case "Pressure" : cDefaults.PressureDisplayDigitsFormat = cboDigitsFormat.Text.ToString
                Case "Temperature" : cDefaults.TemperatureDisplayDigitsFormat = cboDigitsFormat.Text.ToString
                Case "Volume" : cDefaults.VolumeDisplayDigitsFormat = cboDigitsFormat.Text.ToString
                Case "Area" : cDefaults.AreaDisplayDigitsFormat = cboDigitsFormat.Text.ToString
                Case "Density" : cDefaults.DensityDisplayDigitsFormat = cboDigitsFormat.Text.ToString
                Case "Velocity" : cDefaults.VelocityDisplayDigitsFormat = cboDigitsFormat.Text.ToString
                Case "Viscosity" : cDefaults.ViscosityDisplayDigitsFormat = cboDigitsFormat.Text.ToString
                Case "Unitless" : cDefaults.UnitlessDisplayDigitsFormat = cboDigitsFormat.Text.ToString
                Case "Percentage" : cDefaults.PercentageDisplayDigitsFormat = cboDigitsFormat.Text.ToString
            End Select

            ' This is the only place the flag is set. Unit and condition edits alone leave it
            ' False.
            bHasChanges = True
        End If

    End Sub

    ''' <summary>
    ''' Only '#', ',', '.', '0' and backspace get through. Setting Handled to True drops every other
    ''' typed key before it reaches the box, so no other letters or digits can be typed.
    ''' </summary>
    Private Sub cboDigitsFormat_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboDigitsFormat.KeyPress
        If (eventArgs.KeyChar.ToString <> "#") And (eventArgs.KeyChar.ToString <> ",") And _
        (eventArgs.KeyChar.ToString <> ".") And (eventArgs.KeyChar.ToString <> "0") And _
        (eventArgs.KeyChar.ToString <> vbBack) Then
            eventArgs.Handled = True
        End If
    End Sub

End Class
