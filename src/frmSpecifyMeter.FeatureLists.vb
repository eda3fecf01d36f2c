' Builds the pick lists on the meter specification form from OleDb tables: feature lists for the
' M22 and M23 models, plus the accessory sets for in-line and insertion meters. Each
' GetModel…Information call passes a WHERE clause on featurenumber and a target table name to
' GetSpecifiedTableData. The Update… helpers later look those tables up by the same names, so the
' names must match exactly. The order is fixed: load the data, then fill the combo boxes, then
' pick defaults by item index. The specialised helpers refill the dependent lists (output signal,
' pressure transducer, process connection) from the current fluid, power or probe-length codes
' shown in text boxes.
#Region "Imports"

Imports System.Data.OleDb
#End Region

Partial Public Class frmSpecifyMeter
    Inherits System.Windows.Forms.Form

#Region "Private Objects/Methods"

    ''' <summary>
    ''' Makes fresh DataSets on each call, so any earlier accessory data is dropped. The insertion
    ''' set takes rows with ItemNumber 4 or 7, ordered by Index. The in-line set takes only
    ''' ItemNumber 7. Both sets must exist before SetupMeterAccessories or LoadMeterAccessories
    ''' runs.
    ''' </summary>
    Private Sub SetupAccessoriesDataset()
        dsMeterAccessories = New DataSet
        dsInsertionAccessories = New DataSet
        GetSpecifiedTableData(OleDbConMeterAccessories, OleDbDaMeterAccessories, "Accessories", "WHERE (ItemNumber = 4 Or ItemNumber = 7) ORDER BY Index ASC", "Accessories", dsInsertionAccessories)
        GetSpecifiedTableData(OleDbConMeterAccessories, OleDbDaMeterAccessories, "Accessories", "WHERE (ItemNumber = 7 )", "Accessories", dsMeterAccessories)
    End Sub
#End Region

