Option Strict Off
Option Explicit On

''' <summary>
''' The user gases (table OtherGas) that frmDataBaseOpen lists for deletion.
''' </summary>
Public Class dsOtherGas
    Inherits System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsOtherGas"
        ' The single table is built in code, with Index and AppIndex as Int32 and Viscosity, Z and
        ' Gs as Double, so filled rows must convert to these types.
        With Me.Tables.Add("OtherGas").Columns
            .Add("Index", GetType(System.Int32))
            .Add("Name", GetType(System.String))
            .Add("Viscosity", GetType(System.Double))
            .Add("ViscosityUnit", GetType(System.String))
            .Add("Z", GetType(System.Double))
            .Add("Gs", GetType(System.Double))
            .Add("AppIndex", GetType(System.Int32))
        End With
    End Sub

    ''' <summary>
    ''' Returns the table by name from Tables on each call.
    ''' </summary>
    Public ReadOnly Property OtherGas() As System.Data.DataTable
        Get
            Return Me.Tables("OtherGas")
        End Get
    End Property
End Class
