' Derives fluid properties for up to three process conditions (minimum, nominal, maximum) from the
' values typed on the application form, shows them on the form, and enables or disables the
' sizing, printing and storing commands. Each condition block is guarded by its own field check. A
' block that passes runs CollectApplicationData and then the fluid-specific density and viscosity
' routines on the matching condition object in cApplication. It then runs
' FluidCalculation_Velocity on the shared cApplication.cPipeData and formats each result into that
' condition's labels. For steam, one of the pressure or temperature inputs is derived and written
' back into its text box, and superheated input is first checked against the saturation
' temperature. The completeness flag left by the last check decides which commands are enabled.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmApplication
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Recomputes and redisplays every derived value from the current form contents. It can be
    ''' called repeatedly, because each pass overwrites the condition objects, the labels and the
    ''' command states it touches. The order inside each block is fixed: data collection first, then
    ''' any derived pressure or temperature, then density and viscosity, then velocity, then
    ''' display. Each display step reads what the step before it stored.
    ''' </summary>
    Public Sub UpdateCalculatedData()

        ' Each guarded block assigns this flag outright rather than combining it with the earlier
        ' result. Its final value therefore comes from the last check that ran, which is the
        ' maximum-condition check in every branch. Complete minimum and nominal data with blank
        ' maximum fields leaves it False.
        Dim bDataComplete As Boolean = False
        ' Scratch value reused for every conversion. Each converter returns a number in the
        ' requested display unit, and VB.Format then turns it into text with the digit pattern
        ' from cDefaults.
        Dim yConvertTo As Double

        ' Temporary application objects used only by the Superheated case to work out the
        ' saturation temperature for one condition. Each stays Nothing until its block creates it
        ' and is set back to Nothing at the end of that block.
        Dim cStmPrssInfoMin As clsApplicationInfo
        Dim cStmPrssInfoNom As clsApplicationInfo
        Dim cStmPrssInfoMax As clsApplicationInfo

        ' Steam picks its path from the second combo (cboFluid). Every other fluid type shares one
        ' set of field checks and picks its calculation routines from cboFluidType itself.
        If cboFluidType.Text = "Steam" Then

            ' If cboFluid holds text other than the three cases below, no block runs and
            ' bDataComplete keeps its initial False, so the sizing, print and store commands are
            ' disabled further down.
            Select Case cboFluid.Text
                Case "Saturated Pressure" 'Saturated Pressure
                    ' In saturated-pressure mode only flow rate and pressure are required, because
                    ' temperature is derived from pressure. The test only checks for empty text,
                    ' so spaces or non-numeric text count as filled here. VB And evaluates both
                    ' comparisons, which makes no difference for these simple string tests.
                    If txtFlowRateMin.Text <> "" And txtPressureMin.Text <> "" Then
                        bDataComplete = True
                        ' Application Information
                        CollectApplicationData()

                        ' Process Minimum Data
                        CalcSteamTempFromPressure(cApplication.cProcessCondMin)

                        ' Standard and normal reference conditions get their densities only in the
                        ' minimum block of each steam case. If the minimum fields are empty, those
                        ' two densities are not recomputed on this pass.
                        SteamCalculation_Density(cApplication.cProcessCondMin)
                        SteamCalculation_Density(cApplication.cStandardConditions)
                        SteamCalculation_Density(cApplication.cNormalConditions)
                        ' Viscosity runs after density for the same condition, matching the order
                        ' used in every other block of this method.
                        SteamCalculation_Viscosity(cApplication.cProcessCondMin)

                        ' The velocity result lands on cApplication.cPipeData, which all three
                        ' conditions share. The minimum, nominal and maximum blocks each overwrite
                        ' it in turn.
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondMin)


                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondMin)
                        ' Density and viscosity are shown in the output units from cDefaults, not
                        ' in a unit chosen on the form. For example, a converted density of 5.1234
                        ' with a format of "0.00" displays as 5.12.
                        lblDensityMin.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondMin)
                        lblViscosityMin.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        ' ConvertVelocityTo receives only the pipe data, not the condition, so
                        ' what it reports is whatever FluidCalculation_Velocity just stored there.
                        ' The unit key joins the length and time units with a slash. This
                        ' conversion must stay directly after the velocity calculation for this
                        ' condition, or another condition's velocity would be displayed.
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityMin.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                        ' The temperature derived from pressure is converted to the unit chosen in
                        ' cboTemperatureUnits. It is then written back into the minimum
                        ' temperature input box, so the box shows the computed value, not a user
                        ' entry.
                        yConvertTo = ConvertTemperatureTo(cboTemperatureUnits.Text.ToString, cApplication.cProcessCondMin)
                        txtTemperatureMin.Text = VB.Format(yConvertTo, cDefaults.TemperatureDisplayDigitsFormat.ToString)
                    Else
                        ' This value only stands until the nominal and maximum checks below
                        ' reassign the flag.
                        bDataComplete = False
                    End If
                    ' The nominal block recomputes only the nominal process condition. Standard
                    ' and normal densities keep whatever the minimum block, or an earlier pass,
                    ' left in them.
                    If txtFlowRateNom.Text <> "" And txtPressureNom.Text <> "" Then
                        bDataComplete = True
                        ' Application Information
                        CollectApplicationData()
                        ' Process Nominal Data
                        CalcSteamTempFromPressure(cApplication.cProcessCondNom)
                        ' Density here uses the temperature that CalcSteamTempFromPressure has
                        ' just stored on the nominal condition.
                        SteamCalculation_Density(cApplication.cProcessCondNom)
                        SteamCalculation_Viscosity(cApplication.cProcessCondNom)
                        ' This overwrites the shared pipe velocity left by the minimum block, so
                        ' the nominal velocity must be converted before the maximum block runs.
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondNom)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondNom)
                        lblDensityNom.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondNom)
                        lblViscosityNom.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        ' Same slash-joined unit key as the minimum block, read from the pipe data
                        ' that the nominal velocity step just filled.
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityNom.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                        ' The derived nominal temperature replaces the text in the nominal
                        ' temperature box, in the form's selected temperature unit.
                        yConvertTo = ConvertTemperatureTo(cboTemperatureUnits.Text.ToString, cApplication.cProcessCondNom)
                        txtTemperatureNom.Text = VB.Format(yConvertTo, cDefaults.TemperatureDisplayDigitsFormat.ToString)
                    Else
                        ' Only provisional, because the maximum check below assigns the flag last.
                        bDataComplete = False
                    End If
                    ' The maximum check is evaluated last, so its outcome alone decides
                    ' bDataComplete for saturated-pressure steam.
                    If txtFlowRateMax.Text <> "" And txtPressureMax.Text <> "" Then
                        bDataComplete = True
                        ' Application Information
                        CollectApplicationData()
                        ' Process Maximum Data
                        CalcSteamTempFromPressure(cApplication.cProcessCondMax)
                        SteamCalculation_Density(cApplication.cProcessCondMax)
                        SteamCalculation_Viscosity(cApplication.cProcessCondMax)
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondMax)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondMax)
                        lblDensityMax.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondMax)
                        lblViscosityMax.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityMax.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertTemperatureTo(cboTemperatureUnits.Text.ToString, cApplication.cProcessCondMax)
                        txtTemperatureMax.Text = VB.Format(yConvertTo, cDefaults.TemperatureDisplayDigitsFormat.ToString)
                    Else
                        bDataComplete = False
                    End If
                ' Saturated-temperature mode is the inverse of the case above: flow rate and
                ' temperature are required, and pressure is derived from temperature and written
                ' back into the pressure boxes.
                Case "Saturated Temperature" 'Saturated Temperature
                    ' Pressure text is not tested here, because this block derives the minimum
                    ' pressure itself.
                    If txtFlowRateMin.Text <> "" And txtTemperatureMin.Text <> "" Then
                        bDataComplete = True
                        ' Application Information
                        CollectApplicationData()
                        ' Process Minimum Data
                        CalculateSteamPressureFromTemperature(cApplication.cProcessCondMin)
                        ' Density follows the pressure derivation, so it sees the pressure that
                        ' CalculateSteamPressureFromTemperature just stored on the minimum
                        ' condition.
                        SteamCalculation_Density(cApplication.cProcessCondMin)
                        ' As in the saturated-pressure case, the standard and normal densities are
                        ' refreshed only inside this minimum block.
                        SteamCalculation_Density(cApplication.cStandardConditions)
                        SteamCalculation_Density(cApplication.cNormalConditions)
                        SteamCalculation_Viscosity(cApplication.cProcessCondMin)
                        ' Velocity is stored on the shared pipe data and read back by the velocity
                        ' conversion a few lines down.
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondMin)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondMin)
                        lblDensityMin.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondMin)
                        lblViscosityMin.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        ' Velocity display uses the output length and time units from cDefaults,
                        ' joined with a slash.
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityMin.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                        ' The pressure unit key joins the unit from cboPressureUnit and the
                        ' absolute-or-gauge selection with a hyphen. The derived pressure is
                        ' reported in whichever of those the form shows.
                        yConvertTo = ConvertPressureTo(cboPressureUnit.Text.ToString & "-" & cboAbsoluteGuage.Text, cApplication.cProcessCondMin)
                        ' The derived minimum pressure overwrites the minimum pressure box,
                        ' formatted with the pressure digit pattern from cDefaults.
                        txtPressureMin.Text = VB.Format(yConvertTo, cDefaults.PressureDisplayDigitsFormat.ToString)
                    Else
                        ' Provisional, because the nominal and maximum checks below reassign the
                        ' flag.
                        bDataComplete = False
                    End If
                    ' Nominal block for saturated temperature: same steps as the minimum block,
                    ' but standard and normal densities are not recomputed.
                    If txtFlowRateNom.Text <> "" And txtTemperatureNom.Text <> "" Then
                        bDataComplete = True
                        ' Application Information
                        CollectApplicationData()
                        ' Process Nominal Data
                        CalculateSteamPressureFromTemperature(cApplication.cProcessCondNom)
                        ' Density of the nominal condition, computed after its pressure has been
                        ' derived.
                        SteamCalculation_Density(cApplication.cProcessCondNom)
                        SteamCalculation_Viscosity(cApplication.cProcessCondNom)
                        ' This replaces the minimum velocity on the shared pipe data. The nominal
                        ' velocity label below reads this value.
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondNom)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondNom)
                        lblDensityNom.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondNom)
                        lblViscosityNom.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityNom.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                        ' Same hyphen-joined pressure unit key as the minimum block.
                        yConvertTo = ConvertPressureTo(cboPressureUnit.Text.ToString & "-" & cboAbsoluteGuage.Text, cApplication.cProcessCondNom)
                        ' The derived nominal pressure is written back into the nominal pressure
                        ' box.
                        txtPressureNom.Text = VB.Format(yConvertTo, cDefaults.PressureDisplayDigitsFormat.ToString)
                    Else
                        ' Provisional, because the maximum check below assigns the flag last.
                        bDataComplete = False
                    End If
                    ' Last check in this case, so it decides bDataComplete for
                    ' saturated-temperature steam.
                    If txtFlowRateMax.Text <> "" And txtTemperatureMax.Text <> "" Then
                        bDataComplete = True
                        ' Application Information
                        CollectApplicationData()
                        ' Process Maximum Data
                        CalculateSteamPressureFromTemperature(cApplication.cProcessCondMax)
                        ' Density of the maximum condition, using the pressure just derived for
                        ' it.
                        SteamCalculation_Density(cApplication.cProcessCondMax)
                        SteamCalculation_Viscosity(cApplication.cProcessCondMax)
                        ' Final write of the shared pipe velocity in this case; after this pass it
                        ' holds the maximum-condition velocity.
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondMax)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondMax)
                        lblDensityMax.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondMax)
                        lblViscosityMax.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityMax.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                        ' The derived maximum pressure is shown in the form's pressure unit and
                        ' absolute-or-gauge setting.
                        yConvertTo = ConvertPressureTo(cboPressureUnit.Text.ToString & "-" & cboAbsoluteGuage.Text, cApplication.cProcessCondMax)
                        ' Written back into the maximum pressure box, replacing any previous text.
                        txtPressureMax.Text = VB.Format(yConvertTo, cDefaults.PressureDisplayDigitsFormat.ToString)
                    Else
                        ' Provisional only within this pass; the flag is checked once, after all
                        ' blocks.
                        bDataComplete = False
                    End If
                ' Superheated steam needs flow rate, temperature and pressure for each condition.
                ' Before the properties are computed, the entered temperature is compared with the
                ' saturation temperature at the entered pressure, and it is raised to that value
                ' if it is lower.
                Case "Superheated" 'Superheated
                    ' All three inputs must be non-empty for the minimum block. Nothing here
                    ' checks that they are numeric.
                    If txtFlowRateMin.Text <> "" And txtTemperatureMin.Text <> "" And txtPressureMin.Text <> "" Then
                        bDataComplete = True
                        ' Application Information
                        CollectApplicationData()
                        ' Process Minimum Data
                        cStmPrssInfoMin = New clsApplicationInfo

                        'this bit of code deals with a problem that was reported by a
                        ' user in Australia in January 2005. Apparently when pressure
                        ' is < 50 kPa AND temperature < 101 deg C then the superheated
                        ' steam choice produced an erroneous temperature because there
                        ' is a temperature mentioned on the input form. So the answer below
                        ' is to simply create a temporary instance of the clsApplicationInfo
                        ' then set its ApplicationFluid property to "Saturated Pressure"
                        ' so the saturation temperature can be calculated by the logic
                        ' in modCalcSteam,
                        ' then we can check to see whether the temperature was too low for the
                        ' condition provided (eg for 50 kPa the temperature should be above 81 deg Celsius)
                        ' then if the temperature value is too low then we'll correct it and make
                        ' the input data consistent

                        modGlobals.cApplication.CopyValues(cStmPrssInfoMin)
                        cStmPrssInfoMin.ApplicationFluid = "Saturated Pressure"
                        ' Only the copy's minimum condition is passed, so the saturation
                        ' temperature is stored on the copy and cApplication's own minimum
                        ' condition is not touched by this call.
                        CalcSteamTempFromPressure(cStmPrssInfoMin.cProcessCondMin)
                        ' The saturation temperature is converted to the unit selected on the
                        ' form, the same unit the correction below writes into the text box.
                        yConvertTo = ConvertTemperatureTo(cboTemperatureUnits.Text.ToString, cStmPrssInfoMin.cProcessCondMin)
                        ' With Option Strict Off, the formatted string is converted straight back
                        ' to Double, so the saturation temperature is rounded to display precision
                        ' before the comparison. For example, with a format of "0.0" a saturation
                        ' value of 81.347 becomes 81.3, so an entered 81.31 is accepted and an
                        ' entered 80 is corrected.
                        yConvertTo = VB.Format(yConvertTo, cDefaults.TemperatureDisplayDigitsFormat.ToString)
                        ' A strict less-than test is used, so a temperature equal to the rounded
                        ' saturation value is accepted unchanged.
                        If cApplication.cProcessCondMin.TemperatureValue < yConvertTo Then
                            ' The box gets the rounded saturation temperature, so the value the
                            ' user sees and the value used in the calculation can differ in the
                            ' last digits.
                            txtTemperatureMin.Text = VB.Format(yConvertTo, cDefaults.TemperatureDisplayDigitsFormat.ToString)
                            ' MsgBox is modal, so the calculation resumes only after the user
                            ' closes the message. The properties below are then computed with the
                            ' corrected temperature.
                            MsgBox("Process Minimum Temperature Too Low." & vbNewLine & "Corrected temperature entered.", MsgBoxStyle.Critical, "Value Error")
                            ' This stores the copy's own temperature value, in the form's unit
                            ' but not rounded to the display figure, so the calculations below
                            ' use it rather than the rounded text.
                            cApplication.cProcessCondMin.TemperatureValue = ConvertTemperatureTo(cboTemperatureUnits.Text.ToString, cStmPrssInfoMin.cProcessCondMin)
                        End If
                        ' The temporary copy is released here; it is not needed after the
                        ' temperature check.
                        cStmPrssInfoMin = Nothing

                        ' Density is computed from cApplication's minimum condition, which now
                        ' holds either the entered temperature or the saturation temperature set
                        ' just above.
                        SteamCalculation_Density(cApplication.cProcessCondMin)
                        ' Standard and normal densities are again refreshed only in this minimum
                        ' block.
                        SteamCalculation_Density(cApplication.cStandardConditions)
                        SteamCalculation_Density(cApplication.cNormalConditions)
                        SteamCalculation_Viscosity(cApplication.cProcessCondMin)
                        ' Stores the minimum-condition velocity on the shared pipe data before it
                        ' is converted for display.
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondMin)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondMin)
                        lblDensityMin.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondMin)
                        lblViscosityMin.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        ' In the superheated case neither temperature nor pressure is written back
                        ' unless a correction was made, so only density, viscosity and velocity
                        ' are displayed.
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityMin.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                    Else
                        ' Provisional, because the two later checks overwrite the flag.
                        bDataComplete = False
                    End If
                    ' Nominal superheated block: the same saturation check, made on a fresh copy's
                    ' nominal condition.
                    If txtFlowRateNom.Text <> "" And txtTemperatureNom.Text <> "" And txtPressureNom.Text <> "" Then
                        bDataComplete = True
                        ' Application Information
                        CollectApplicationData()
                        ' Process Nominal Data

                        cStmPrssInfoNom = New clsApplicationInfo

                        ' see notes in the region (Process Minimum Data above) !
                        modGlobals.cApplication.CopyValues(cStmPrssInfoNom)


                        cStmPrssInfoNom.ApplicationFluid = "Saturated Pressure"
                        ' The saturation temperature is computed on the copy's nominal condition,
                        ' leaving cApplication's nominal values as entered.
                        CalcSteamTempFromPressure(cStmPrssInfoNom.cProcessCondNom)


                        yConvertTo = ConvertTemperatureTo(cboTemperatureUnits.Text.ToString, cStmPrssInfoNom.cProcessCondNom)
                        ' The same round trip through VB.Format as the minimum block, so the
                        ' comparison happens at display precision.
                        yConvertTo = VB.Format(yConvertTo, cDefaults.TemperatureDisplayDigitsFormat.ToString)
                        ' A nominal temperature below the rounded saturation temperature triggers
                        ' the correction and message.
                        If cApplication.cProcessCondNom.TemperatureValue < yConvertTo Then
                            txtTemperatureNom.Text = VB.Format(yConvertTo, cDefaults.TemperatureDisplayDigitsFormat.ToString)
                            MsgBox("Process Nominal Temperature Too Low." & vbNewLine & "Corrected temperature entered.", MsgBoxStyle.Critical, "Value Error")
                            ' Stores the unrounded saturation temperature from the copy on the
                            ' real nominal condition, as in the minimum block.
                            cApplication.cProcessCondNom.TemperatureValue = ConvertTemperatureTo(cboTemperatureUnits.Text.ToString, cStmPrssInfoNom.cProcessCondNom)
                        End If
                        ' The nominal copy is released once the check is done.
                        cStmPrssInfoNom = Nothing

                        ' Nominal density uses the possibly corrected temperature. Standard and
                        ' normal conditions are not recomputed in this block.
                        SteamCalculation_Density(cApplication.cProcessCondNom)
                        SteamCalculation_Viscosity(cApplication.cProcessCondNom)
                        ' This overwrites the shared pipe velocity with the nominal value before
                        ' the nominal velocity label is filled.
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondNom)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondNom)
                        lblDensityNom.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondNom)
                        lblViscosityNom.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityNom.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                    Else
                        ' Provisional, because the maximum check follows.
                        bDataComplete = False
                    End If

                    ' Last superheated check, so it sets the final value of bDataComplete for this
                    ' case.
                    If txtFlowRateMax.Text <> "" And txtTemperatureMax.Text <> "" And txtPressureMax.Text <> "" Then
                        bDataComplete = True
                        ' Application Information
                        CollectApplicationData()

                        ' Process Maximum Data

                        cStmPrssInfoMax = New clsApplicationInfo


                        ' see notes in the region (Process Minimum Data above) !
                        modGlobals.cApplication.CopyValues(cStmPrssInfoMax)


                        cStmPrssInfoMax.ApplicationFluid = "Saturated Pressure"
                        ' Uses the copy's maximum condition, so only cApplication.cProcessCondMax
                        ' can be corrected by this block.
                        CalcSteamTempFromPressure(cStmPrssInfoMax.cProcessCondMax)

                        yConvertTo = ConvertTemperatureTo(cboTemperatureUnits.Text.ToString, cStmPrssInfoMax.cProcessCondMax)
                        ' The saturation temperature is rounded to display digits before the
                        ' comparison, as in the two earlier blocks.
                        yConvertTo = VB.Format(yConvertTo, cDefaults.TemperatureDisplayDigitsFormat.ToString)
                        ' A maximum temperature below the rounded saturation temperature is
                        ' corrected, and a message is shown for it.
                        If cApplication.cProcessCondMax.TemperatureValue < yConvertTo Then
                            txtTemperatureMax.Text = VB.Format(yConvertTo, cDefaults.TemperatureDisplayDigitsFormat.ToString)
                            MsgBox("Process Maximum Temperature Too Low." & vbNewLine & "Corrected temperature entered.", MsgBoxStyle.Critical, "Value Error")
                            ' The real maximum condition receives the copy's unrounded saturation
                            ' temperature in the form's unit.
                            cApplication.cProcessCondMax.TemperatureValue = ConvertTemperatureTo(cboTemperatureUnits.Text.ToString, cStmPrssInfoMax.cProcessCondMax)
                        End If
                        ' The maximum copy is released after the check.
                        cStmPrssInfoMax = Nothing

                        ' Maximum density and viscosity use the temperature that is in place after
                        ' the check.
                        SteamCalculation_Density(cApplication.cProcessCondMax)
                        SteamCalculation_Viscosity(cApplication.cProcessCondMax)
                        ' Last velocity write in the superheated case. The shared pipe data ends
                        ' this pass holding the maximum-condition velocity.
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondMax)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondMax)
                        lblDensityMax.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondMax)
                        lblViscosityMax.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityMax.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                    Else
                        ' Provisional only in form; this is the last assignment of the flag in the
                        ' superheated case, so it stands.
                        bDataComplete = False
                    End If
            End Select
        Else
            ' All non-steam fluids need flow rate, temperature and pressure per condition. If
            ' cboFluidType matches none of the six cases below, the flag is still set True and
            ' CollectApplicationData still runs, but nothing is computed or displayed.
            If txtFlowRateMin.Text <> "" And txtTemperatureMin.Text <> "" And txtPressureMin.Text <> "" Then
                bDataComplete = True
                ' Application Information
                CollectApplicationData()
                ' Process Minimum Data
                Select Case cboFluidType.Text
                    ' Gas uses the real-gas routines, while Other Gas uses the ideal-gas routines.
                    ' Both refresh the standard and normal densities only in the minimum block.
                    Case "Gas" 'gas
                        RealGasCalculation_Density(cApplication.cProcessCondMin)
                        RealGasCalculation_Density(cApplication.cStandardConditions)
                        RealGasCalculation_Density(cApplication.cNormalConditions)
                        RealGasCalculation_Viscosity(cApplication.cProcessCondMin)
                        ' Velocity follows density and viscosity, and is stored on the shared pipe
                        ' data for the display step below.
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondMin)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondMin)
                        lblDensityMin.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondMin)
                        lblViscosityMin.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityMin.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)

                    ' Other Gas: ideal-gas density for the process, standard and normal
                    ' conditions, then ideal-gas viscosity for the process condition.
                    Case "Other Gas" 'other gas
                        IdealGasCalculation_Density(cApplication.cProcessCondMin)
                        IdealGasCalculation_Density(cApplication.cStandardConditions)
                        IdealGasCalculation_Density(cApplication.cNormalConditions)
                        IdealGasCalculation_Viscosity(cApplication.cProcessCondMin)
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondMin)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondMin)
                        lblDensityMin.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondMin)
                        lblViscosityMin.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityMin.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                    ' Liquid is the only fluid type that refreshes the standard and normal
                    ' densities in all three condition blocks, not just the minimum one.
                    Case "Liquid" 'liquid
                        LiquidCalculation_Density(cApplication.cProcessCondMin)
                        LiquidCalculation_Density(cApplication.cStandardConditions)
                        LiquidCalculation_Density(cApplication.cNormalConditions)
                        LiquidCalculation_Viscosity(cApplication.cProcessCondMin)
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondMin)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondMin)
                        lblDensityMin.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondMin)
                        lblViscosityMin.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityMin.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                    ' Water refreshes the standard and normal densities in this minimum block
                    ' only.
                    Case "Water" 'water
                        WaterCalculation_Density(cApplication.cProcessCondMin)
                        WaterCalculation_Density(cApplication.cStandardConditions)
                        WaterCalculation_Density(cApplication.cNormalConditions)
                        WaterCalculation_Viscosity(cApplication.cProcessCondMin)
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondMin)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondMin)
                        lblDensityMin.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondMin)
                        lblViscosityMin.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityMin.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                    ' Other Liquid follows the same pattern as Water, with its own density and
                    ' viscosity routines.
                    Case "Other Liquid" 'other liquid
                        OtherLiquidCalculation_Density(cApplication.cProcessCondMin)
                        OtherLiquidCalculation_Density(cApplication.cStandardConditions)
                        OtherLiquidCalculation_Density(cApplication.cNormalConditions)
                        OtherLiquidCalculation_Viscosity(cApplication.cProcessCondMin)
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondMin)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondMin)
                        lblDensityMin.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondMin)
                        lblViscosityMin.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityMin.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                    ' Liquified Gas also refreshes the standard and normal densities only in the
                    ' minimum block.
                    Case "Liquified Gas" 'liquified gas
                        LiquifiedGasCalculation_Density(cApplication.cProcessCondMin)
                        LiquifiedGasCalculation_Density(cApplication.cStandardConditions)
                        LiquifiedGasCalculation_Density(cApplication.cNormalConditions)
                        LiquifiedGasCalculation_Viscosity(cApplication.cProcessCondMin)
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondMin)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondMin)
                        lblDensityMin.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondMin)
                        lblViscosityMin.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityMin.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                End Select
            Else
                ' Provisional, because the nominal and maximum checks below reassign the flag.
                bDataComplete = False
            End If

            ' Nominal block for the non-steam fluids. It repeats the field check, then branches
            ' again on cboFluidType.
            If txtFlowRateNom.Text <> "" And txtTemperatureNom.Text <> "" And txtPressureNom.Text <> "" Then
                bDataComplete = True
                ' Application Information
                CollectApplicationData()
                ' Process Nominal Data
                Select Case cboFluidType.Text
                    ' Gas, nominal: only the nominal process condition is computed here, and the
                    ' standard and normal densities are left untouched.
                    Case "Gas" 'gas
                        RealGasCalculation_Density(cApplication.cProcessCondNom)
                        RealGasCalculation_Viscosity(cApplication.cProcessCondNom)
                        ' This overwrites the shared pipe velocity left by the minimum block.
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondNom)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondNom)
                        lblDensityNom.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondNom)
                        lblViscosityNom.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityNom.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                    ' Other Gas, nominal: ideal-gas density and viscosity for the nominal
                    ' condition only.
                    Case "Other Gas" 'other gas
                        IdealGasCalculation_Density(cApplication.cProcessCondNom)
                        IdealGasCalculation_Viscosity(cApplication.cProcessCondNom)
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondNom)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondNom)
                        lblDensityNom.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondNom)
                        lblViscosityNom.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityNom.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                    ' Liquid recomputes the standard and normal densities here as well, so they
                    ' end this pass with whatever this nominal block's calls produced.
                    Case "Liquid" 'liquid
                        LiquidCalculation_Density(cApplication.cProcessCondNom)
                        LiquidCalculation_Density(cApplication.cStandardConditions)
                        LiquidCalculation_Density(cApplication.cNormalConditions)
                        LiquidCalculation_Viscosity(cApplication.cProcessCondNom)
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondNom)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondNom)
                        lblDensityNom.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondNom)
                        lblViscosityNom.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityNom.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                    ' Water, nominal: the reference-condition densities are not recomputed here.
                    Case "Water" 'water
                        WaterCalculation_Density(cApplication.cProcessCondNom)
                        WaterCalculation_Viscosity(cApplication.cProcessCondNom)
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondNom)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondNom)
                        lblDensityNom.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondNom)
                        lblViscosityNom.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityNom.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                    ' Other Liquid, nominal: only the nominal condition is computed.
                    Case "Other Liquid" 'other liquid
                        OtherLiquidCalculation_Density(cApplication.cProcessCondNom)
                        OtherLiquidCalculation_Viscosity(cApplication.cProcessCondNom)
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondNom)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondNom)
                        lblDensityNom.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondNom)
                        lblViscosityNom.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityNom.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                    ' Liquified Gas, nominal: only the nominal condition is computed.
                    Case "Liquified Gas" 'liquified gas
                        LiquifiedGasCalculation_Density(cApplication.cProcessCondNom)
                        LiquifiedGasCalculation_Viscosity(cApplication.cProcessCondNom)
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondNom)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondNom)
                        lblDensityNom.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondNom)
                        lblViscosityNom.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityNom.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                End Select
            Else
                ' Provisional, because the maximum check below has the last word on the flag.
                bDataComplete = False
            End If

            ' Maximum block for the non-steam fluids. It is the last check, so it decides
            ' bDataComplete for these fluids.
            If txtFlowRateMax.Text <> "" And txtTemperatureMax.Text <> "" And txtPressureMax.Text <> "" Then
                bDataComplete = True
                ' Application Information
                CollectApplicationData()
                ' Process Maximum Data
                Select Case cboFluidType.Text
                    ' Gas, maximum: the last real-gas computation in this pass. The shared pipe
                    ' velocity ends holding the maximum value.
                    Case "Gas" 'gas
                        RealGasCalculation_Density(cApplication.cProcessCondMax)
                        RealGasCalculation_Viscosity(cApplication.cProcessCondMax)
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondMax)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondMax)
                        lblDensityMax.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondMax)
                        lblViscosityMax.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityMax.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                    ' Other Gas, maximum: ideal-gas density and viscosity for the maximum
                    ' condition only.
                    Case "Other Gas" 'other gas
                        IdealGasCalculation_Density(cApplication.cProcessCondMax)
                        IdealGasCalculation_Viscosity(cApplication.cProcessCondMax)
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondMax)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondMax)
                        lblDensityMax.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondMax)
                        lblViscosityMax.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityMax.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                    ' Liquid, maximum: a third refresh of the standard and normal densities, done
                    ' from within the maximum block.
                    Case "Liquid" 'liquid
                        LiquidCalculation_Density(cApplication.cProcessCondMax)
                        LiquidCalculation_Density(cApplication.cStandardConditions)
                        LiquidCalculation_Density(cApplication.cNormalConditions)
                        LiquidCalculation_Viscosity(cApplication.cProcessCondMax)
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondMax)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondMax)
                        lblDensityMax.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondMax)
                        lblViscosityMax.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityMax.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                    ' Water, maximum: only the maximum condition is computed.
                    Case "Water" 'water
                        WaterCalculation_Density(cApplication.cProcessCondMax)
                        WaterCalculation_Viscosity(cApplication.cProcessCondMax)
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondMax)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondMax)
                        lblDensityMax.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondMax)
                        lblViscosityMax.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityMax.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                    ' Other Liquid, maximum: only the maximum condition is computed.
                    Case "Other Liquid" 'other liquid
                        OtherLiquidCalculation_Density(cApplication.cProcessCondMax)
                        OtherLiquidCalculation_Viscosity(cApplication.cProcessCondMax)
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondMax)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondMax)
                        lblDensityMax.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondMax)
                        lblViscosityMax.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityMax.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                    ' Liquified Gas, maximum: only the maximum condition is computed.
                    Case "Liquified Gas" 'liquified gas
                        LiquifiedGasCalculation_Density(cApplication.cProcessCondMax)
                        LiquifiedGasCalculation_Viscosity(cApplication.cProcessCondMax)
                        FluidCalculation_Velocity(cApplication.cPipeData, cApplication.cProcessCondMax)
                        'Now assign this data to the proper place
                        yConvertTo = ConvertDensityTo(cDefaults.OutputDensity, cApplication.cProcessCondMax)
                        lblDensityMax.Text = VB.Format(yConvertTo, cDefaults.DensityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertViscosityTo(cDefaults.OutputViscosity, cApplication.cProcessCondMax)
                        lblViscosityMax.Text = VB.Format(yConvertTo, cDefaults.ViscosityDisplayDigitsFormat.ToString)
                        yConvertTo = ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData)
                        lblPipeVelocityMax.Text = VB.Format(yConvertTo, cDefaults.VelocityDisplayDigitsFormat.ToString)
                End Select
            Else
                ' Final assignment for the non-steam fluids when any maximum field is empty.
                bDataComplete = False
            End If
        End If

        ' This decides which commands are available from the flag value left by the last check.
        ' Sizing, print and print preview follow the flag directly.
        If bDataComplete Then
            btnSizeMeters.Enabled = True
            Me.mnuSizeMeters.Enabled = True
            Me.mnuPrint.Enabled = True
            Me.mnuPrintPreview.Enabled = True

            ' The store button and toolbar button 6 are turned on only when the flag is True and
            ' bApplicationChangesMade is set. If the data is complete but nothing has changed,
            ' both keep whatever state they already had.
            If bApplicationChangesMade Then
                ' Toolbar button 6 is enabled and disabled together with btnDatabaseStore in both
                ' branches.
                ToolBar1.Buttons.Item(6).Enabled = True
                btnDatabaseStore.Enabled = True
            End If
        Else
            ' Incomplete data disables every command this method manages, including the store
            ' controls, whether or not changes are pending.
            btnSizeMeters.Enabled = False
            btnDatabaseStore.Enabled = False
            ToolBar1.Buttons.Item(6).Enabled = False
            Me.mnuSizeMeters.Enabled = False
            Me.mnuPrint.Enabled = False
            Me.mnuPrintPreview.Enabled = False
        End If
    End Sub

End Class
