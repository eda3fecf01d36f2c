Option Strict Off
Option Explicit On
''' <summary>
''' One meter the user has specified: its size, the model-code options, notes and accessories.
''' PrintInfo True means the meter is not printed.
''' </summary>
Public Class clsSpecifiedMeter
    ''' <summary>
    ''' Inside diameter as a number with its unit text beside it; no conversion is done here.
    ''' </summary>
    Private dblInsideDiameter As Double
    Private sInsidiameterUnit As String
    ''' <summary>
    ''' The size name and the option fields below are plain strings. Each starts empty in the
    ''' constructor and is stored exactly as set.
    ''' </summary>
    Private sMeterSizeName As String
    Private sTagNumber As String
    Private sParentNumber As String
    Private sProcessFluid As String
    Private sElectronicsMounting As String
    Private sDisplayOptions As String
    Private sInputPower As String
    Private sOutputSignal As String
    Private sProcessTemperature As String
    Private sPressureTransducer As String
    Private sProcessConnection_Flange As String
    Private sConnectionMaterial As String
    Private sProbeLength_MeterSize As String
    Private sSerialNumber As String
    Private sSpecialNotes As String
    ''' <summary>
    ''' Not set in the constructor, so it starts False.
    ''' </summary>
    Private bPrintInfo As Boolean
    ''' <summary>
    ''' Starts at 0, since the constructor leaves it unset.
    ''' </summary>
    Private iMeterIndex As Integer
    ''' <summary>
    ''' Warning text for this meter, started as an empty string.
    ''' </summary>
    Private sSpecifiedMeterWarnings As String
    ''' <summary>
    ''' Each meter gets its own two DataSets from the constructor. The properties return the same
    ''' instance, so changes made to a returned DataSet change this meter's accessories.
    ''' </summary>
    Private dsSelectedAccessories As DataSet
    Private dsAvailableAccessories As DataSet

    Public Property InsideDiameter() As Double
        Get
            InsideDiameter = dblInsideDiameter
        End Get
        Set(ByVal Value As Double)
            dblInsideDiameter = Value
        End Set
    End Property
    Public Property InsidiameterUnit() As String
        Get
            InsidiameterUnit = sInsidiameterUnit
        End Get
        Set(ByVal Value As String)
            sInsidiameterUnit = Value
        End Set
    End Property
    Public Property MeterSizeName() As String
        Get
            MeterSizeName = sMeterSizeName
        End Get
        Set(ByVal Value As String)
            sMeterSizeName = Value
        End Set
    End Property
    Public Property TagNumber() As String
        Get
            TagNumber = sTagNumber
        End Get
        Set(ByVal Value As String)
            sTagNumber = Value
        End Set
    End Property
    Public Property ParentNumber() As String
        Get
            ParentNumber = sParentNumber
        End Get
        Set(ByVal Value As String)
            sParentNumber = Value
        End Set
    End Property
    Public Property ProcessFluid() As String
        Get
            ProcessFluid = sProcessFluid
        End Get
        Set(ByVal Value As String)
            sProcessFluid = Value
        End Set
    End Property
    Public Property ElectronicsMounting() As String
        Get
            ElectronicsMounting = sElectronicsMounting
        End Get
        Set(ByVal Value As String)
            sElectronicsMounting = Value
        End Set
    End Property
    Public Property DisplayOptions() As String
        Get
            DisplayOptions = sDisplayOptions
        End Get
        Set(ByVal Value As String)
            sDisplayOptions = Value
        End Set
    End Property
    Public Property InputPower() As String
        Get
            InputPower = sInputPower
        End Get
        Set(ByVal Value As String)
            sInputPower = Value
        End Set
    End Property
    Public Property OutputSignal() As String
        Get
            OutputSignal = sOutputSignal
        End Get
        Set(ByVal Value As String)
            sOutputSignal = Value
        End Set
    End Property
    Public Property ProcessTemperature() As String
        Get
            ProcessTemperature = sProcessTemperature
        End Get
        Set(ByVal Value As String)
            sProcessTemperature = Value
        End Set
    End Property
    Public Property PressureTransducer() As String
        Get
            PressureTransducer = sPressureTransducer
        End Get
        Set(ByVal Value As String)
            sPressureTransducer = Value
        End Set
    End Property
    Public Property ProcessConnection_Flange() As String
        Get
            ProcessConnection_Flange = sProcessConnection_Flange
        End Get
        Set(ByVal Value As String)
            sProcessConnection_Flange = Value
        End Set
    End Property
    Public Property ConnectionMaterial() As String
        Get
            ConnectionMaterial = sConnectionMaterial
        End Get
        Set(ByVal Value As String)
            sConnectionMaterial = Value
        End Set
    End Property
    Public Property ProbeLength_MeterSize() As String
        Get
            ProbeLength_MeterSize = sProbeLength_MeterSize
        End Get
        Set(ByVal Value As String)
            sProbeLength_MeterSize = Value
        End Set
    End Property
    Public Property SerialNumber() As String
        Get
            SerialNumber = sSerialNumber
        End Get
        Set(ByVal Value As String)
            sSerialNumber = Value
        End Set
    End Property
    Public Property SpecialNotes() As String
        Get
            SpecialNotes = sSpecialNotes
        End Get
        Set(ByVal Value As String)
            sSpecialNotes = Value
        End Set
    End Property
    ''' <summary>
    ''' Only stores the flag; nothing in this class reads it.
    ''' </summary>
    Public Property PrintInfo() As Boolean
        Get
            PrintInfo = bPrintInfo
        End Get
        Set(ByVal Value As Boolean)
            bPrintInfo = Value
        End Set
    End Property
    ''' <summary>
    ''' Any Integer is accepted; the class does not check it against a range.
    ''' </summary>
    Public Property MeterIndex() As Integer
        Get
            MeterIndex = iMeterIndex
        End Get
        Set(ByVal Value As Integer)
            iMeterIndex = Value
        End Set
    End Property
    Public Property SpecifiedMeterWarnings() As String
        Get
            SpecifiedMeterWarnings = sSpecifiedMeterWarnings
        End Get
        Set(ByVal Value As String)
            sSpecifiedMeterWarnings = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter replaces the DataSet built in New with whatever is passed, including Nothing, and
    ''' the old one is no longer held here.
    ''' </summary>
    Public Property SelectedAccessories() As DataSet
        Get
            SelectedAccessories = dsSelectedAccessories
        End Get
        Set(ByVal Value As DataSet)
            dsSelectedAccessories = Value
        End Set
    End Property
    ''' <summary>
    ''' Like SelectedAccessories, the getter hands out the stored instance, not a copy.
    ''' </summary>
    Public Property AvailableAccessories() As DataSet
        Get
            AvailableAccessories = dsAvailableAccessories
        End Get
        Set(ByVal Value As DataSet)
            dsAvailableAccessories = Value
        End Set
    End Property
    ''' <summary>
    ''' Every string field is set to empty and the accessory sets are built; the Double, Integer and
    ''' Boolean fields keep their defaults of 0 and False.
    ''' </summary>
    Public Sub New()
        sInsidiameterUnit = ""
        sMeterSizeName = ""
        sTagNumber = ""
        sParentNumber = ""
        sProcessFluid = ""
        sElectronicsMounting = ""
        sDisplayOptions = ""
        sInputPower = ""
        sOutputSignal = ""
        sProcessTemperature = ""
        sPressureTransducer = ""
        sProcessConnection_Flange = ""
        sConnectionMaterial = ""
        sProbeLength_MeterSize = ""
        sSerialNumber = ""
        sSpecialNotes = ""
        sSpecifiedMeterWarnings = ""
        ' Selected accessories have a Qty column ahead of OrderCode and Description, so their
        ' column positions are one off from the available set. Qty is created as a String, not a
        ' number.
        dsSelectedAccessories = NewAccessories("Qty", "OrderCode", "Description")
        dsAvailableAccessories = NewAccessories("OrderCode", "Description")
    End Sub
    ''' <summary>
    ''' Builds a DataSet holding one table named Accessories, with one String column per name in the
    ''' order passed. With no names the table has no columns; a name given twice makes Columns.Add
    ''' throw a DuplicateNameException.
    ''' </summary>
    Private Function NewAccessories(ByVal ParamArray sColumns() As String) As DataSet
        Dim ds As New DataSet
        ' Tables.Add returns the new table, so the columns go onto the table already inside ds.
        Dim dt As DataTable = ds.Tables.Add("Accessories")
        For Each sColumn As String In sColumns
            dt.Columns.Add(sColumn, GetType(String))
        Next
        Return ds
    End Function
End Class
