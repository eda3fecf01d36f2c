Option Strict Off
Option Explicit On
Imports System
''' <summary>
''' Holds one meter size: its name, inside diameter and inside area, with each number paired with
''' its unit string. The properties only store and return values, so the area is not derived from
''' the diameter, and keeping value and unit consistent is up to the caller.
''' </summary>
Public Class clsModelM22
    Private sMeterSizeName As String
    Private dblMeterInsideDiameter As Double
    Private sMeterInsideDiameterUnit As String
    Private dblMeterInsideArea As Double
    Private sMeterInsideAreaUnit As String

    Public Property MeterSizeName() As String
        Get
            MeterSizeName = sMeterSizeName
        End Get
        Set(ByVal Value As String)
            sMeterSizeName = Value
        End Set
    End Property
    Public Property MeterInsideDiameter() As Double
        Get
            MeterInsideDiameter = dblMeterInsideDiameter
        End Get
        Set(ByVal Value As Double)
            dblMeterInsideDiameter = Value
        End Set
    End Property
    Public Property MeterInsideDiameterUnit() As String
        Get
            MeterInsideDiameterUnit = sMeterInsideDiameterUnit
        End Get
        Set(ByVal Value As String)
            sMeterInsideDiameterUnit = Value
        End Set
    End Property
    ''' <summary>
    ''' Set independently of MeterInsideDiameter; changing one does not update the other.
    ''' </summary>
    Public Property MeterInsideArea() As Double
        Get
            MeterInsideArea = dblMeterInsideArea
        End Get
        Set(ByVal Value As Double)
            dblMeterInsideArea = Value
        End Set
    End Property
    Public Property MeterInsideAreaUnit() As String
        Get
            MeterInsideAreaUnit = sMeterInsideAreaUnit
        End Get
        Set(ByVal Value As String)
            sMeterInsideAreaUnit = Value
        End Set
    End Property
End Class
