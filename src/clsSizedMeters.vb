Option Strict Off
Option Explicit On
''' <summary>
''' One candidate meter, "MODEL_M22" (in-line) or "MODEL_M23" (insertion), with its size data
''' and the results and warnings of the sizing.
''' </summary>
Public Class clsSizedMeters
    ''' <summary>
    ''' Set only in the constructor and exposed read-only, so a candidate's type stays the string it
    ''' was created with.
    ''' </summary>
    Private sMeterType As String
    ''' <summary>
    ''' The meter's own flow limits, each with a unit string kept separate from the process
    ''' condition's units.
    ''' </summary>
    Private dblMeterMinimumFlow As Double
    Private sMeterMinimumFlowUnit As String
    Private dblMeterMaximumFlow As Double
    Private sMeterMaximumFlowUnit As String
    ''' <summary>
    ''' Warning texts start as empty strings in the constructor; this class never fills them and
    ''' only holds what callers write.
    ''' </summary>
    Private sMinFlowWarning As String
    Private sMaxFlowWarning As String
    ''' <summary>
    ''' Pressure drop value with its unit text and warning; no conversion happens in this class.
    ''' </summary>
    Private dblPressureDrop As Double
    Private sPressureDropUnits As String
    Private sPressureDropWarning As String
    ''' <summary>
    ''' Reynolds values have no unit field, the number being dimensionless; iMinReyRating is a
    ''' whole-number rating held beside the minimum value and starts at 0.
    ''' </summary>
    Private dblMinimumReynolds As Double
    Private dblMaximumReynolds As Double
    Private iMinReyRating As Integer
    Private sMinReyWarning As String
    Private sMaxReyWarning As String
    ''' <summary>
    ''' Three velocities, one per process row, each with its own unit string, so the three units can
    ''' differ if callers set them differently.
    ''' </summary>
    Private dblMinimumVelocity As Double
    Private sMinimumVelocityUnit As String
    Private dblNominalVelocity As Double
    Private sNominalVelocityUnit As String
    Private dblMaximumVelocity As Double
    Private sMaximumVelocityUnit As String
    Private sMinVelocityWarning As String
    Private sNomVelocityWarning As String
    Private sMaxVelocityWarning As String
    ''' <summary>
    ''' VelocityRange is a single number with its own unit and warning, stored apart from the three
    ''' velocities rather than worked out from them.
    ''' </summary>
    Private dblVelocityRange As Double
    Private sVelocityRangeUnits As String
    Private sVelRangeWarning As String
    ''' <summary>
    ''' bApplicationSuitability and bAppWarning are separate flags. bAppWarning is not set in the
    ''' constructor, so it starts False, while the suitability flag starts True.
    ''' </summary>
    Private bApplicationSuitability As Boolean
    ''' <summary>
    ''' Free text for the application warning, separate from the AppWarning Boolean; nothing here
    ''' keeps the two in step.
    ''' </summary>
    Private sApplicationWarning As String
    Private bAppWarning As Boolean
    ''' <summary>
    ''' Both model objects exist for every candidate, whatever sMeterType says. As public fields,
    ''' callers can replace them or set them to Nothing.
    ''' </summary>
    Public cMeterM22 As clsModelM22
    Public cMeterM23 As clsModelM23

    ''' <summary>
    ''' With no setter, the type can only be chosen through New.
    ''' </summary>
    Public ReadOnly Property MeterType() As String
        Get
            MeterType = sMeterType
        End Get
    End Property
    ''' <summary>
    ''' Minimum and maximum flow have independent setters; nothing here checks that the minimum is
    ''' below the maximum.
    ''' </summary>
    Public Property MeterMinimumFlow() As Double
        Get
            MeterMinimumFlow = dblMeterMinimumFlow
        End Get
        Set(ByVal Value As Double)
            dblMeterMinimumFlow = Value
        End Set
    End Property
    Public Property MeterMinimumFlowUnit() As String
        Get
            MeterMinimumFlowUnit = sMeterMinimumFlowUnit
        End Get
        Set(ByVal Value As String)
            sMeterMinimumFlowUnit = Value
        End Set
    End Property
    Public Property MeterMaximumFlow() As Double
        Get
            MeterMaximumFlow = dblMeterMaximumFlow
        End Get
        Set(ByVal Value As Double)
            dblMeterMaximumFlow = Value
        End Set
    End Property
    Public Property MeterMaximumFlowUnit() As String
        Get
            MeterMaximumFlowUnit = sMeterMaximumFlowUnit
        End Get
        Set(ByVal Value As String)
            sMeterMaximumFlowUnit = Value
        End Set
    End Property
    Public Property MinFlowWarning() As String
        Get
            MinFlowWarning = sMinFlowWarning
        End Get
        Set(ByVal Value As String)
            sMinFlowWarning = Value
        End Set
    End Property
    Public Property MaxFlowWarning() As String
        Get
            MaxFlowWarning = sMaxFlowWarning
        End Get
        Set(ByVal Value As String)
            sMaxFlowWarning = Value
        End Set
    End Property
    Public Property PressureDrop() As Double
        Get
            PressureDrop = dblPressureDrop
        End Get
        Set(ByVal Value As Double)
            dblPressureDrop = Value
        End Set
    End Property
    Public Property PressureDropUnits() As String
        Get
            PressureDropUnits = sPressureDropUnits
        End Get
        Set(ByVal Value As String)
            sPressureDropUnits = Value
        End Set
    End Property
    Public Property PressureDropWarning() As String
        Get
            PressureDropWarning = sPressureDropWarning
        End Get
        Set(ByVal Value As String)
            sPressureDropWarning = Value
        End Set
    End Property
    Public Property MinimumReynolds() As Double
        Get
            MinimumReynolds = dblMinimumReynolds
        End Get
        Set(ByVal Value As Double)
            dblMinimumReynolds = Value
        End Set
    End Property
    ''' <summary>
    ''' Minimum and maximum Reynolds are stored independently, with no ordering check between them.
    ''' </summary>
    Public Property MaximumReynolds() As Double
        Get
            MaximumReynolds = dblMaximumReynolds
        End Get
        Set(ByVal Value As Double)
            dblMaximumReynolds = Value
        End Set
    End Property
    ''' <summary>
    ''' An Integer, unlike the Double Reynolds values beside it.
    ''' </summary>
    Public Property MinReyRating() As Integer
        Get
            MinReyRating = iMinReyRating
        End Get
        Set(ByVal Value As Integer)
            iMinReyRating = Value
        End Set
    End Property
    Public Property MinReyWarning() As String
        Get
            MinReyWarning = sMinReyWarning
        End Get
        Set(ByVal Value As String)
            sMinReyWarning = Value
        End Set
    End Property
    Public Property MaxReyWarning() As String
        Get
            MaxReyWarning = sMaxReyWarning
        End Get
        Set(ByVal Value As String)
            sMaxReyWarning = Value
        End Set
    End Property
    ''' <summary>
    ''' Each velocity setter stores only the number; its unit is a separate property that has to be
    ''' set alongside it.
    ''' </summary>
    Public Property MinimumVelocity() As Double
        Get
            MinimumVelocity = dblMinimumVelocity
        End Get
        Set(ByVal Value As Double)
            dblMinimumVelocity = Value
        End Set
    End Property
    Public Property MinimumVelocityUnit() As String
        Get
            MinimumVelocityUnit = sMinimumVelocityUnit
        End Get
        Set(ByVal Value As String)
            sMinimumVelocityUnit = Value
        End Set
    End Property
    Public Property NominalVelocity() As Double
        Get
            NominalVelocity = dblNominalVelocity
        End Get
        Set(ByVal Value As Double)
            dblNominalVelocity = Value
        End Set
    End Property
    Public Property NominalVelocityUnit() As String
        Get
            NominalVelocityUnit = sNominalVelocityUnit
        End Get
        Set(ByVal Value As String)
            sNominalVelocityUnit = Value
        End Set
    End Property
    Public Property MaximumVelocity() As Double
        Get
            MaximumVelocity = dblMaximumVelocity
        End Get
        Set(ByVal Value As Double)
            dblMaximumVelocity = Value
        End Set
    End Property
    Public Property MaximumVelocityUnit() As String
        Get
            MaximumVelocityUnit = sMaximumVelocityUnit
        End Get
        Set(ByVal Value As String)
            sMaximumVelocityUnit = Value
        End Set
    End Property
    Public Property MinVelocityWarning() As String
        Get
            MinVelocityWarning = sMinVelocityWarning
        End Get
        Set(ByVal Value As String)
            sMinVelocityWarning = Value
        End Set
    End Property
    Public Property NomVelocityWarning() As String
        Get
            NomVelocityWarning = sNomVelocityWarning
        End Get
        Set(ByVal Value As String)
            sNomVelocityWarning = Value
        End Set
    End Property
    Public Property MaxVelocityWarning() As String
        Get
            MaxVelocityWarning = sMaxVelocityWarning
        End Get
        Set(ByVal Value As String)
            sMaxVelocityWarning = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored as given; it is not recalculated when the minimum or maximum velocity changes.
    ''' </summary>
    Public Property VelocityRange() As Double
        Get
            VelocityRange = dblVelocityRange
        End Get
        Set(ByVal Value As Double)
            dblVelocityRange = Value
        End Set
    End Property
    Public Property VelocityRangeUnits() As String
        Get
            VelocityRangeUnits = sVelocityRangeUnits
        End Get
        Set(ByVal Value As String)
            sVelocityRangeUnits = Value
        End Set
    End Property
    Public Property VelRangeWarning() As String
        Get
            VelRangeWarning = sVelRangeWarning
        End Get
        Set(ByVal Value As String)
            sVelRangeWarning = Value
        End Set
    End Property
    ''' <summary>
    ''' Plain Boolean store; the class applies no rule linking it to the warning texts.
    ''' </summary>
    Public Property ApplicationSuitability() As Boolean
        Get
            ApplicationSuitability = bApplicationSuitability
        End Get
        Set(ByVal Value As Boolean)
            bApplicationSuitability = Value
        End Set
    End Property
    Public Property ApplicationWarning() As String
        Get
            ApplicationWarning = sApplicationWarning
        End Get
        Set(ByVal Value As String)
            sApplicationWarning = Value
        End Set
    End Property
    ''' <summary>
    ''' Separate from ApplicationWarning: a caller can set one without the other.
    ''' </summary>
    Public Property AppWarning() As Boolean
        Get
            AppWarning = bAppWarning
        End Get
        Set(ByVal Value As Boolean)
            bAppWarning = Value
        End Set
    End Property
    ''' <summary>
    ''' sType is stored as given with no check, so any text, including an empty string or Nothing,
    ''' becomes the meter type.
    ''' </summary>
    Public Sub New(ByVal sType As String)
        sMeterType = sType
        ' Each candidate gets a new pair of model objects, so two candidates share no model state
        ' through these fields.
        cMeterM22 = New clsModelM22
        cMeterM23 = New clsModelM23
        ' Only ever cleared by the sizing, and every warning is read with ToString.
        bApplicationSuitability = True
        ' Unit and warning strings start empty rather than Nothing; the numeric results are left
        ' at 0.
        sMeterMinimumFlowUnit = ""
        sMeterMaximumFlowUnit = ""
        sMinFlowWarning = ""
        sMaxFlowWarning = ""
        sPressureDropUnits = ""
        sPressureDropWarning = ""
        sMinReyWarning = ""
        sMaxReyWarning = ""
        sMinimumVelocityUnit = ""
        sNominalVelocityUnit = ""
        sMaximumVelocityUnit = ""
        sMinVelocityWarning = ""
        sNomVelocityWarning = ""
        sMaxVelocityWarning = ""
        sVelocityRangeUnits = ""
        sVelRangeWarning = ""
        sApplicationWarning = ""
    End Sub
End Class