#Region "Public Objects/Methods"
    ''' <summary>
    ''' Only the exact string "MODEL_M22" picks the in-line accessory set; every other value,
    ''' including an empty string, gets the insertion set. The grid is bound to one copy and the
    ''' current meter object gets a second, separate copy. Edits made through the grid are therefore
    ''' not seen in the meter object's dataset.
    ''' </summary>
    Public Sub SetupMeterAccessories(ByVal MeterType As String)
        If MeterType = "MODEL_M22" Then     'Model M22 in-line meter

            dsAvailableAccessories = dsMeterAccessories.Copy

        Else    'MODEL_M23
            dsAvailableAccessories = dsInsertionAccessories.Copy
        End If


        dgAvailableAccessories.DataSource = dsAvailableAccessories.Tables(0)
        cCurrentlySpecifiedMeter.AvailableAccessories = dsAvailableAccessories.Copy

    End Sub
    ''' <summary>
    ''' Unlike SetupMeterAccessories, this also treats InlineModel as in-line. It only replaces
    ''' dsAvailableAccessories; it neither rebinds the grid nor updates the current meter object.
    ''' </summary>
    Public Sub LoadMeterAccessories(ByVal MeterType As String)
        If MeterType = "MODEL_M22" Or MeterType = InlineModel Then    'Model M22 in-line meter
            dsAvailableAccessories = dsMeterAccessories.Copy
        Else    'MODEL_M23
            dsAvailableAccessories = dsInsertionAccessories.Copy

        End If


    End Sub
    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim frmAbout As New frmAbout
        frmAbout.ShowDialog()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#Region "M23 Related code"
    ''' <summary>
    ''' The parent list gets the same two fixed entries for both models, so index 0 is in-line and
    ''' index 1 is insertion. Each feature number goes into its own named table in
    ''' dsDataSetM23Features. Feature number 11 (ProcessConnection) is loaded only for M23; the
    ''' flange, material and size numbers are not loaded for M23.
    ''' </summary>
    Public Sub GetModelM23Information()
        cboM23ParentModelNumber.Items.Clear()
        cboM23ParentModelNumber.Items.Add("In-line Multi-Parameter Vortex Flow Meter")
        cboM23ParentModelNumber.Items.Add("Insertion Multi-Parameter Vortex Flow Meter")
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM23Features, "m23_featurelist", "WHERE featurenumber = 0", "ParentNumber", dsDataSetM23Features)
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM23Features, "m23_featurelist", "WHERE featurenumber = 1", "ProcessFluid", dsDataSetM23Features)
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM23Features, "m23_featurelist", "WHERE featurenumber = 5", "ProbeLength", dsDataSetM23Features)
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM23Features, "m23_featurelist", "WHERE featurenumber = 6", "ElectronicsMounting", dsDataSetM23Features)
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM23Features, "m23_featurelist", "WHERE featurenumber = 12", "DisplayOption", dsDataSetM23Features)
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM23Features, "m23_featurelist", "WHERE featurenumber = 7", "InputPower", dsDataSetM23Features)
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM23Features, "m23_featurelist", "WHERE featurenumber = 8", "OutputSignal", dsDataSetM23Features)
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM23Features, "m23_featurelist", "WHERE featurenumber = 9", "ProcessTemperature", dsDataSetM23Features)
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM23Features, "m23_featurelist", "WHERE featurenumber = 10", "PressureTransducer", dsDataSetM23Features)
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM23Features, "m23_featurelist", "WHERE featurenumber = 11", "ProcessConnection", dsDataSetM23Features)


    End Sub
    ''' <summary>
    ''' Fills only the six lists that do not depend on other selections. OutputSignal,
    ''' PressureTransducer and ProcessConnection are loaded above but are filled by their own
    ''' helpers, which filter by the chosen fluid, power or probe length.
    ''' </summary>
    Public Sub UpdateM23ComboBoxes()
        UpdateComboBox(dsDataSetM23Features, cboM23ProcessFluid, "ProcessFluid")
        UpdateComboBox(dsDataSetM23Features, cboM23ProbeLength, "ProbeLength")
        UpdateComboBox(dsDataSetM23Features, cboM23ElectronicsMounting, "ElectronicsMounting")
        UpdateComboBox(dsDataSetM23Features, cboM23DisplayOption, "DisplayOption")
        UpdateComboBox(dsDataSetM23Features, cboM23InputPower, "InputPower")
        UpdateComboBox(dsDataSetM23Features, cboM23ProcessTemperature, "ProcessTemperature")

    End Sub
    ''' <summary>
    ''' Sets the M23 defaults by position, so it must run after UpdateM23ComboBoxes. An empty list
    ''' would make Items(0) throw. Index 1 of the parent list selects the insertion entry, the
    ''' second one added in GetModelM23Information.
    ''' </summary>
    Public Sub UpdateM23TextBoxes()
        cboM23ParentModelNumber.Text = cboM23ParentModelNumber.Items(1)
        cboM23ProcessFluid.Text = Me.cboM23ProcessFluid.Items(0)
        cboM23ProbeLength.Text = Me.cboM23ProbeLength.Items(0)
        cboM23ElectronicsMounting.Text = Me.cboM23ElectronicsMounting.Items(0)
        cboM23DisplayOption.Text = Me.cboM23DisplayOption.Items(0)
        cboM23InputPower.Text = Me.cboM23InputPower.Items(0)
        cboM23ProcessTemperature.Text = Me.cboM23ProcessTemperature.Items(0)

    End Sub

