Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by Options_Changed, by cboDigitsType_SelectedIndexChanged and by UpdateDefaultText. It
    ''' is cleared at the end of frmOptions_Load and after a successful store in
    ''' ChangeDefaultValues. OK writes to the table only while it is set, and Cancel reloads
    ''' cDefaults only while it is set.
    ''' </summary>
    Private bHasChanges As Boolean

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cboDensity As System.Windows.Forms.ComboBox
    Friend WithEvents cboViscosity As System.Windows.Forms.ComboBox
    Friend WithEvents cboPressureDrop As System.Windows.Forms.ComboBox
    Friend WithEvents cboVelocityTime As System.Windows.Forms.ComboBox
    Friend WithEvents cboVelocityLength As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The two standard-condition boxes are parsed with CDbl in UpdateDefaults.
    ''' Conditions_Validating must accept their text first.
    ''' </summary>
    Friend WithEvents txtStandardTemperature As System.Windows.Forms.TextBox
    Friend WithEvents cboStandardTemperature As System.Windows.Forms.ComboBox
    Friend WithEvents cboStandardPressure As System.Windows.Forms.ComboBox
    Friend WithEvents txtStandardPressure As System.Windows.Forms.TextBox

    ' --- Updates application default values
    Private Sub UpdateDefaults()
        ' --- Options
        cDefaults.OutputDensity = cboDensity.Text
        ' Each output unit is copied from the combo's Text, not its index, so whatever text the
        ' box shows becomes the stored unit.
        cDefaults.OutputViscosity = cboViscosity.Text
        cDefaults.OutputVelocityLength = cboVelocityLength.Text
        cDefaults.OutputVelocityTime = cboVelocityTime.Text
        cDefaults.OutputPressureDrop = cboPressureDrop.Text

        ' The chosen type is kept too, so frmOptions_Load can reopen the dialog on the same type.
        cDefaults.DisplayDigitsType = cboDigitsType.Text
        ' The match is on exact text. A type name missing from this list leaves every stored
        ' format as it was.
        Select Case cDefaults.DisplayDigitsType
            ' Only the format of the type showing now is written here. Formats of the other types
            ' rely on UpdateDefaultText having stored them as they were edited.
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

        ' CDbl reads text by the current culture and throws on text it cannot read, including an
        ' empty box. Both callers run ValidateChildren first, and its Validating handler applies
        ' the same CDbl test to all five condition boxes.
        cDefaults.NormalCondTemperatureValue = CDbl(txtNormalTemperature.Text)
        cDefaults.NormalCondTemperatureUnit = cboNormalTemperature.Text
        cDefaults.NormalCondPressureValue = CDbl(txtNormalPressure.Text)
        cDefaults.NormalCondPressureUnit = cboNormalPressure.Text

        ' Barometric pressure is kept only in cDefaults and is not copied to cApplication below.
        cDefaults.BarometricPressureValue = CDbl(txtAveragePressure.Text)
        cDefaults.BarometricPressureUnit = cboAveragePressure.Text

        ' --- Application defaults
        With cApplication
            ' The cApplication conditions are filled from cDefaults rather than from the controls,
            ' so after this Sub both hold the same numbers and unit texts.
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

    ''' <summary>
    ''' The order is validation, then a conditional store, then closing.
    ''' </summary>
    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click

        ' A reference condition that is not a number keeps the form open, its box marked.
        If Not ValidateChildren() Then Exit Sub
        ' ChangeDefaultValues runs only when an edit has set the flag.
        If bHasChanges Then ChangeDefaultValues()

        ' --- Close form
        btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        ' The dialog closes whether or not the store succeeded. A failure in ChangeDefaultValues
        ' shows its own message and does not keep the form open.
        Me.Close()
    End Sub

    ''' <summary>
    ''' This fires on every edit, so the format is written to cDefaults at once, before OK is
    ''' pressed.
    ''' </summary>
    Private Sub cboDigitsFormat_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDigitsFormat.TextChanged, cboDigitsFormat.SelectedIndexChanged
        ' One handler serves both typing and picking from the list. A pick may raise both events,
        ' which writes the same text twice with the same result.
        UpdateDefaultText()
    End Sub

    ''' <summary>
    ''' Writes straight into cDefaults, not to the table. Example: with "Length" selected, typing
    ''' "0.00" stores "0", "0.", "0.0" and then "0.00" in LengthDisplayDigitsFormat, one per
    ''' keystroke. When cboDigitsType_SelectedIndexChanged loads a type's format into the box, this
    ''' runs again and writes that same format back to its own type.
    ''' </summary>
    Private Sub UpdateDefaultText()

        ' An empty format is skipped. Clearing the box keeps the last stored format for the
        ' current type and does not mark the dialog as changed.
        If cboDigitsFormat.Text.Length <> 0 Then

            ' The format goes to whichever type is selected at the moment of the edit.
            Select Case cboDigitsType.Text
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

            ' The flag is set even when the type text matches no case, so OK still goes on to
            ' ChangeDefaultValues.
            bHasChanges = True
        End If

    End Sub

    ''' <summary>
    ''' Only '#', ',', '.', '0' and backspace get through. Setting Handled to True drops every other
    ''' typed key before it reaches the box, so no other letters or digits can be typed.
    ''' </summary>
    Private Sub cboDigitsFormat_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboDigitsFormat.KeyPress
        ' Each key is compared as a one-character string, and vbBack is the backspace character.
        ' Example: typing "#,##0.00" passes every key, while "5" or "a" is dropped.
        If (eventArgs.KeyChar.ToString <> "#") And (eventArgs.KeyChar.ToString <> ",") And _
        (eventArgs.KeyChar.ToString <> ".") And (eventArgs.KeyChar.ToString <> "0") And _
        (eventArgs.KeyChar.ToString <> vbBack) Then
            eventArgs.Handled = True
        End If
    End Sub

    ' --- Applies the form's values to cDefaults and stores them in the defaults table
    Private Sub ChangeDefaultValues()
        ' A fresh DataSet is filled and disposed within each call.
        Dim dsDefaults As New DataSet
        Dim drDefaults As DataRow

        ' UpdateDefaults runs before the Try, so errors it raises are not handled by the Catch
        ' below. It also updates cDefaults and cApplication before anything is written to the
        ' table.
        UpdateDefaults()
        Try
            ' The whole defaults table is read, but only its first row is edited. An empty table
            ' makes Rows(0) throw, which the Catch reports as a storage error.
            OleDbDaDefaults.SelectCommand.CommandText = "SELECT defaults.* FROM defaults"
            ' The connection is opened only when closed. The Close after the Try runs after both
            ' success and a handled failure.
            If OleDbConDefaults.State = ConnectionState.Closed Then OleDbConDefaults.Open()
            OleDbDaDefaults.Fill(dsDefaults)
            drDefaults = dsDefaults.Tables(0).Rows(0)
            ' Several column names differ from the property names (DisplayedDigitsType,
            ' StandCon..., NormCon..., Baro...). Renaming either side means editing this mapping
            ' by hand.
            drDefaults("OutputDensity") = cDefaults.OutputDensity
            drDefaults("OutputViscosity") = cDefaults.OutputViscosity
            drDefaults("OutputVelocityLength") = cDefaults.OutputVelocityLength
            drDefaults("OutputVelocityTime") = cDefaults.OutputVelocityTime
            drDefaults("OutputPressureDrop") = cDefaults.OutputPressureDrop
            drDefaults("DisplayedDigitsType") = cDefaults.DisplayDigitsType
            drDefaults("FlowRateDisplayDigitsFormat") = cDefaults.FlowRateDisplayDigitsFormat
            drDefaults("LengthDisplayDigitsFormat") = cDefaults.LengthDisplayDigitsFormat
            drDefaults("MassDisplayDigitsFormat") = cDefaults.MassDisplayDigitsFormat
            drDefaults("PressureDisplayDigitsFormat") = cDefaults.PressureDisplayDigitsFormat
            drDefaults("TemperatureDisplayDigitsFormat") = cDefaults.TemperatureDisplayDigitsFormat
            drDefaults("VolumeDisplayDigitsFormat") = cDefaults.VolumeDisplayDigitsFormat
            drDefaults("AreaDisplayDigitsFormat") = cDefaults.AreaDisplayDigitsFormat
            drDefaults("DensityDisplayDigitsFormat") = cDefaults.DensityDisplayDigitsFormat
            drDefaults("VelocityDisplayDigitsFormat") = cDefaults.VelocityDisplayDigitsFormat
            drDefaults("ViscosityDisplayDigitsFormat") = cDefaults.ViscosityDisplayDigitsFormat
            drDefaults("UnitlessDisplayDigitsFormat") = cDefaults.UnitlessDisplayDigitsFormat
            drDefaults("PercentageDisplayDigitsFormat") = cDefaults.PercentageDisplayDigitsFormat
            drDefaults("StandConTempValue") = cDefaults.StandardCondTemperatureValue
            drDefaults("StandConTempUnit") = cDefaults.StandardCondTemperatureUnit
            drDefaults("StandConPressValue") = cDefaults.StandardCondPressureValue
            drDefaults("StandConPressUnit") = cDefaults.StandardCondPressureUnit
            drDefaults("NormConTempValue") = cDefaults.NormalCondTemperatureValue
            drDefaults("NormConTempUnit") = cDefaults.NormalCondTemperatureUnit
            drDefaults("NormConPressValue") = cDefaults.NormalCondPressureValue
            drDefaults("NormConPressUnit") = cDefaults.NormalCondPressureUnit
            drDefaults("BaroPressValue") = cDefaults.BarometricPressureValue
            drDefaults("BaroPressUnit") = cDefaults.BarometricPressureUnit
            ' Update sends the edited row back through the adapter. The flag is cleared only if
            ' this returns without error, so a failed store leaves the edits pending for the next
            ' OK.
            OleDbDaDefaults.Update(dsDefaults)
            bHasChanges = False
        Catch
            ' On failure cDefaults and cApplication already hold the new values from
            ' UpdateDefaults, even though the table does not.
            MsgBox("Error storing defaults", MsgBoxStyle.Critical, "Default Storage Error")
        End Try
        dsDefaults.Dispose()
        OleDbConDefaults.Close()
    End Sub

    ''' <summary>
    ''' Each unit combo is filled through FillUnitCombo with a unit category and the stored unit.
    ''' The condition values are then shown as text, and the digit types are listed last. Setting
    ''' these texts raises the change handlers, which is why the flag is reset at the end.
    ''' </summary>
    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillUnitCombo(cboDensity, "Density", cDefaults.OutputDensity)
        FillUnitCombo(cboViscosity, "Viscosity", cDefaults.OutputViscosity)
        FillUnitCombo(cboPressureDrop, "Pressure", cDefaults.OutputPressureDrop)
        FillUnitCombo(cboVelocityLength, "Length", cDefaults.OutputVelocityLength)
        ' The velocity time unit uses the "TimeBase" category, while the velocity length unit uses
        ' "Length".
        FillUnitCombo(cboVelocityTime, "TimeBase", cDefaults.OutputVelocityTime)
        FillUnitCombo(cboStandardTemperature, "Temperature", cDefaults.StandardCondTemperatureUnit)
        FillUnitCombo(cboStandardPressure, "Pressure", cDefaults.StandardCondPressureUnit)
        FillUnitCombo(cboNormalTemperature, "Temperature", cDefaults.NormalCondTemperatureUnit)
        FillUnitCombo(cboNormalPressure, "Pressure", cDefaults.NormalCondPressureUnit)
        FillUnitCombo(cboAveragePressure, "Pressure", cDefaults.BarometricPressureUnit)
        ' CStr formats by the current culture, the same culture CDbl uses to read the value back.
        ' A stored 14.696 round-trips unchanged.
        txtStandardTemperature.Text = CStr(cDefaults.StandardCondTemperatureValue)
        txtStandardPressure.Text = CStr(cDefaults.StandardCondPressureValue)
        txtNormalTemperature.Text = CStr(cDefaults.NormalCondTemperatureValue)
        txtNormalPressure.Text = CStr(cDefaults.NormalCondPressureValue)
        txtAveragePressure.Text = CStr(cDefaults.BarometricPressureValue)

        ' These strings must match the Select Case labels in UpdateDefaults and UpdateDefaultText.
        ' With spaces removed and "DisplayDigitsFormat" added, they must also name a property on
        ' cDefaults, so "Flow Rate" becomes FlowRateDisplayDigitsFormat.
        cboDigitsType.Items.AddRange(New Object() {"Flow Rate", "Length", "Mass", "Pressure", "Temperature", "Volume", _
            "Area", "Density", "Velocity", "Viscosity", "Unitless", "Percentage"})
        ' Setting Text to a listed item selects it. That raises SelectedIndexChanged, which loads
        ' that type's format into cboDigitsFormat.
        cboDigitsType.Text = cDefaults.DisplayDigitsType

        ' Showing the stored values raised the change events: nothing is pending yet.
        bHasChanges = False
    End Sub

    ''' <summary>
    ''' Apply stores without closing. Unlike OK it ignores the flag, so it rewrites the row even
    ''' when nothing was edited.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        If Not ValidateChildren() Then Exit Sub
        ChangeDefaultValues()
        ' The defaults are stored now, so the caller refreshes its units even if Cancel follows.
        btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' After a successful Apply the flag is False, so Cancel keeps the applied values instead of
    ''' reloading.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Typed digit formats are already in cDefaults: the stored row puts them back.
        If bHasChanges Then cDefaults.InitializeDefaults(OleDbConDefaults, OleDbDaDefaults)
        Me.Close()
    End Sub

    ''' <summary>
    ''' The preset buttons only fill controls, and the resulting change events set the flag through
    ''' Options_Changed. Nothing is stored until OK or Apply.
    ''' </summary>
    Private Sub btnStandardDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStandardDefault.Click
        txtStandardTemperature.Text = "60"
        cboStandardTemperature.Text = "deg F"
        txtStandardPressure.Text = "14.696"
        cboStandardPressure.Text = "psi"
    End Sub

    Private Sub btnNormalDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNormalDefaults.Click
        txtNormalTemperature.Text = "0"
        cboNormalTemperature.Text = "deg C"
        txtNormalPressure.Text = "1"
        cboNormalPressure.Text = "atm(std)"
    End Sub

    ''' <summary>
    ''' This uses the same 1 atm(std) as the normal-conditions preset.
    ''' </summary>
    Private Sub btnAvgPressureDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAvgPressureDefaults.Click
        txtAveragePressure.Text = "1"
        cboAveragePressure.Text = "atm(std)"
    End Sub

    ' --- Shows the format stored for the chosen type (FlowRateDisplayDigitsFormat for "Flow Rate", ...)
    Private Sub cboDigitsType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDigitsType.SelectedIndexChanged
        ' CallByName reads the property late-bound. Example: "Flow Rate" becomes "FlowRate" after
        ' Replace, and the getter called is FlowRateDisplayDigitsFormat. A type text with no
        ' matching property throws at run time.
        cboDigitsFormat.Text = CStr(CallByName(cDefaults, Replace(cboDigitsType.Text, " ", "") & "DisplayDigitsFormat", CallType.Get))
        ' Changing the type alone marks the dialog changed. The reset in frmOptions_Load clears
        ' this for the first selection made while loading.
        bHasChanges = True
    End Sub

    ''' <summary>
    ''' One handler covers every unit combo and condition box. It only raises the flag, and the
    ''' values themselves are read from the controls later by UpdateDefaults.
    ''' </summary>
    Private Sub Options_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDensity.SelectedIndexChanged, _
            cboViscosity.SelectedIndexChanged, cboPressureDrop.SelectedIndexChanged, cboVelocityLength.SelectedIndexChanged, _
            cboVelocityTime.SelectedIndexChanged, cboStandardTemperature.SelectedIndexChanged, cboStandardPressure.SelectedIndexChanged, _
            cboNormalTemperature.SelectedIndexChanged, cboNormalPressure.SelectedIndexChanged, cboAveragePressure.SelectedIndexChanged, _
            txtStandardTemperature.TextChanged, txtStandardPressure.TextChanged, txtNormalTemperature.TextChanged, _
            txtNormalPressure.TextChanged, txtAveragePressure.TextChanged
        bHasChanges = True
    End Sub

    ''' <summary>
    ''' Setting Cancel to True keeps focus in the box and makes ValidateChildren return False, which
    ''' is what stops OK and Apply. Example: "abc" or an empty box makes CDbl throw, so the box
    ''' turns yellow, while "14.7" passes.
    ''' </summary>
    Private Sub Conditions_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtStandardTemperature.Validating, _
            txtStandardPressure.Validating, txtNormalTemperature.Validating, txtNormalPressure.Validating, txtAveragePressure.Validating
        ' The cast holds because only the five TextBox Validating events are wired to this
        ' handler.
        Dim txtValue As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)
        Dim dNum As Double
        Try
            dNum = CDbl(txtValue.Text)
            ' Resetting the colour clears the yellow mark from a box the user has since corrected.
            e.Cancel = False
            txtValue.BackColor = System.Drawing.Color.White
        Catch ex As Exception
            MsgBox("Reference Condition Value Error", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Value Error")
            e.Cancel = True
            txtValue.BackColor = System.Drawing.Color.Yellow
        End Try
    End Sub

End Class
