Option Strict Off
Option Explicit On 
Imports System
Imports System.Data
Imports System.Math
''' <summary>
''' Describes the pipe used by one application: type, nominal outside diameter, schedule, inside
''' diameter and units, plus area and velocity values. GetApplicationPipeInformation fills the
''' geometry from the pipe table, and CopyData duplicates the whole state into another instance. The
''' area and velocity fields change only through their properties or CopyData.
''' </summary>
Public Class clsPipeData
    Private sApplicationPipeType As String
    Private sApplicationPipeOD As String
    Private sApplicationPipeSchedule As String
    Private dblPipeInsideDiameter As Double
    Private sApplicationPipeUnits As String
    ''' <summary>
    ''' Wall thickness and numeric outside diameter are loaded only for the pipe type "Other"; for
    ''' other types they keep their previous values, which are 0 on a new instance.
    ''' </summary>
    Private dblAppOtherWallThick As Double
    Private dblAppOtherOutsideDia As Double
    ''' <summary>
    ''' Area and velocity are never read from the database in this class.
    ''' </summary>
    Private dblPipeAreaValue As Double
    Private sPipeAreaUnits As String
    Private dblPipeVelocityValue As Double
    Private sPipeVelocityUnit As String
    Private sDIN_Number As String

    Public Property ApplicationPipeType() As String
        Get
            ApplicationPipeType = sApplicationPipeType
        End Get
        Set(ByVal Value As String)
            sApplicationPipeType = Value
        End Set
    End Property
    Public Property ApplicationPipeOD() As String
        Get
            ApplicationPipeOD = sApplicationPipeOD
        End Get
        Set(ByVal Value As String)
            sApplicationPipeOD = Value
        End Set
    End Property
    Public Property ApplicationPipeSchedule() As String
        Get
            ApplicationPipeSchedule = sApplicationPipeSchedule
        End Get
        Set(ByVal Value As String)
            sApplicationPipeSchedule = Value
        End Set
    End Property
    Public Property ApplicationPipeUnits() As String
        Get
            ApplicationPipeUnits = sApplicationPipeUnits
        End Get
        Set(ByVal Value As String)
            sApplicationPipeUnits = Value
        End Set
    End Property
    Public Property AppOtherWallThick() As Double
        Get
            AppOtherWallThick = dblAppOtherWallThick
        End Get
        Set(ByVal Value As Double)
            dblAppOtherWallThick = Value
        End Set
    End Property
    Public Property AppOtherOutsideDia() As Double
        Get
            AppOtherOutsideDia = dblAppOtherOutsideDia
        End Get
        Set(ByVal Value As Double)
            dblAppOtherOutsideDia = Value
        End Set
    End Property
    Public Property DIN_Number() As String
        Get
            DIN_Number = sDIN_Number
        End Get
        Set(ByVal Value As String)
            sDIN_Number = Value
        End Set
    End Property
    Public Property PipeInsideDiameter() As Double
        Get
            PipeInsideDiameter = dblPipeInsideDiameter
        End Get
        Set(ByVal Value As Double)
            dblPipeInsideDiameter = Value
        End Set
    End Property
    Public Property PipeAreaValue() As Double
        Get
            PipeAreaValue = dblPipeAreaValue
        End Get
        Set(ByVal Value As Double)
            dblPipeAreaValue = Value
        End Set
    End Property
    Public Property PipeAreaUnits() As String
        Get
            PipeAreaUnits = sPipeAreaUnits
        End Get
        Set(ByVal Value As String)
            sPipeAreaUnits = Value
        End Set
    End Property
    Public Property PipeVelocityValue() As Double
        Get
            PipeVelocityValue = dblPipeVelocityValue
        End Get
        Set(ByVal Value As Double)
            dblPipeVelocityValue = Value
        End Set
    End Property
    Public Property PipeVelocityUnit() As String
        Get
            PipeVelocityUnit = sPipeVelocityUnit
        End Get
        Set(ByVal Value As String)
            sPipeVelocityUnit = Value
        End Set
    End Property
    ''' <summary>
    ''' Loads the row whose appIndex column equals iApplicationIndex. Afterwards the caller's
    ''' adapter keeps the pipe query as its SelectCommand text, and the connection is closed on
    ''' return.
    ''' </summary>
    Public Sub GetApplicationPipeInformation(ByRef oledbConnection As OleDb.OleDbConnection, ByRef oledbDataAdapter As OleDb.OleDbDataAdapter, ByVal iApplicationIndex As Integer)
        Dim DataSet As New DataSet
        Dim oDataView As New DataView
        oledbDataAdapter.SelectCommand.CommandText = "SELECT pipe.* FROM pipe"
        If oledbConnection.State = ConnectionState.Closed Then ' Open the connection
            oledbConnection.Open()
        Else ' Close the connection and open it again
            oledbConnection.Close()
            oledbConnection.Open()
        End If
        ' Populate the data set
        oledbDataAdapter.Fill(DataSet)
        ' Assigns dataset from constructing table to one on form level
        oDataView.Table = DataSet.Tables(0)
        ' Sorts table on index
        oDataView.Sort = "appIndex ASC"
        Dim iFirstRow As Integer
        ' Find works on the appIndex sort set just above and returns -1 when no row matches;
        ' Item(-1) on the next line then throws, and the exception goes to the caller.
        iFirstRow = oDataView.Find(iApplicationIndex)
        ' Columns convert implicitly under Option Strict Off, so a DBNull in any of them throws.
        sApplicationPipeType = oDataView.Item(iFirstRow).Item("pipetype")
        sApplicationPipeOD = oDataView.Item(iFirstRow).Item("nominalod")
        sApplicationPipeSchedule = oDataView.Item(iFirstRow).Item("schedule")
        dblPipeInsideDiameter = oDataView.Item(iFirstRow).Item("InsideDia")
        sApplicationPipeUnits = oDataView.Item(iFirstRow).Item("units")
        If sApplicationPipeType = "Other" Then
            dblAppOtherWallThick = oDataView.Item(iFirstRow).Item("wall")
            ' The nominalod column is read twice: as text for every type and as a Double for
            ' "Other", so for that type it must hold a number.
            dblAppOtherOutsideDia = oDataView.Item(iFirstRow).Item("nominalod")
        End If
        ' The DN number is read for every pipe type.
        sDIN_Number = oDataView.Item(iFirstRow).Item("dnnumber")
        DataSet.Dispose()
        oDataView.Dispose()
        oledbConnection.Close()
    End Sub
    ''' <summary>
    ''' Overwrites every field of obj with this instance's values; obj's private fields are
    ''' reachable because it is the same class. Strings are immutable, so later changes to either
    ''' instance do not affect the other. obj is never reassigned, so passing it ByRef changes
    ''' nothing for the caller's variable, and passing Nothing throws a NullReferenceException.
    ''' </summary>
    Public Sub CopyData(ByRef obj As clsPipeData)
        With obj
            .sApplicationPipeType = sApplicationPipeType
            .sApplicationPipeOD = sApplicationPipeOD
            .sApplicationPipeSchedule = sApplicationPipeSchedule
            .dblPipeInsideDiameter = dblPipeInsideDiameter
            .sApplicationPipeUnits = sApplicationPipeUnits
            .dblAppOtherWallThick = dblAppOtherWallThick
            .dblAppOtherOutsideDia = dblAppOtherOutsideDia
            .dblPipeAreaValue = dblPipeAreaValue
            .sPipeAreaUnits = sPipeAreaUnits
            .dblPipeVelocityValue = dblPipeVelocityValue
            .sPipeVelocityUnit = sPipeVelocityUnit
            .sDIN_Number = sDIN_Number
        End With
    End Sub
End Class
