''' <summary>
''' A liquified gas has the properties of an other liquid (density, viscosity and their units), kept
''' in the liquifiedgas table: the same dialog, storing there.
''' </summary>
Public Class frmLiquifiedGas
    Inherits frmOtherLiquid

    Public Sub New()
        MyBase.New()
        Me.Name = "frmLiquifiedGas"
        Me.Text = "Liquified Gas"
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO liquifiedgas (Name, Density, DensityUnit, Viscosity, ViscosityUnit) VALUES (?, ?, ?, ?, ?)"
    End Sub

End Class