#End Region
#Region "M22 Related code"
    ''' <summary>
    ''' Same pattern as the M23 loader, into dsDataSetM22Features. It adds Flange, Material and Size
    ''' and leaves out ProbeLength and ProcessConnection.
    ''' </summary>
    Public Sub GetModelM22Information()
        cboM22ParentModelNumber.Items.Clear()
        cboM22ParentModelNumber.Items.Add("In-line Multi-Parameter Vortex Flow Meter")
        cboM22ParentModelNumber.Items.Add("Insertion Multi-Parameter Vortex Flow Meter")

        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM22Features, "m22_featurelist", "WHERE featurenumber = 0", "ParentNumber", dsDataSetM22Features)
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM22Features, "m22_featurelist", "WHERE featurenumber = 1", "ProcessFluid", dsDataSetM22Features)
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM22Features, "m22_featurelist", "WHERE featurenumber = 2", "Flange", dsDataSetM22Features)
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM22Features, "m22_featurelist", "WHERE featurenumber = 3", "Material", dsDataSetM22Features)
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM22Features, "m22_featurelist", "WHERE featurenumber = 4", "Size", dsDataSetM22Features)
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM22Features, "m22_featurelist", "WHERE featurenumber = 6", "ElectronicsMounting", dsDataSetM22Features)
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM22Features, "m22_featurelist", "WHERE featurenumber = 12", "DisplayOption", dsDataSetM22Features)
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM22Features, "m22_featurelist", "WHERE featurenumber = 7", "InputPower", dsDataSetM22Features)
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM22Features, "m22_featurelist", "WHERE featurenumber = 8", "OutputSignal", dsDataSetM22Features)
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM22Features, "m22_featurelist", "WHERE featurenumber = 9", "ProcessTemperature", dsDataSetM22Features)
        GetSpecifiedTableData(OleDbConMeters, OleDbDaModelM22Features, "m22_featurelist", "WHERE featurenumber = 10", "PressureTransducer", dsDataSetM22Features)


    End Sub
    ''' <summary>
    ''' Positions in these lists follow ascending code order, because UpdateComboBox sorts by code.
    ''' SetupMeterSize and SetupMeterFlange depend on that order.
    ''' </summary>
    Public Sub UpdateM22ComboBoxes()
        UpdateComboBox(dsDataSetM22Features, cboM22ProcessFluid, "ProcessFluid")
        UpdateComboBox(dsDataSetM22Features, cboM22Flange, "Flange")
        UpdateComboBox(dsDataSetM22Features, cboM22Size, "Size")
        UpdateComboBox(dsDataSetM22Features, cboM22Material, "Material")
        UpdateComboBox(dsDataSetM22Features, cboM22ElectronicsMounting, "ElectronicsMounting")
        UpdateComboBox(dsDataSetM22Features, cboM22DisplayOption, "DisplayOption")
        UpdateComboBox(dsDataSetM22Features, cboM22InputPower, "InputPower")
        UpdateComboBox(dsDataSetM22Features, cboM22ProcessTemperature, "ProcessTemperature")

    End Sub
    ''' <summary>
    ''' Index 0 of the parent list is the in-line entry. Flange and Material default to their second
    ''' item rather than the first, so each of those lists needs at least two rows.
    ''' </summary>
    Public Sub UpdateM22TextBoxes()
        cboM22ParentModelNumber.Text = cboM22ParentModelNumber.Items(0)
        cboM22ProcessFluid.Text = cboM22ProcessFluid.Items(0)
        cboM22Flange.Text = cboM22Flange.Items(1)
        cboM22Size.Text = cboM22Size.Items(0)
        cboM22Material.Text = cboM22Material.Items(1)
        cboM22ElectronicsMounting.Text = cboM22ElectronicsMounting.Items(0)
        cboM22DisplayOption.Text = cboM22DisplayOption.Items(0)
        cboM22InputPower.Text = cboM22InputPower.Items(0)
        cboM22ProcessTemperature.Text = cboM22ProcessTemperature.Items(0)

    End Sub
    ''' <summary>
    ''' Maps each size label to a fixed position, 0 through 8. This assumes the Size list, sorted by
    ''' code, holds exactly these nine sizes in this order. A label not listed here leaves the
    ''' current selection unchanged.
    ''' </summary>
    Public Sub SetupMeterSize(ByVal sMeterSelected As String)
        Select Case sMeterSelected
            Case "0.5-inch"
                cboM22Size.Text = cboM22Size.Items(0)
            Case "0.75-inch"
                cboM22Size.Text = cboM22Size.Items(1)
            Case "1-inch"
                cboM22Size.Text = cboM22Size.Items(2)
            Case "1.5-inch"
                cboM22Size.Text = cboM22Size.Items(3)
            Case "2-inch"
                cboM22Size.Text = cboM22Size.Items(4)
            Case "3-inch"
                cboM22Size.Text = cboM22Size.Items(5)
            Case "4-inch"
                cboM22Size.Text = cboM22Size.Items(6)
            Case "6-inch"
                cboM22Size.Text = cboM22Size.Items(7)
            Case "8-inch"
                cboM22Size.Text = cboM22Size.Items(8)
        End Select
    End Sub
    Public Sub SetupMeterFlange()
        Dim Offset As Integer

        ' Given the mapping in SetupMeterSize, an index above 6 means the 6-inch (7) or 8-inch (8)
        ' size. For those sizes each flange code moves down one position. For example, "G" on a
        ' 2-inch meter selects Items(2), but on an 8-inch meter it selects Items(1). With no
        ' selection the index is -1, so the offset is 0.
        If cboM22Size.SelectedIndex > 6 Then    'need to set for 6 and 8 inch size options only
            Offset = 1
        Else
            Offset = 0
        End If

        ' Code "0" always selects Items(0), whatever the offset. A flange code not listed here
        ' leaves the flange text unchanged.
        Select Case cCurrentlySpecifiedMeter.ProcessConnection_Flange.ToString
            Case "0"
                cboM22Flange.Text = cboM22Flange.Items(0)
            Case "F"
                cboM22Flange.Text = cboM22Flange.Items(1 - Offset)
            Case "G"
                cboM22Flange.Text = cboM22Flange.Items(2 - Offset)
            Case "H"
                cboM22Flange.Text = cboM22Flange.Items(3 - Offset)
            Case "FD"
                cboM22Flange.Text = cboM22Flange.Items(4 - Offset)
            Case "GD"
                cboM22Flange.Text = cboM22Flange.Items(5 - Offset)
            Case "HD"
                cboM22Flange.Text = cboM22Flange.Items(6 - Offset)
        End Select

    End Sub

#End Region
    ''' <summary>
    ''' Lists descriptions in ascending code order, so an item's index equals its row's rank by
    ''' code. The default and size/flange logic elsewhere depends on that. An empty table leaves the
    ''' combo empty. A DBNull description makes CStr throw InvalidCastException.
    ''' </summary>
    Private Sub UpdateComboBox(ByRef dsDataSet As DataSet, ByRef cboBox As ComboBox, ByVal sTableName As String)
        Dim r As Integer
        Dim dv As DataView
        Dim RowCount1 As Integer

        RowCount1 = dsDataSet.Tables(sTableName).Rows.Count
        dv = New DataView()
        dv.Table = dsDataSet.Tables(sTableName)
        dv.Sort = "code ASC"

        '  Load the ComboBox control with a row of data.
        cboBox.Items.Clear()
        For r = 0 To RowCount1 - 1
            cboBox.Items.Add(CStr(dv(r)("description")))
        Next
        dv.Dispose()
    End Sub
    ''' <summary>
    ''' Sorting on OrderCode is what makes dv.Find search that column. Find returns -1 when there is
    ''' no match. The text box always receives an OrderCode from the view, while the combo shows
    ''' descriptions.
    ''' </summary>
    Private Sub UpdateOutputSignalCombo(ByRef dsDataSet As DataSet, ByRef cboBox As ComboBox, ByVal txtBox As TextBox, ByVal sTableName As String, ByVal FluidType As String, ByVal Power As String)
        Dim r As Integer
        Dim dv As DataView
        Dim RowCount1 As Integer

        RowCount1 = dsDataSet.Tables(sTableName).Rows.Count
        dv = New DataView()
        dv.Table = dsDataSet.Tables(sTableName)
        dv.Sort = "OrderCode ASC"

        '  Load the ComboBox control with a row of data.
        cboBox.Items.Clear()
        ' Power "PV1L" with fluid "V" offers only the V4LH row. With other fluids it lists every
        ' row but still preselects V4LH.
        If Power = "PV1L" Then
            If FluidType = "V" Then
                r = dv.Find("V4LH")
                cboBox.Items.Add(CStr(dv(r)("description")))
                cboBox.Text = cboBox.Items(0)
                txtBox.Text = dv(r)("OrderCode")
            Else
                For r = 0 To RowCount1 - 1
                    cboBox.Items.Add(CStr(dv(r)("description")))
                Next
                r = dv.Find("V4LH")
                ' The view's position r can be used as the combo index because items were added in
                ' the same sorted order.
                cboBox.Text = cboBox.Items(r)
                txtBox.Text = dv(r)("OrderCode")
            End If
        Else
            ' For "V" without PV1L, two fixed descriptions replace the table rows. The text box
            ' still gets the OrderCode of the first sorted row.
            If FluidType = "V" Then
                cboBox.Items.Add("One analog output (4-20 mA), one pulse, HART")
                cboBox.Items.Add("One analog output (4-20 mA), one pulse, MODBUS")
            Else
                For r = 0 To RowCount1 - 1
                    cboBox.Items.Add(CStr(dv(r)("description")))
                Next
            End If
            txtBox.Text = dv(0)("OrderCode")
            cboBox.Text = cboBox.Items(0)
        End If
        dv.Dispose()
    End Sub
    ''' <summary>
    ''' Reads the M23 fluid code from txtM23ProcessFluid, not from the combo. The fluid codes V, VT,
    ''' VT EMS and VTEP limit the list to the lowest-code transducer row; any other code lists all
    ''' rows. The first item becomes the default, so an empty table makes Items(0) throw.
    ''' </summary>
    Private Sub UpdatePressureTransducerCombo(ByRef dsDataSet As DataSet, ByRef cboBox As ComboBox, ByVal sTableName As String)
        Dim r As Integer
        Dim dv As DataView
        Dim RowCount1 As Integer

        RowCount1 = dsDataSet.Tables(sTableName).Rows.Count
        dv = New DataView()
        dv.Table = dsDataSet.Tables(sTableName)
        dv.Sort = "code ASC"

        '  Load the ComboBox control with a row of data.
        cboBox.Items.Clear()
        If txtM23ProcessFluid.Text = "V" Or txtM23ProcessFluid.Text = "VT" Or txtM23ProcessFluid.Text = "VT EMS" Or txtM23ProcessFluid.Text = "VTEP" Then
            cboBox.Items.Add(CStr(dv(0)("description")))
        Else
            For r = 0 To RowCount1 - 1
                cboBox.Items.Add(CStr(dv(r)("description")))
            Next
        End If
        cboBox.Text = cboBox.Items(0)
        dv.Dispose()
    End Sub
    Private Sub UpdateProcessConnectionCombo(ByRef dsDataSet As DataSet, ByRef cboBox As ComboBox, ByVal sTableName As String)
        Dim r As Integer
        Dim dv As DataView
        Dim RowCount1 As Integer

        RowCount1 = dsDataSet.Tables(sTableName).Rows.Count
        dv = New DataView()
        dv.Table = dsDataSet.Tables(sTableName)
        dv.Sort = "code ASC"

        '  Load the ComboBox control with a row of data.
        cboBox.Items.Clear()
        ' For probe length "CL", rows are added in code order until the first code of 34 or more.
        ' For example, codes 10, 20, 34, 40 give two items. All other probe lengths list every
        ' row.
        If txtM23ProbeLength.Text = "CL" Then
            r = 0
            Do While CInt(dv(r)("code")) < 34
                cboBox.Items.Add(CStr(dv(r)("description")))
                r = r + 1
            Loop

        Else
            For r = 0 To RowCount1 - 1
                cboBox.Items.Add(CStr(dv(r)("description")))
            Next
        End If
        cboBox.Text = cboBox.Items(0)
        dv.Dispose()
    End Sub
    ''' <summary>
    ''' M22 twin of UpdatePressureTransducerCombo. The same four fluid codes limit the list to the
    ''' lowest-code row, but the code is read from txtM22ProcessFluid.
    ''' </summary>
    Private Sub UpdateM22PressureTransducerCombo(ByRef dsDataSet As DataSet, ByRef cboBox As ComboBox, ByVal sTableName As String)
        Dim r As Integer
        Dim dv As DataView
        Dim RowCount1 As Integer

        RowCount1 = dsDataSet.Tables(sTableName).Rows.Count
        dv = New DataView()
        dv.Table = dsDataSet.Tables(sTableName)
        dv.Sort = "code ASC"

        '  Load the ComboBox control with a row of data.
        cboBox.Items.Clear()
        If txtM22ProcessFluid.Text = "V" Or txtM22ProcessFluid.Text = "VT" Or txtM22ProcessFluid.Text = "VT EMS" Or txtM22ProcessFluid.Text = "VTEP" Then
            cboBox.Items.Add(CStr(dv(0)("description")))
        Else
            For r = 0 To RowCount1 - 1
                cboBox.Items.Add(CStr(dv(r)("description")))
            Next
        End If
        cboBox.Text = cboBox.Items(0)
        dv.Dispose()
    End Sub
    ''' <summary>
    ''' Fluid "V" gets the same two fixed HART/MODBUS descriptions used by UpdateOutputSignalCombo;
    ''' other fluids list every row by code. Unlike that helper, this one sets no order-code text
    ''' box and ignores input power.
    ''' </summary>
    Private Sub UpdateM22OutputSignal(ByRef dsDataSet As DataSet, ByRef cboBox As ComboBox, ByVal sTableName As String)
        Dim r As Integer
        Dim dv As DataView
        Dim RowCount1 As Integer

        RowCount1 = dsDataSet.Tables(sTableName).Rows.Count
        dv = New DataView()
        dv.Table = dsDataSet.Tables(sTableName)
        dv.Sort = "code ASC"

        '  Load the ComboBox control with a row of data.
        cboBox.Items.Clear()
        If txtM22ProcessFluid.Text = "V" Then
            cboBox.Items.Add("One analog output (4-20 mA), one pulse, HART")
            cboBox.Items.Add("One analog output (4-20 mA), one pulse, MODBUS")
        Else
            For r = 0 To RowCount1 - 1
                cboBox.Items.Add(CStr(dv(r)("description")))
            Next
        End If
        cboBox.Text = cboBox.Items(0)
        dv.Dispose()
    End Sub
#End Region

End Class
