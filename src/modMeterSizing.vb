Module modMeterSizing
    ''' <summary>
    ''' Runs every sizing step for each meter in colSizedMeters and stores the results on that meter
    ''' object. ApplicationGoodness must stay last, because ReynoldsMin can clear
    ''' ApplicationSuitability and the text it writes has to reflect that.
    ''' </summary>
    Public Sub DoSizing()
        Dim cMeters As clsSizedMeters

        For Each cMeters In colSizedMeters
            ' minimum and maximum flow values
            MinimumFlow(cMeters)
            MaximumFlow(cMeters)

            ' delta pressure values
            DeltaPressure(cMeters)

            ' reynolds numbers at max and min flows
            ReynoldsMin(cMeters)
            ReynoldsMax(cMeters)

            ' velocities at min, nom, and max flows
            VelocityMin(cMeters, cApplication.cProcessCondMin)
            VelocityNom(cMeters, cApplication.cProcessCondNom)
            VelocityMax(cMeters, cApplication.cProcessCondMax)

            ApplicationGoodness(cMeters)
        Next
        cMeters = Nothing

    End Sub

    '#######################################################################################
    Public Function MinimumFlow(ByRef cMeters As clsSizedMeters) As Double
        ' calculate minimum and maximum flows from velocity
        Dim pipedata As New clsPipeData
        ' The meter minimum flow is the minimum measurable velocity times the bore area, first in
        ' ft^3/sec and then in the unit entered for minimum flow. For example, 1 ft/sec through
        ' 0.1 ft^2 gives 0.1 ft^3/sec, which is 6 ft^3/min.
        Dim ProcessConditions As New clsProcessCondition

        'Check if MeterType is M22 or M23
        If cMeters.MeterType = "MODEL_M22" Then
            ' Any MeterType other than exactly "MODEL_M22" takes the M23 path.
            pipedata.PipeInsideDiameter = cMeters.cMeterM22.MeterInsideDiameter
            pipedata.ApplicationPipeUnits = cMeters.cMeterM22.MeterInsideDiameterUnit
        Else
            pipedata.PipeInsideDiameter = cMeters.cMeterM23.MeterInsideDiameter
            pipedata.ApplicationPipeUnits = cMeters.cMeterM23.MeterInsideDiameterUnit
        End If
        ' get pipe data

        MinMeasuredVelocity(pipedata, cMeters)

        ' calculate pipe area
        pipedata.PipeAreaValue = CONST_PI * (pipedata.PipeInsideDiameter / 2) ^ 2
        pipedata.PipeAreaUnits = cApplication.cPipeData.ApplicationPipeUnits

        ' fill in properties of calculated process condition (same as those for chosen process condition)
        ProcessConditions.DensityValue = cApplication.cProcessCondMin.DensityValue
        ' Density and viscosity are copied so that ConvertFlowRateTo sees the fluid properties of
        ' the minimum condition.
        ProcessConditions.DensityUnit = cApplication.cProcessCondMin.DensityUnit

        ProcessConditions.ViscosityValue = cApplication.cProcessCondMin.ViscosityValue
        ProcessConditions.ViscosityUnit = cApplication.cProcessCondMin.ViscosityUnit

        ' Reynolds Number  = (Velocity * Diameter) / absolute Viscosity
        ' This number is dimensionless except for the viscosity which is (lb)/(ft.sec)
        ' The defined viscosity are converted to this value units
        ProcessConditions.FlowRateValue = pipedata.PipeVelocityValue * ConvertAreaTo("ft", pipedata)
        ProcessConditions.FlowRateUnit = "ft^3"
        ProcessConditions.FlowRateTime = "sec"
        ' The value is converted while unit and time still hold ft^3 and sec; only afterwards are
        ' they replaced with the entered unit and time, so swapping these steps would convert from
        ' the wrong unit.
        ProcessConditions.FlowRateValue = ConvertFlowRateTo(cApplication.cProcessCondMin.FlowRateUnit & "/" & cApplication.cProcessCondMin.FlowRateTime, ProcessConditions, cApplication)
        ProcessConditions.FlowRateUnit = cApplication.cProcessCondMin.FlowRateUnit
        ProcessConditions.FlowRateTime = cApplication.cProcessCondMin.FlowRateTime
        ' The warning is set only when the meter minimum exceeds the entered minimum; otherwise
        ' MinFlowWarning keeps whatever it held before.
        If ProcessConditions.FlowRateValue > cApplication.cProcessCondMin.FlowRateValue Then
            cMeters.MinFlowWarning = "Entered minimum less than meter minimum"
        End If
        cMeters.MeterMinimumFlow = ProcessConditions.FlowRateValue
        cMeters.MeterMinimumFlowUnit = ProcessConditions.FlowRateUnit & "/" & ProcessConditions.FlowRateTime

        pipedata = Nothing

    End Function

    '#######################################################################################
    Public Sub MinMeasuredVelocity(ByRef cData As clsPipeData, ByRef cMeters As clsSizedMeters)
        ' Works out the lowest velocity the meter measures and writes it into cData in ft/sec,
        ' overwriting any velocity already there. The base criterion is Reynolds number 5000,
        ' turned into a velocity using the minimum process condition.
        With cMeters
            Dim MinimumMeasuredVel As Double
            Dim GasMinimumVel As Double
            Dim strMeterSizeName As String

            If .MeterType = "MODEL_M22" Then
                strMeterSizeName = .cMeterM22.MeterSizeName.ToString()
                Select Case strMeterSizeName
                    Case Is = "8 Inch"
                        MinimumMeasuredVel = 5000.0
                    Case Is = "6 Inch"
                        MinimumMeasuredVel = 5000.0
                    Case Else
                        MinimumMeasuredVel = 5000.0

                End Select
            Else
                MinimumMeasuredVel = 5000.0

            End If

            ' minimum measured velocity for commercial pipe sizes is assumed
            ' corresponding to Re = 5000
            If cMeters.MeterType = "MODEL_M22" Then
                ' M22 uses its own bore in inches, while the other path always uses a 1.095 in
                ' diameter whatever the meter size.
                MinimumMeasuredVel = CalcVelocityFromRe(MinimumMeasuredVel, ConvertPipeID_To("in", cData), cApplication.cProcessCondMin)
            Else
                MinimumMeasuredVel = CalcVelocityFromRe(MinimumMeasuredVel, INSERTION_ID, cApplication.cProcessCondMin)
            End If
            ' In the past, the minimum measured velocity criterion for
            '  commercial pipe size (0.5 ft/s) was too high
            If cApplication.ApplicationFluidType = "Liquid" Or cApplication.ApplicationFluidType = "Water" Or cApplication.ApplicationFluidType = "Other Liquid" Then
                ' For liquids, the Reynolds-based velocity is floored at 1 ft/sec. Fluid type
                ' strings must match exactly, and any other value takes the gas branch.
                If MinimumMeasuredVel < 1.0 Then MinimumMeasuredVel = 1

            Else
                ' for gas the below criterion is better than Re = 5000.
                GasMinimumVel = Math.Sqrt(25 / (ConvertDensityTo("lb/ft^3", cApplication.cProcessCondMin)))

                ' The gas criterion is rho * v^2 of at least 25, with rho in lb/ft^3. For example,
                ' 0.25 lb/ft^3 gives sqrt(25 / 0.25) = 10 ft/sec. The larger of this and the
                ' Reynolds-based velocity is kept.
                If GasMinimumVel > MinimumMeasuredVel Then MinimumMeasuredVel = GasMinimumVel

            End If

            ' Callers read this velocity back from cData and multiply it by an area in ft^2, so
            ' the unit must stay ft/sec.
            cData.PipeVelocityValue = MinimumMeasuredVel
            cData.PipeVelocityUnit = "ft/sec"

        End With

    End Sub

    '#######################################################################################
    Public Sub MaximumFlow(ByRef cMeters As clsSizedMeters)
        ' calculate minimum and maximum flows from velocity

        Dim pipedata As New clsPipeData
        Dim ProcessConditions As New clsProcessCondition
        Dim MaximumInsideDiameter As Double
        Dim MaxFlowVelocity As Double
        'Check if MeterType is M22 or M23
        MaxFlowVelocity = 15000000

        If cMeters.MeterType = "MODEL_M22" Then
            pipedata.PipeInsideDiameter = cMeters.cMeterM22.MeterInsideDiameter
            pipedata.ApplicationPipeUnits = cMeters.cMeterM22.MeterInsideDiameterUnit
        Else
            pipedata.PipeInsideDiameter = cMeters.cMeterM23.MeterInsideDiameter
            pipedata.ApplicationPipeUnits = cMeters.cMeterM23.MeterInsideDiameterUnit
        End If

        ' get pipe data
        ' liquid max flow velocity must not exceed 30ft/s
        ' for gases max flow velocity depends on pipe diameter
        If cMeters.MeterType = "MODEL_M22" Then

            ' Only M22 sizes the gas limit by its bore. The fixed 1.095 used otherwise lies above
            ' every threshold below, so that path keeps 300.
            MaximumInsideDiameter = pipedata.PipeInsideDiameter
        Else
            MaximumInsideDiameter = INSERTION_ID
        End If

        If cApplication.ApplicationFluidType = "Liquid" Or cApplication.ApplicationFluidType = "Water" Or cApplication.ApplicationFluidType = "Other Liquid" Then
            ' MaxFlowVelocity starts at 15000000, above both caps, so liquids always end at 30
            ' ft/sec.
            If MaxFlowVelocity > MAX_LIQUID_VEL Or cMeters.MeterType = "MODEL_M23" Then MaxFlowVelocity = MAX_LIQUID_VEL

        Else
            ' gas velocity criteria according to ISO
            ' Meter Limits for Velocity are 300 for M22 size > 10 inch,275 for M22 size 6-10, 250 for M22 size 1.5-6,
            '                               175 for M22 size < 1.5
            '                               300 for m23
            If MaxFlowVelocity > MAX_GAS_VEL Or cMeters.MeterType = "MODEL_M23" Then MaxFlowVelocity = MAX_GAS_VEL
            ' The checks run from largest to smallest diameter, so the last true one wins and
            ' reordering them changes the result. For example, a diameter of 0.5 passes all three
            ' and ends at 175, while 0.8 ends at 250. The diameter is compared in the meter's own
            ' unit, as stored.
            If MaximumInsideDiameter <= 0.958 Then MaxFlowVelocity = MAX_1_GAS_VEL
            If MaximumInsideDiameter <= 0.743 Then MaxFlowVelocity = MAX_3_4_GAS_VEL
            If MaximumInsideDiameter <= 0.547 Then MaxFlowVelocity = MAX_1_2_GAS_VEL

        End If

        ' calculate pipe area
        pipedata.PipeAreaValue = CONST_PI * (pipedata.PipeInsideDiameter / 2) ^ 2
        pipedata.PipeAreaUnits = cApplication.cPipeData.ApplicationPipeUnits

        ' fill in properties of calculated process condition (same as those for chosen process condition)
        ProcessConditions.DensityValue = cApplication.cProcessCondMax.DensityValue
        ProcessConditions.DensityUnit = cApplication.cProcessCondMax.DensityUnit

        ' Reynolds Number  = (Velocity * Diameter) / absolute Viscosity
        ' This number is dimensionless except for the viscosity which is (lb)/(ft.sec)
        ' The defined viscosity are converted to this value units
        ProcessConditions.FlowRateValue = MaxFlowVelocity * ConvertAreaTo("ft", pipedata)
        ' For example, 30 ft/sec through 0.05 ft^2 gives 1.5 ft^3/sec before conversion.
        ProcessConditions.FlowRateUnit = "ft^3"
        ProcessConditions.FlowRateTime = "sec"
        ProcessConditions.FlowRateValue = ConvertFlowRateTo(cApplication.cProcessCondMax.FlowRateUnit & "/" & cApplication.cProcessCondMax.FlowRateTime, ProcessConditions, cApplication)
        ProcessConditions.FlowRateUnit = cApplication.cProcessCondMax.FlowRateUnit
        ProcessConditions.FlowRateTime = cApplication.cProcessCondMax.FlowRateTime
        cMeters.MeterMaximumFlow = ProcessConditions.FlowRateValue
        cMeters.MeterMaximumFlowUnit = ProcessConditions.FlowRateUnit & "/" & ProcessConditions.FlowRateTime
        ' Set only when the meter maximum is below the entered maximum; there is no Else that
        ' clears an earlier warning.
        If ProcessConditions.FlowRateValue < cApplication.cProcessCondMax.FlowRateValue Then cMeters.MaxFlowWarning = "Entered maximum greater than meter maximum"

        pipedata = Nothing
        ProcessConditions = Nothing

    End Sub

    'Sub to calculate the delta pressure for clsSizedMeters class

    '#######################################################################################
    Public Sub DeltaPressure(ByRef cMeters As clsSizedMeters)
        ' Old Sizer uses the formula at NOV 99
        ' CDP = 0.0002400 * Rho(lb/ft3) * (Q^2)/(d^4)
        ' Where Q(ft3/s) is the volumetric flow rate of water at 68 F
        ' Where d(in) = Pipe inside diameter
        '       Rho = Density of water at 68 F
        '       Q = .5 * d^2 //calculating it at .5*area.... velocity
        ' Sub to calculate the pressure drop at maximum velocity flow
        ' Pressure drop, V^2 relation, CI/CF design < 0.2 < 0.2800
        ' default length units for pipe area is "in"
        ' We added Case statement, so entered units need not be in inches now.
        'Check is for meterM23 size area <= 25
        Dim dblPressureDrop As Double
        ' Pressure drop at maximum flow is 0.00024 * rho (lb/ft^3) * v^2 (ft/sec), taken as psi.
        ' For example, water near 62.3 lb/ft^3 at 10 ft/sec gives 0.00024 * 62.3 * 100, which is
        ' about 1.50 psi.
        Dim pipedata As New clsPipeData
        Dim ProcessConditions As New clsProcessCondition

        Dim MaximumVelocity As New clsPipeData


        If cMeters.MeterType = "MODEL_M22" Then
            pipedata.PipeInsideDiameter = cMeters.cMeterM22.MeterInsideDiameter
            pipedata.ApplicationPipeUnits = cMeters.cMeterM22.MeterInsideDiameterUnit

            ' For M22, MaximumVelocity becomes the same object as pipedata. The velocity later
            ' written into MaximumVelocity is therefore what the pressure formula reads as
            ' pipedata.PipeVelocityValue.
            MaximumVelocity = pipedata
        Else
            pipedata.PipeInsideDiameter = cMeters.cMeterM23.MeterInsideDiameter
            pipedata.ApplicationPipeUnits = cMeters.cMeterM23.MeterInsideDiameterUnit

            MaximumVelocity.PipeInsideDiameter = INSERTION_ID
            MaximumVelocity.ApplicationPipeUnits = "in"

        End If

        'Pipe area value for the pipe diameter
        pipedata.PipeAreaValue = CONST_PI * ((ConvertPipeID_To("in", pipedata)) / 2) ^ 2
        ' The area here always comes from the ID converted to inches, so the 25 limit below is in
        ' square inches. For example, a 4 in bore gives 3.1415925 * 2^2 = 12.57 in^2, and 25 in^2
        ' is reached at a bore of about 5.64 in.
        pipedata.PipeAreaUnits = "in"

        'Check is for meterM23 size area <= 25
        If cMeters.MeterType = "MODEL_M23" And pipedata.PipeAreaValue > 25 Then
            ' M23 bores above 25 in^2 report a pressure drop of 0, which is still converted and
            ' stored below.
            dblPressureDrop = 0.0
        Else
            'limit velocity at maximum flow = default maximum velocity
            'not exceed TOP recommendation


            '' we have calculated area in inches from ID, but what is the units of velocity.Length????????????????
            'due to which function FluidCalculation_Velocity gets affected.
            '' for liquid velocity = 30 ft/s. for gases liquid velocity is a function of flow area.
            '' Inside diameter   6 inches, max flow velocity = 275 ft/s
            '' Inside diameter 1.5 inches, max flow velocity = 175 ft/s
            '' linearly interpolated in between

            'this procedure calculates the area by formula = Math.PI * ((pipedata.PipeInsideDiameter / 2) ^ 2)
            MaximumVelocity.PipeVelocityValue = FluidCalculation_Velocity(pipedata, cApplication.cProcessCondMax)
            MaximumVelocity.PipeVelocityUnit = "ft/sec"
            CheckVelocity(MaximumVelocity, cMeters)
            '  Returns the value of the pressure in MAXVELOCITY and, given the correlated velocity and process rate
            '  of the pipe and returns the value of the delta P
            dblPressureDrop = 0.00024 * ConvertDensityTo("lb/ft^3", cApplication.cProcessCondMax) * ((pipedata.PipeVelocityValue) ^ 2)

        End If

        'PressureValue NOV 99
        'Maximum Velocity / Square * area in inches * 0.000024 gives Maximum Pressure Drop

        ProcessConditions.PressureValue = dblPressureDrop
        ProcessConditions.PressureUnit = "psi"
        ' The result is tagged absolute so that the "-A" target unit converts it, and the stored
        ' unit string carries the same suffix.
        ProcessConditions.PressureGuageAbsolute = "A"
        ' Process condition dblPressureDrop in Psi_A

        dblPressureDrop = ConvertPressureTo(cDefaults.OutputPressureDrop & "-A", ProcessConditions)

        'Return the output value from process condition function back to meter class.
        cMeters.PressureDrop = dblPressureDrop
        cMeters.PressureDropUnits = cDefaults.OutputPressureDrop & "-A"

        pipedata = Nothing
        MaximumVelocity = Nothing
        ProcessConditions = Nothing

    End Sub

    '#######################################################################################
    Public Sub ReynoldsMin(ByRef cMeters As clsSizedMeters)
        ' calculate Reynolds number at minimum flow
        Dim pipedata As New clsPipeData
        ' Velocity is worked out from the meter bore held in pipedata, while the Reynolds number
        ' uses NewPipeData. That is the same object for M22, and a fixed 1.095 in diameter
        ' otherwise.
        Dim NewPipeData As New clsPipeData
        If cMeters.MeterType = "MODEL_M22" Then
            pipedata.PipeInsideDiameter = cMeters.cMeterM22.MeterInsideDiameter
            pipedata.ApplicationPipeUnits = cMeters.cMeterM22.MeterInsideDiameterUnit
            NewPipeData = pipedata
        Else
            pipedata.PipeInsideDiameter = cMeters.cMeterM23.MeterInsideDiameter
            pipedata.ApplicationPipeUnits = cMeters.cMeterM23.MeterInsideDiameterUnit
            NewPipeData.PipeInsideDiameter = INSERTION_ID
            NewPipeData.ApplicationPipeUnits = "in"
        End If
        ' get pipe data
        ' minimum pipe diameter = 2.83 inches
        ' cross-section area = 6.283 in^2
        ' get velocity at minimum flow
        NewPipeData.PipeVelocityValue = FluidCalculation_Velocity(pipedata, cApplication.cProcessCondMin)
        NewPipeData.PipeVelocityUnit = "ft/sec"

        ' Reynolds Number  = (Velocity * Diameter) / absolute Viscosity
        ' This number is dimensionless except for the viscosity which is (lb)/(ft.sec)
        ' The defined viscosities are converted to this value units
        Dim dblMinimumReynolds As Double
        dblMinimumReynolds = CalculateReynoldsNumber(NewPipeData, cApplication.cProcessCondMin)

        ' And binds tighter than Or, so this reads as (M22 with a bore under 3 in) Or M23.
        If cMeters.MeterType = "MODEL_M22" And ConvertPipeID_To("in", NewPipeData) < 3.0 Or cMeters.MeterType = "MODEL_M23" Then
            ' In this branch the rating is reset first, so it ends at 0, -25 or -10. In the Else
            ' branch it is decremented from whatever value it held before.
            cMeters.MinReyRating = 0

            Select Case dblMinimumReynolds
                ' Case order matters here: below 5000 must be tested before below 20000. Below
                ' 5000 marks the meter unsuitable, and nothing in this module sets
                ' ApplicationSuitability back to True.
                Case Is < 5000
                    cMeters.MinReyRating = 0
                    cMeters.MinReyWarning = "Below minimum Reynolds value"
                    cMeters.ApplicationSuitability = False
                ' From 5000 up to 20000 the code warns but leaves suitability unchanged. From
                ' 20000 up, MinReyWarning is left as it was.
                Case Is < 20000
                    cMeters.MinReyRating -= 25
                    cMeters.MinReyWarning = "Low Reynolds value"
                Case Else
                    cMeters.MinReyRating -= 10
            End Select
        Else
            Select Case dblMinimumReynolds
                Case Is < 5000
                    cMeters.MinReyRating = 0
                    cMeters.MinReyWarning = "Below minimum Reynolds value"
                    cMeters.ApplicationSuitability = False
                Case Is < 20000
                    cMeters.MinReyRating -= 25
                    cMeters.MinReyWarning = "Low Reynolds value"
                Case Else
                    cMeters.MinReyRating -= 10
            End Select
        End If
        cMeters.MinimumReynolds = dblMinimumReynolds

        pipedata = Nothing
        NewPipeData = Nothing
    End Sub

    '#######################################################################################
    Public Sub ReynoldsMax(ByRef cMeters As clsSizedMeters)
        ' calculate Reynolds number at maximum flow
        Dim pipedata As New clsPipeData
        Dim NewPipeData As New clsPipeData

        If cMeters.MeterType = "MODEL_M22" Then
            pipedata.PipeInsideDiameter = cMeters.cMeterM22.MeterInsideDiameter
            pipedata.ApplicationPipeUnits = cMeters.cMeterM22.MeterInsideDiameterUnit
            NewPipeData = pipedata


        Else
            pipedata.PipeInsideDiameter = cMeters.cMeterM23.MeterInsideDiameter
            pipedata.ApplicationPipeUnits = cMeters.cMeterM23.MeterInsideDiameterUnit
            NewPipeData.PipeInsideDiameter = INSERTION_ID
            NewPipeData.ApplicationPipeUnits = "in"

        End If

        ' get pipe data
        ' minimum pipe diameter = 2.83 inches
        ' cross-section area = 6.283 in^2
        ' get velocity at maximum flow
        NewPipeData.PipeVelocityValue = FluidCalculation_Velocity(pipedata, cApplication.cProcessCondMax)
        NewPipeData.PipeVelocityUnit = "ft/sec"

        ' Reynolds Number  = (Velocity * Diameter) / absolute Viscosity
        ' This number is dimensionless except for the viscosity which is (lb)/(ft.sec)
        ' The defined viscosities are converted to this value units

        Dim dblMaximumReynolds As Double
        ' Stored only; no rating or warning is derived from the maximum Reynolds number.
        dblMaximumReynolds = CalculateReynoldsNumber(NewPipeData, cApplication.cProcessCondMax)
        cMeters.MaximumReynolds = dblMaximumReynolds


        pipedata = Nothing
        NewPipeData = Nothing
    End Sub

    '#######################################################################################
    Public Sub VelocityMin(ByRef cMeters As clsSizedMeters, ByRef ProcessConditions As clsProcessCondition)
        ' calculate minimum velocity for calculations
        Dim pipedata As New clsPipeData
        ' The ProcessConditions argument picks the flow point. VelocityNom and VelocityMax repeat
        ' these steps for their own points and fields.
        Dim NewPipeData As New clsPipeData

        If cMeters.MeterType = "MODEL_M22" Then
            pipedata.PipeInsideDiameter = cMeters.cMeterM22.MeterInsideDiameter
            pipedata.ApplicationPipeUnits = cMeters.cMeterM22.MeterInsideDiameterUnit
            NewPipeData = pipedata


        Else
            pipedata.PipeInsideDiameter = cMeters.cMeterM23.MeterInsideDiameter
            pipedata.ApplicationPipeUnits = cMeters.cMeterM23.MeterInsideDiameterUnit
            NewPipeData.PipeInsideDiameter = INSERTION_ID
            NewPipeData.ApplicationPipeUnits = "in"
        End If

        ' get pipe data
        ' minimum pipe diameter = 2.83 inches
        ' cross-section area = 6.283 in^2
        ' get velocity at minimum flow
        NewPipeData.PipeVelocityValue = FluidCalculation_Velocity(pipedata, ProcessConditions)
        ' For M22, pipedata and NewPipeData are one object, so the ConvertVelocityTo call below
        ' reads this velocity through pipedata.
        NewPipeData.PipeVelocityUnit = "ft/sec"

        ' recommended velocity = minimum velocity for measurement > 4 Reynolds
        cMeters.MinVelocityWarning = CheckVelocity(NewPipeData, cMeters)

        ' minimum velocity
        ' convert velocity to defaults output correctly
        cMeters.MinimumVelocity = ConvertVelocityTo(cDefaults.OutputVelocityLength.ToString & "/" & cDefaults.OutputVelocityTime.ToString, pipedata)
        ' The unit text is built exactly like the conversion target, so the value and its label
        ' agree.
        cMeters.MinimumVelocityUnit = cDefaults.OutputVelocityLength.ToString & "/" & cDefaults.OutputVelocityTime.ToString

        pipedata = Nothing
        NewPipeData = Nothing
    End Sub

    '#######################################################################################
    Public Sub VelocityNom(ByRef cMeters As clsSizedMeters, ByRef ProcessConditions As clsProcessCondition)
        ' calculate minimum velocity for calculations
        Dim pipedata As New clsPipeData
        Dim NewPipeData As New clsPipeData

        If cMeters.MeterType = "MODEL_M22" Then
            pipedata.PipeInsideDiameter = cMeters.cMeterM22.MeterInsideDiameter
            pipedata.ApplicationPipeUnits = cMeters.cMeterM22.MeterInsideDiameterUnit
            NewPipeData = pipedata


        Else
            pipedata.PipeInsideDiameter = cMeters.cMeterM23.MeterInsideDiameter
            pipedata.ApplicationPipeUnits = cMeters.cMeterM23.MeterInsideDiameterUnit
            NewPipeData.PipeInsideDiameter = INSERTION_ID
            NewPipeData.ApplicationPipeUnits = "in"
        End If

        ' get pipe data
        ' minimum pipe diameter = 2.83 inches
        ' cross-section area = 6.283 in^2
        ' get velocity at minimum flow
        NewPipeData.PipeVelocityValue = FluidCalculation_Velocity(pipedata, ProcessConditions)
        NewPipeData.PipeVelocityUnit = "ft/sec"

        cMeters.NomVelocityWarning = CheckVelocity(NewPipeData, cMeters)

        ' minimum velocity
        ' convert velocity to defaults output correctly
        cMeters.NominalVelocity = ConvertVelocityTo(cDefaults.OutputVelocityLength.ToString & "/" & cDefaults.OutputVelocityTime.ToString, pipedata)
        cMeters.NominalVelocityUnit = cDefaults.OutputVelocityLength.ToString & "/" & cDefaults.OutputVelocityTime.ToString

        pipedata = Nothing
        NewPipeData = Nothing
    End Sub

    '#######################################################################################
    Public Sub VelocityMax(ByRef cMeters As clsSizedMeters, ByRef ProcessConditions As clsProcessCondition)
        ' calculate minimum velocity for calculations
        Dim pipedata As New clsPipeData
        Dim NewPipeData As New clsPipeData

        If cMeters.MeterType = "MODEL_M22" Then
            pipedata.PipeInsideDiameter = cMeters.cMeterM22.MeterInsideDiameter
            pipedata.ApplicationPipeUnits = cMeters.cMeterM22.MeterInsideDiameterUnit
            NewPipeData = pipedata


        Else
            pipedata.PipeInsideDiameter = cMeters.cMeterM23.MeterInsideDiameter
            pipedata.ApplicationPipeUnits = cMeters.cMeterM23.MeterInsideDiameterUnit
            NewPipeData.PipeInsideDiameter = INSERTION_ID
            NewPipeData.ApplicationPipeUnits = "in"
        End If

        ' get pipe data
        ' minimum pipe diameter = 2.83 inches
        ' cross-section area = 6.283 in^2
        ' get velocity at minimum flow
        NewPipeData.PipeVelocityValue = FluidCalculation_Velocity(pipedata, ProcessConditions)
        NewPipeData.PipeVelocityUnit = "ft/sec"

        cMeters.MaxVelocityWarning = CheckVelocity(NewPipeData, cMeters)

        ' minimum velocity
        ' convert velocity to defaults output correctly
        cMeters.MaximumVelocity = ConvertVelocityTo(cDefaults.OutputVelocityLength.ToString & "/" & cDefaults.OutputVelocityTime.ToString, pipedata)
        cMeters.MaximumVelocityUnit = cDefaults.OutputVelocityLength.ToString & "/" & cDefaults.OutputVelocityTime.ToString

        pipedata = Nothing
        NewPipeData = Nothing
    End Sub

    '#######################################################################################
    Public Sub VelocityRange(ByRef cMeters As clsSizedMeters)
        ' calculate velocity range
        Dim pipedata As New clsPipeData
        ' Velocity range is a percent of the usable span: (max velocity - min velocity) /
        ' (velocity limit - meter minimum velocity) * 100, all in ft/sec. For example, 5 to 20
        ' ft/sec in a liquid with a 1 ft/sec meter minimum gives 15 / 29 * 100 = 51.7%. This reads
        ' MinimumVelocity and MaximumVelocity, so VelocityMin and VelocityMax must have run for
        ' this meter first.
        Dim NewPipeData As New clsPipeData

        Dim minimumVelocity As New clsPipeData
        Dim maximumVelocity As New clsPipeData

        Dim dblMaxVelocity As Double
        Dim dblVelocityRange As Double

        If cMeters.MeterType = "MODEL_M22" Then
            pipedata.PipeInsideDiameter = cMeters.cMeterM22.MeterInsideDiameter
            pipedata.ApplicationPipeUnits = cMeters.cMeterM22.MeterInsideDiameterUnit
            NewPipeData = pipedata
        Else
            pipedata.PipeInsideDiameter = cMeters.cMeterM23.MeterInsideDiameter
            pipedata.ApplicationPipeUnits = cMeters.cMeterM23.MeterInsideDiameterUnit
            NewPipeData.PipeInsideDiameter = INSERTION_ID
            NewPipeData.ApplicationPipeUnits = "in"
        End If

        minimumVelocity.PipeVelocityValue = cMeters.MinimumVelocity
        minimumVelocity.PipeVelocityUnit = cMeters.MinimumVelocityUnit

        maximumVelocity.PipeVelocityValue = cMeters.MaximumVelocity
        maximumVelocity.PipeVelocityUnit = cMeters.MaximumVelocityUnit

        ' Stored velocities are in the output units, so both are brought back to ft/sec before
        ' subtracting.
        minimumVelocity.PipeVelocityValue = ConvertVelocityTo("ft/sec", minimumVelocity)
        minimumVelocity.PipeVelocityUnit = "ft/sec"
        maximumVelocity.PipeVelocityValue = ConvertVelocityTo("ft/sec", maximumVelocity)
        maximumVelocity.PipeVelocityUnit = "ft/sec"

        If cApplication.ApplicationFluidType = "Liquid" Or cApplication.ApplicationFluidType = "Water" Or cApplication.ApplicationFluidType = "Other Liquid" Then
            ' for liquid velocity = 30 ft/s
            dblMaxVelocity = MAX_LIQUID_VEL

        Else
            ' for gases liquid velocity is a function of flow area.
            ' Inside diameter   6 inches, max flow velocity = 275 ft/s
            ' Inside diameter 1.5 inches, max flow velocity = 175 ft/s
            ' linearly interpolated in between
            dblMaxVelocity = MAX_GAS_VEL
            ' Thresholds are applied largest first and the last true one wins. The 1.095 diameter
            ' used for the non-M22 path lands on 275.
            If ConvertPipeID_To("in", NewPipeData) <= 1.51 Then dblMaxVelocity = MAX_1_5_GAS_VEL
            If ConvertPipeID_To("in", NewPipeData) <= 0.958 Then dblMaxVelocity = MAX_1_GAS_VEL
            If ConvertPipeID_To("in", NewPipeData) <= 0.743 Then dblMaxVelocity = MAX_3_4_GAS_VEL
            If ConvertPipeID_To("in", NewPipeData) <= 0.547 Then dblMaxVelocity = MAX_1_2_GAS_VEL

        End If
        ' This overwrites the velocity in NewPipeData with the meter minimum in ft/sec; for M22,
        ' NewPipeData is also pipedata.
        MinMeasuredVelocity(NewPipeData, cMeters)
        ' If the meter minimum equals the limit, Double division gives an infinity or NaN rather
        ' than an error. NaN fails every comparison below and sets no warning.
        dblVelocityRange = ((maximumVelocity.PipeVelocityValue - minimumVelocity.PipeVelocityValue) / (dblMaxVelocity - ConvertVelocityTo("ft/sec", NewPipeData))) * 100
        ' Values under 20 and from 20 to under 40 get the two texts; from 40 to 100,
        ' VelRangeWarning is left unchanged.
        If dblVelocityRange < 40 Then
            If dblVelocityRange < 20 Then
                cMeters.VelRangeWarning = "Much Lower Than The Recommended 50%"
            Else
                cMeters.VelRangeWarning = "Lower Than The Recommended 50%"
            End If
        End If

        ' If velocity range = 100, the Meter is MAX-RANGED because
        ' Metering Capacity > Minimum plus maximum velocities
        If dblVelocityRange > 100 Then
            ' A range over 100 replaces any low-range text and marks the meter unsuitable.
            cMeters.VelRangeWarning = "The Meter Is Over-ranged"
            cMeters.ApplicationSuitability = False
        End If

        cMeters.VelocityRange = dblVelocityRange
        cMeters.VelocityRangeUnits = "%"

        minimumVelocity = Nothing
        maximumVelocity = Nothing
        pipedata = Nothing
        NewPipeData = Nothing
    End Sub

    '#######################################################################################
    Public Sub ApplicationGoodness(ByRef cMeters As clsSizedMeters)
        ' This only reads the flag, so it must run after every step that can clear
        ' ApplicationSuitability.
        If cMeters.ApplicationSuitability = False Then
            cMeters.ApplicationWarning = "Less Suitable"
            cMeters.AppWarning = True
        Else
            cMeters.ApplicationWarning = "Good"
            cMeters.AppWarning = False
        End If
    End Sub

    '#######################################################################################
    Public Sub FillDataGrid(ByRef fgSizedMeters As AxMSHierarchicalFlexGridLib.AxMSHFlexGrid, ByRef colMeters As Collection)
        Dim cMeter As clsSizedMeters
        Dim iNumberOfColumns As Integer
        Dim strMaxLabel As String
        Dim strColumnNames As String
        Dim iDataLength As Integer
        Dim sMaxSizeColumnNames As String

        ' set up labels and get flows used for pressure drop and get length of columns
        strMaxLabel = SetupGridLabels(fgSizedMeters, colMeters.Count + 1)

        ' fill the grid
        iNumberOfColumns = 0
        ' Column 0 holds the labels, so meters start at column 1. The leading "2|" is the label
        ' column's entry in the width string, and each meter adds its widest text and a "|".
        strColumnNames = "2|"

        For Each cMeter In colMeters

            iNumberOfColumns = iNumberOfColumns + 1
            'Get column width of the data and content.
            'Column names with each max data content width
            strColumnNames = strColumnNames & EnterGridData(fgSizedMeters, cMeter, iNumberOfColumns) & "|"
        Next cMeter

        iDataLength = Len(strColumnNames)
        ' Drops the trailing "|"; with no meters the string is just "2".
        sMaxSizeColumnNames = Mid(strColumnNames, 1, iDataLength - 1)
        'Resize the cells with maximum data column width.
        ResizeGridCells(fgSizedMeters, sMaxSizeColumnNames, strMaxLabel)

    End Sub

    'Resize the cells with maximum data column width.

    '#######################################################################################
    Public Sub ResizeGridCells(ByRef fgSizedMeters As AxMSHierarchicalFlexGridLib.AxMSHFlexGrid, ByVal sMaxSizeColumnNames As String, ByVal sRowHeaders As String)
        Dim colSizeConfiguration As Collection
        colSizeConfiguration = New Collection
        Dim strCell As String
        Dim icount As Integer

        ' Assigning FormatString rewrites the header text, so row 0 is saved first and written
        ' back afterwards.
        fgSizedMeters.Row = 0
        fgSizedMeters.Redraw = False

        'Get the Column name with greates data width length.
        'Column name with Maximum data content width
        'Store the column names in collection object.
        For i As Integer = 0 To fgSizedMeters.Cols(0) - 1 Step 1
            fgSizedMeters.Col = i
            strCell = fgSizedMeters.Text
            colSizeConfiguration.Add(strCell)
        Next

        ' FlexGrid sets column widths from the text in FormatString, so the widest value in each
        ' column sizes it; the added spaces give a margin.
        fgSizedMeters.FormatString = sMaxSizeColumnNames.ToString() & "   "
        fgSizedMeters.FormatString = sRowHeaders.ToString() & "   "

        icount = 0
        fgSizedMeters.Row = 0
        For Each strCell In colSizeConfiguration
            fgSizedMeters.Col = icount
            fgSizedMeters.Text = strCell.ToString()
            icount = icount + 1
        Next

        fgSizedMeters.Redraw = True
        colSizeConfiguration = Nothing
    End Sub

    '#######################################################################################
    Public Function EnterGridData(ByRef fgSizedMeters As AxMSHierarchicalFlexGridLib.AxMSHFlexGrid, ByRef cMeter As clsSizedMeters, ByVal iColumnCounter As Integer) As String
        'This function enters data as Row by row and
        'Measures the column width of each row and calculates the maximum width of a column
        Dim iMaxWidth As Integer
        Dim sResultData As String
        Dim iIndex As Integer
        ' A label with AutoSize and the grid's font measures the width of each text; the widest
        ' string is returned for FormatString.
        Dim utilLabel As New Label
        Dim dvApplication As New DataView

        utilLabel.AutoSize = True
        utilLabel.Font = fgSizedMeters.Font
        ' Under Mono a label with AutoSize takes its width only inside a parent.
        utilLabel.Parent = New Panel

        iMaxWidth = 0
        sResultData = ""

        fgSizedMeters.Redraw = False
        ' Row positions 0 to 10 must match the labels in SetupGridLabels and the warning rows in
        ' GetMeterSizingWarnings.
        fgSizedMeters.Col = iColumnCounter
        fgSizedMeters.Row = 0
        If cMeter.MeterType = "MODEL_M22" Then

            fgSizedMeters.Text = "In-line"
            fgSizedMeters.CellAlignment = MSHierarchicalFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            fgSizedMeters.Row = 1
            fgSizedMeters.Text = cMeter.cMeterM22.MeterSizeName
            fgSizedMeters.CellAlignment = MSHierarchicalFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        Else
            fgSizedMeters.Text = "Insertion"
            fgSizedMeters.CellAlignment = MSHierarchicalFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            fgSizedMeters.Row = 1
            fgSizedMeters.Text = cMeter.cMeterM23.MeterSizeName
            fgSizedMeters.CellAlignment = MSHierarchicalFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        End If

        utilLabel.Text = fgSizedMeters.Text
        If utilLabel.Width > iMaxWidth Then
            iMaxWidth = utilLabel.Width
            sResultData = utilLabel.Text
        End If

        fgSizedMeters.Row = 2
        fgSizedMeters.Text = cMeter.ApplicationWarning
        utilLabel.Text = fgSizedMeters.Text
        If utilLabel.Width > iMaxWidth Then
            iMaxWidth = utilLabel.Width
            sResultData = utilLabel.Text
        End If

        fgSizedMeters.Row = 3

        dvApplication.Table = dsgDataSetUnits.Tables("mass")
        dvApplication.Sort = "abbrv ASC"
        iIndex = dvApplication.Find(cApplication.cProcessCondMin.FlowRateUnit)
        If iIndex = -1 Then
            fgSizedMeters.Text = Format(cMeter.MeterMinimumFlow, cDefaults.VolumeDisplayDigitsFormat.ToString) & " " & cMeter.MeterMinimumFlowUnit
        Else
            fgSizedMeters.Text = Format(cMeter.MeterMinimumFlow, cDefaults.MassDisplayDigitsFormat.ToString) & " " & cMeter.MeterMinimumFlowUnit
        End If

        utilLabel.Text = fgSizedMeters.Text
        If utilLabel.Width > iMaxWidth Then
            iMaxWidth = utilLabel.Width
            sResultData = utilLabel.Text
        End If

        fgSizedMeters.Row = 4

        dvApplication.Table = dsgDataSetUnits.Tables("mass")
        dvApplication.Sort = "abbrv ASC"
        iIndex = dvApplication.Find(cApplication.cProcessCondMin.FlowRateUnit)
        If iIndex = -1 Then
            fgSizedMeters.Text = Format(cMeter.MeterMaximumFlow, cDefaults.VolumeDisplayDigitsFormat.ToString) & " " & cMeter.MeterMaximumFlowUnit
        Else
            fgSizedMeters.Text = Format(cMeter.MeterMaximumFlow, cDefaults.MassDisplayDigitsFormat.ToString) & " " & cMeter.MeterMaximumFlowUnit
        End If

        utilLabel.Text = fgSizedMeters.Text
        If utilLabel.Width > iMaxWidth Then
            iMaxWidth = utilLabel.Width
            sResultData = utilLabel.Text
        End If

        fgSizedMeters.Row = 5

        fgSizedMeters.Text = Format(cMeter.PressureDrop, cDefaults.PressureDisplayDigitsFormat.ToString) & " " & cMeter.PressureDropUnits

        utilLabel.Text = fgSizedMeters.Text
        If utilLabel.Width > iMaxWidth Then
            iMaxWidth = utilLabel.Width
            sResultData = utilLabel.Text
        End If

        fgSizedMeters.Row = 6
        fgSizedMeters.Text = Format(cMeter.MinimumReynolds, cDefaults.UnitlessDisplayDigitsFormat.ToString)
        utilLabel.Text = fgSizedMeters.Text
        If utilLabel.Width > iMaxWidth Then
            iMaxWidth = utilLabel.Width
            sResultData = utilLabel.Text
        End If

        fgSizedMeters.Row = 7
        fgSizedMeters.Text = Format(cMeter.MaximumReynolds, cDefaults.UnitlessDisplayDigitsFormat.ToString)
        utilLabel.Text = fgSizedMeters.Text
        If utilLabel.Width > iMaxWidth Then
            iMaxWidth = utilLabel.Width
            sResultData = utilLabel.Text
        End If

        fgSizedMeters.Row = 8

        fgSizedMeters.Text = Format(cMeter.MinimumVelocity, cDefaults.VelocityDisplayDigitsFormat.ToString) & " " & cMeter.MinimumVelocityUnit

        utilLabel.Text = fgSizedMeters.Text

        If utilLabel.Width > iMaxWidth Then
            iMaxWidth = utilLabel.Width
            sResultData = utilLabel.Text
        End If

        fgSizedMeters.Row = 9
        fgSizedMeters.Text = Format(cMeter.NominalVelocity, cDefaults.VelocityDisplayDigitsFormat.ToString) & " " & cMeter.NominalVelocityUnit
        utilLabel.Text = fgSizedMeters.Text
        If utilLabel.Width > iMaxWidth Then
            iMaxWidth = utilLabel.Width
            sResultData = utilLabel.Text
        End If

        fgSizedMeters.Row = 10
        fgSizedMeters.Text = Format(cMeter.MaximumVelocity, cDefaults.VelocityDisplayDigitsFormat.ToString) & " " & cMeter.MaximumVelocityUnit
        utilLabel.Text = fgSizedMeters.Text
        If utilLabel.Width > iMaxWidth Then
            iMaxWidth = utilLabel.Width
            sResultData = utilLabel.Text
        End If

        utilLabel = Nothing
        fgSizedMeters.Redraw = True
        EnterGridData = sResultData & "     "
    End Function

    '#######################################################################################
    Public Function SetupGridLabels(ByRef fgSizedMeters As AxMSHierarchicalFlexGridLib.AxMSHFlexGrid, ByVal iNumberOfColumns As Integer) As String
        ' set up grid properties based on chosen format (current, KPI, organization)
        ' and setup the label column
        Dim sFormatString As String
        ' Text after ";" in FormatString gives the row headers, one per "|", so the order here
        ' fixes what each row from 0 to 10 means. The string is returned so ResizeGridCells can
        ' apply it again.
        With fgSizedMeters
            .Clear()
            .Redraw = False
            ' Callers pass the meter count + 1, which leaves column 0 for the labels.
            .Cols(0) = iNumberOfColumns
            sFormatString = ";"

            .Col = 0

            .Row = 0
            sFormatString = sFormatString & "Meter Type|"
            .Row = 1
            ' use default size length for Length units
            sFormatString = sFormatString & "Size|"
            .Row = 2
            sFormatString = sFormatString & "Usable Meter|"

            .Row = 3
            sFormatString = sFormatString & "Meter Minimum Flow|"

            .Row = 4
            sFormatString = sFormatString & "Meter Maximum Flow|"

            .Row = 5
            ' Labels embed the entered flow values, so the width of the label column follows them.
            sFormatString = sFormatString & "Pressure Drop @ " & cApplication.cProcessCondMax.FlowRateValue & " " & cApplication.cProcessCondMax.FlowRateUnit & "/" & cApplication.cProcessCondMax.FlowRateTime & "|"

            .Row = 6
            sFormatString = sFormatString & "Minimum Reynolds|"

            .Row = 7
            sFormatString = sFormatString & "Maximum Reynolds|"

            .Row = 8
            sFormatString = sFormatString & "Min Velocity @ " & cApplication.cProcessCondMin.FlowRateValue & " " & cApplication.cProcessCondMin.FlowRateUnit & "/" & cApplication.cProcessCondMin.FlowRateTime & "|"
            .Row = 9
            sFormatString = sFormatString & "Nom Velocity @ " & cApplication.cProcessCondNom.FlowRateValue & " " & cApplication.cProcessCondNom.FlowRateUnit & "/" & cApplication.cProcessCondNom.FlowRateTime & "|"
            .Row = 10
            sFormatString = sFormatString & "Max Velocity @ " & cApplication.cProcessCondMax.FlowRateValue & " " & cApplication.cProcessCondMax.FlowRateUnit & "/" & cApplication.cProcessCondMax.FlowRateTime
            .FormatString = sFormatString

            .FixedRows = 2
            .Redraw = True
        End With
        SetupGridLabels = sFormatString
    End Function

    '#######################################################################################
    Public Sub GetMeterSizingWarnings(ByRef cMeters As clsSizedMeters, ByRef fgMeterSizing As AxMSHierarchicalFlexGridLib.AxMSHFlexGrid)
        'Show Warnings of Meter Sizing
        fgMeterSizing.Redraw = False
        ' Warnings go in column 2. Row 1 holds the heading, and rows 2 to 10 follow the same order
        ' as the sizing grid rows: suitability, minimum flow, maximum flow, pressure drop, minimum
        ' and maximum Reynolds, then the three velocities.
        fgMeterSizing.Col = 2
        fgMeterSizing.Row = 1
        fgMeterSizing.Text = "Warnings"
        fgMeterSizing.Row += 1
        ' Each warning is read with ToString, so a warning still at Nothing throws
        ' NullReferenceException here.
        fgMeterSizing.Text = cMeters.ApplicationWarning.ToString()
        fgMeterSizing.Row += 1
        fgMeterSizing.Text = cMeters.MinFlowWarning.ToString()
        fgMeterSizing.Row += 1
        fgMeterSizing.Text = cMeters.MaxFlowWarning.ToString()
        fgMeterSizing.Row += 1
        fgMeterSizing.Text = cMeters.PressureDropWarning.ToString()
        fgMeterSizing.Row += 1
        fgMeterSizing.Text = cMeters.MinReyWarning.ToString()
        fgMeterSizing.Row += 1
        fgMeterSizing.Text = cMeters.MaxReyWarning.ToString()
        fgMeterSizing.Row += 1
        fgMeterSizing.Text = cMeters.MinVelocityWarning.ToString()
        fgMeterSizing.Row += 1
        fgMeterSizing.Text = cMeters.NomVelocityWarning.ToString()
        fgMeterSizing.Row += 1
        fgMeterSizing.Text = cMeters.MaxVelocityWarning.ToString()

        ' FlexGrid column widths are in twips.
        fgMeterSizing.ColWidth(2, 0) = 5000
        fgMeterSizing.Redraw = True


    End Sub
End Module
