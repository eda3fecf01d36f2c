Option Strict Off
Option Explicit On
Imports System
''' <summary>
''' Holds one meter size with its name, inside diameter, wall thickness, schedule and inside area.
''' Only the diameter and the area have unit strings, and nothing here derives one value from
''' another or checks the units.
''' </summary>
Public Class clsModelM23
    Private sMeterSizeName As String
    Private dblMeterInsideDiameter As Double
    Private sMeterInsideDiameterUnit As String
    ''' <summary>
    ''' Has no unit field of its own, unlike the diameter and the area.
    ''' </summary>
    Private dblMeterWallThickness As Double
    ''' <summary>
    ''' The schedule is kept as text, not as a number.
    ''' </summary>
    Private sMeterSchedule As String
    Private dblMeterInsideArea As Double
    Private sMeterInsideAreaUnit As String


    Public Property MeterSizeName() As String
        Get
            Return sMeterSizeName
        End Get
        Set(ByVal Value As String)
            sMeterSizeName = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored as given; it is not computed from MeterInsideDiameter.
    ''' </summary>
    Public Property MeterInsideArea() As Double
        Get
            Return dblMeterInsideArea
        End Get
        Set(ByVal Value As Double)
            dblMeterInsideArea = Value
        End Set
    End Property
    Public Property MeterWallThickness() As Double
        Get
            Return dblMeterWallThickness
        End Get
        Set(ByVal Value As Double)
            dblMeterWallThickness = Value
        End Set
    End Property
    Public Property MeterSchedule() As String
        Get
            Return sMeterSchedule
        End Get
        Set(ByVal Value As String)
            sMeterSchedule = Value
        End Set
    End Property
    Public Property MeterInsideDiameter() As Double
        Get
            Return dblMeterInsideDiameter
        End Get
        Set(ByVal Value As Double)
            dblMeterInsideDiameter = Value
        End Set
    End Property
    Public Property MeterInsideDiameterUnit() As String
        Get
            Return sMeterInsideDiameterUnit
        End Get
        Set(ByVal Value As String)
            sMeterInsideDiameterUnit = Value
        End Set
    End Property
    Public Property MeterInsideAreaUnit() As String
        Get
            Return sMeterInsideAreaUnit
        End Get
        Set(ByVal Value As String)
            sMeterInsideAreaUnit = Value
        End Set
    End Property

End Class
