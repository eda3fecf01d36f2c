Option Strict Off
Option Explicit On

''' <summary>
''' The user liquids (table OtherLiquid) that frmDataBaseOpen lists for deletion.
''' </summary>
Public Class dsOtherLiquid
    Inherits System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsOtherLiquid"
        ' The one table is built in code. Density and Viscosity are Double, with their units as
        ' separate strings, and Index and AppIndex are Int32.
        With Me.Tables.Add("OtherLiquid").Columns
            .Add("Index", GetType(System.Int32))
            .Add("Name", GetType(System.String))
            .Add("Density", GetType(System.Double))
            .Add("DensityUnit", GetType(System.String))
            .Add("Viscosity", GetType(System.Double))
            .Add("ViscosityUnit", GetType(System.String))
            .Add("AppIndex", GetType(System.Int32))
        End With
    End Sub

    ''' <summary>
    ''' Looks the table up by name on each call rather than holding a field.
    ''' </summary>
    Public ReadOnly Property OtherLiquid() As System.Data.DataTable
        Get
            Return Me.Tables("OtherLiquid")
        End Get
    End Property
End Class
