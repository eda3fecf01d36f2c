Option Strict Off
Option Explicit On 
Module modGlobals

    ''' <summary>
    ''' Values are set explicitly, so reordering the members keeps each number unchanged.
    ''' </summary>
    Public Enum FlowRateTypes
        VOLUMETRIC = 0
        MASSFLOW = 1
        STANDARD = 2
        NORMAL = 3
    End Enum

    ''' <summary>
    ''' Begins and ends with a backslash, so it goes between a folder path with no trailing
    ''' separator and a file name.
    ''' </summary>
    Public Const AppDataPath As String = "\Databases\"

    Public Const InlineModel As String = "240"
    Public Const InsertionModel As String = "241"
    Public Const InlineModelStr As String = "Lansato Model 240"
    Public Const InsertionModelStr As String = "Lansato Model 241"
    Public Const ProductLineStr As String = "Lansato"
    Public Const HelpMenuStr As String = "TalraNia Help..."

    ''' <summary>
    ''' F, G and H mark the ANSI 150, 300 and 600 ratings, and a trailing D gives the DIN PN16, PN40
    ''' and PN64 counterparts.
    ''' </summary>
    Public Const WAFER As String = "W"              'WAFER ENDS
    Public Const ANSI_150 As String = "F"           '150 RATED ANSI ENDS
    Public Const ANSI_300 As String = "G"           '300 RATED ANSI ENDS
    Public Const ANSI_600 As String = "H"           '600 RATED ANSI ENDS
    Public Const DN_PN16 As String = "FD"           '16 RATED DIN ENDS
    Public Const DN_PN40 As String = "GD"           '40 RATED DIN ENDS
    Public Const DN_PN64 As String = "HD"           '64 RATED DIN ENDS

    Public Const RemoteStr As String = "E4()"
    Public Const LocalStr As String = "E2"

    ''' <summary>
    ''' These reuse the end-fitting letters behind a C or P prefix; only the P set has R-suffixed
    ''' forms.
    ''' </summary>
    Public Const CNPT As String = "CM"
    Public Const C150 As String = "CF"
    Public Const C16 As String = "CFD"
    Public Const C300 As String = "CG"
    Public Const C40 As String = "CGD"
    Public Const C600 As String = "CH"
    Public Const C64 As String = "CHD"

    Public Const PNPT As String = "PM"
    Public Const P150 As String = "PF"
    Public Const P16 As String = "PFD"
    Public Const P300 As String = "PG"
    Public Const P40 As String = "PGD"
    Public Const PNPTR As String = "PMR"
    Public Const P150R As String = "PFR"
    Public Const P16R As String = "PFDR"
    Public Const P300R As String = "PGR"
    Public Const P40R As String = "PGDR"
    Public Const P600R As String = "PHR"
    Public Const P64R As String = "PHDR"
    Public Const P600 As String = "PH"
    Public Const P64 As String = "PHD"

    Public Const StandardLength As String = "LS"        'STANDARD LENGTH
    Public Const CompactLength As String = "LC"         'COMPACT LENGTH
    Public Const ExtendedLength As String = "LE"        'EXTENDED LENGTH

    Public Const V_METER As String = "V"              'METER SERISE=240
    Public Const VT_METER As String = "VT"            'METER SERISE=241
    Public Const VTP_METER As String = "VTP"          'METER SERISE=242
    Public Const VTEM_METER As String = "VT EMS"        'METER SERISE=243
    Public Const VTPEM_METER As String = "VTP EMS"      'METER SERISE=244
    Public Const VTEP_METER As String = "VTEP"          'METER SERISE=245

    Public Const LOOP_OUTPUT As String = "V4LH"         'FOUR-LEAD LOOP OUTPUT 4-20MA
    Public Const LOOP_POWERED As String = "PV1L"        'LOOP POWERED, 2/4 WIRE
    Public Const ONE_OUTPUT As String = "V4H"           'ONE ANALOG OUTPUT 4-20mA
    Public Const NO_ALARM_MODBUS_OUTPUT As String = "V4M"

    Public Const HART_ONLY As String = "One analog output (4-20 mA), one pulse, HART"
    Public Const MODBUS_ONLY As String = "One analog output (4-20 mA), one pulse, MODBUS"


    Public cApplication As clsApplicationInfo
    Public cDefaults As clsDefaults

    Public cCustomer As clsCustomer

    ''' <summary>
    ''' Declared without New, so both stay Nothing until assigned elsewhere; VB Collections index
    ''' from 1.
    ''' </summary>
    Public colSizedMeters As Collection
    Public colSpecifiedMeters As Collection
    'UPGRADE_NOTE: Help was upgraded to helpfile.
    Public helpfile As String = Application.StartupPath & "\TalraNia.hlp"

    ''' <summary>
    ''' Unlike the collections, these data sets exist as soon as the module is first used.
    ''' </summary>
    Public dsgDataSetUnits As New DataSet
    Public dsgDataSetMeters As New DataSet
    Public dsDataSetM22Features As New DataSet
    Public dsDataSetM23Features As New DataSet
    Public bApplicationChangesMade As Boolean

    ' --- Lists one unit table of dsgDataSetUnits in keyorder, as SetupProcessUnits does, and shows
    ' sUnit, or the first unit where none is given
    Public Sub FillUnitCombo(ByVal cboUnit As System.Windows.Forms.ComboBox, ByVal sTable As String, Optional ByVal sUnit As String = "")
        Dim myView As New DataView(dsgDataSetUnits.Tables(sTable))
        Dim i As Integer

        myView.Sort = "keyorder ASC"
        cboUnit.Items.Clear()
        For i = 0 To myView.Count - 1
            cboUnit.Items.Add(myView.Item(i).Item("abbrv"))
        Next
        If sUnit <> "" Then
            cboUnit.Text = sUnit
        ElseIf cboUnit.Items.Count > 0 Then
            cboUnit.SelectedIndex = 0
        End If
        myView.Dispose()
    End Sub

    ' --- A fluid property that is not a number is refused and its box turns yellow
    Public Function IsValueOK(ByVal txtValue As System.Windows.Forms.TextBox, ByVal sFluid As String) As Boolean
        Dim dNum As Double
        Try
            dNum = CDbl(txtValue.Text)
            txtValue.BackColor = System.Drawing.Color.White
            Return True
        Catch ex As Exception
            MsgBox(sFluid & " Property Value Error", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Value Error")
            txtValue.BackColor = System.Drawing.Color.Yellow
            Return False
        End Try
    End Function

End Module
