' The Specify Meter window as the main window opens it: a water application is sized, a meter
' column chosen and Specify Meter clicked; the steps run while the window is up, then it closes.
Public Class SpecifyMeterTests

    ' The description's order code in a feature table, as the window's combo handlers find it.
    Private Shared Function Code(ByVal ds As DataSet, ByVal sTable As String, ByVal cbo As ComboBox) As String
        Return CStr(ds.Tables(sTable).Select("description = '" & cbo.Text & "'")(0)("ordercode"))
    End Function

    ' A user's pick: the click that the window takes as the user's, then the choice.
    Friend Shared Sub Pick(ByVal cbo As ComboBox, ByVal sText As String)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cbo, {EventArgs.Empty})
        cbo.Text = sText
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cbo, {EventArgs.Empty})
    End Sub

    Friend Shared Sub Specify(ByVal iColumn As Integer, ByVal Steps As Action(Of frmSpecifyMeter))
        ProgramFolder.Prepare()
        colSpecifiedMeters = Nothing
        Dim f As New frmApplication
        Dim exFailed As Exception = Nothing
        f.Show()
        f.cboFluidType.Text = "Water"
        f.txtFlowRateMin.Text = "20" : f.txtFlowRateNom.Text = "60" : f.txtFlowRateMax.Text = "100"
        f.txtTemperatureMin.Text = "60" : f.txtTemperatureNom.Text = "70" : f.txtTemperatureMax.Text = "80"
        f.txtPressureMin.Text = "50" : f.txtPressureNom.Text = "60" : f.txtPressureMax.Text = "350"
        f.cboPipeOD.Text = "2"
        f.btnSizeMeters.PerformClick()
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               Dim s As frmSpecifyMeter = Nothing
                               For Each fo As Form In Application.OpenForms
                                   If TypeOf fo Is frmSpecifyMeter Then s = fo
                               Next
                               Try
                                   Steps(s)
                               Catch ex As Exception
                                   exFailed = ex
                               End Try
                               s.Close()
                           End Sub
        t.Start()
        f.fgSizedMeters.Col = iColumn : f.fgSizedMeters.ColSel = iColumn
        f.btnSpecifyMeter.Enabled = True
        f.btnSpecifyMeter.PerformClick()
        ' Disposed without Close, as the main window's tests do: under Mono, Close validates every box.
        bApplicationChangesMade = False
        t.Dispose()
        f.Dispose()
        If exFailed IsNot Nothing Then Throw New Exception("in the window", exFailed)
    End Sub

    ' The input power rebuilds the inline meter's own output code, not the insertion meter's.
    <Fact>
    Public Sub InlineMeterCodeFollowsCombosAndSizeResizes()
        Specify(2, Sub(s)
                       Pick(s.cboM22ProcessFluid, "Mass flow, temperature")
                       Dim sM23Code As String = s.txtM23OutputSignal.Text
                       Pick(s.cboM22InputPower, "2-wire loop powered, 12 to 36 VDC")
                       Assert.Equal("V4LH", s.txtM22OutputSignal.Text)
                       Pick(s.cboM22InputPower, "100 to 240 VAC, 50/60 Hz")
                       Assert.Equal(sM23Code, s.txtM23OutputSignal.Text)
                       Pick(s.cboM22DisplayOption, "No display")
                       Pick(s.cboM22Size, "4-inch")
                       Pick(s.cboM22Flange, "ANSI 300# Flange")
                       Dim ds As DataSet = dsDataSetM22Features
                       Assert.Equal("Model Code: 240-VT-G" & Code(ds, "Material", s.cboM22Material) & "04-E2-ND-AC-" &
                                    Code(ds, "OutputSignal", s.cboM22OutputSignal) & "-ST-P0", s.lblModelCode.Text)
                       Dim m As clsSpecifiedMeter = colSpecifiedMeters(1)
                       Assert.Equal("4-inch", m.MeterSizeName)
                       Assert.Equal(3.826, m.InsideDiameter)
                       Assert.Equal("G", m.ProcessConnection_Flange)
                       Assert.True(bApplicationChangesMade)
                       Assert.True(s.btnDatabaseStore.Enabled)
                   End Sub)
    End Sub

    <Fact>
    Public Sub InsertionMeterCodeAndFlangeRating()
        Specify(1, Sub(s)
                       Pick(s.cboM23ProcessFluid, "Mass flow, temperature and pressure")
                       Pick(s.cboM23ProbeLength, "Extended length")
                       Pick(s.cboM23ElectronicsMounting, "Local mounting")
                       Pick(s.cboM23ProcessConnection, "Packing Gland, 2 inch 150# Flange")
                       Dim ds As DataSet = dsDataSetM23Features
                       Assert.Equal("Model Code: 241-VTP-LE-E2-DD-DCH-" & Code(ds, "OutputSignal", s.cboM23OutputSignal) & "-ST-" &
                                    Code(ds, "PressureTransducer", s.cboM23PressureTransducer) & "-PF", s.lblModelCode.Text)
                       ' 350 psig is above class 150 (275 psig) and below class 300 (720 psig).
                       Assert.Contains("150#", s.txtSpecifiedMeterWarnings.Text)
                       Pick(s.cboM23ProcessConnection, "Packing Gland, 2 inch 300# Flange")
                       Assert.DoesNotContain("rating", s.txtSpecifiedMeterWarnings.Text)
                       Assert.Equal("PG", CType(colSpecifiedMeters(1), clsSpecifiedMeter).ProcessConnection_Flange)
                   End Sub)
    End Sub

    ' The accessory chosen in the grid, the third of a new meter's, is the one + and - count and
    ' Remove takes out.
    <Fact>
    Public Sub AccessoriesAddCountAndRemove()
        Specify(2, Sub(s)
                       Dim m As clsSpecifiedMeter = colSpecifiedMeters(1)
                       Dim iAvailable As Integer = m.AvailableAccessories.Tables(0).Rows.Count
                       s.TabControl1.SelectedTab = s.tpAccessories
                       s.btnAdd.PerformClick() : s.btnAdd.PerformClick() : s.btnAdd.PerformClick()
                       s.dgSelectedAccessories.CurrentRowIndex = 2
                       s.btnIncrement.PerformClick()
                       s.btnIncrement.PerformClick()
                       s.btnDecrement.PerformClick()
                       Dim dt As DataTable = m.SelectedAccessories.Tables(0)
                       Assert.Equal(iAvailable - 3, m.AvailableAccessories.Tables(0).Rows.Count)
                       Assert.Equal("2", dt.Rows(2)("Qty"))
                       s.btnRemoveItem.PerformClick()
                       Assert.Equal(2, dt.Rows.Count)
                       Assert.Empty(dt.Select("Qty = '2'"))
                       s.btnRemoveAll.PerformClick()
                       Assert.Equal(0, m.SelectedAccessories.Tables(0).Rows.Count)
                       Assert.Equal(iAvailable, m.AvailableAccessories.Tables(0).Rows.Count)
                   End Sub)
    End Sub

    ' An accessory list with no rows takes the focus, as a click gives it, and then the Tab key, and
    ' the window stays up: the new meter's Selected list, then the Available list once its three
    ' accessories are added.
    <Fact>
    Public Sub EmptyAccessoryListTakesTheFocus()
        Specify(2, Sub(s)
                       s.TabControl1.SelectedTab = s.tpAccessories
                       s.dgSelectedAccessories.Select()
                       s.btnAdd.PerformClick() : s.btnAdd.PerformClick() : s.btnAdd.PerformClick()
                       s.dgAvailableAccessories.Select()
                       Dim msgTab As Message = Message.Create(s.dgAvailableAccessories.Handle, &H100, New IntPtr(Keys.Tab), IntPtr.Zero)
                       s.dgAvailableAccessories.PreProcessControlMessage(msgTab)
                       Assert.True(s.dgAvailableAccessories.Focused)
                   End Sub)
    End Sub

    ' Specify Meter three times, the first meter deleted in the second window: the third is added.
    <Fact>
    Public Sub MeterSpecifiedAfterADeleteIsAdded()
        Dim f As frmApplication = MainWindowTests.WaterApplication()
        Dim bDeleted As Boolean = False
        colSpecifiedMeters = Nothing
        Try
            Using New BoxAnswerer(actOther:=Sub(fm)
                                                Dim s As frmSpecifyMeter = TryCast(fm, frmSpecifyMeter)
                                                If s Is Nothing Then Exit Sub
                                                If colSpecifiedMeters.Count = 2 And Not bDeleted Then s.btnPrevious.PerformClick() : s.btnDelete.PerformClick() : bDeleted = True
                                                s.Close()
                                            End Sub)
                f.btnSizeMeters.PerformClick()
                f.fgSizedMeters.Col = 2 : f.fgSizedMeters.ColSel = 2
                For i As Integer = 1 To 3
                    f.btnSpecifyMeter.Enabled = True
                    f.btnSpecifyMeter.PerformClick()
                Next
            End Using
            Assert.Equal(2, colSpecifiedMeters.Count)
        Finally
            MainWindowTests.CloseMainWindow(f)
        End Try
    End Sub

    ' "Do not print this meter", ticked or cleared as the last change, reaches the meter.
    <Fact>
    Public Sub DoNotPrintReachesTheMeterAtOnce()
        Specify(2, Sub(s)
                       Dim m As clsSpecifiedMeter = colSpecifiedMeters(1)
                       s.cbDoNotPrintMeter.Checked = True
                       Assert.True(m.PrintInfo)
                       s.cbDoNotPrintMeter.Checked = False
                       Assert.False(m.PrintInfo)
                   End Sub)
    End Sub

    ' The database keeps no material for an inline meter: shown again, the meter keeps the
    ' material code in front of its size code.
    <Fact>
    Public Sub StoredApplicationReadsBackWithMeterAndAccessories()
        Specify(2, Sub(s)
                       s.txtM22TagNumber.Text = "FT-101"
                       s.TabControl1.SelectedTab = s.tpAccessories
                       s.btnAdd.PerformClick()
                       ' An application stored before and a customer: no name or customer is asked for.
                       cApplication.ApplicationIndex = "0"
                       cCustomer.CustomerIndex = "0"
                       cCustomer.CompanyName = "Acme"
                       s.btnDatabaseStore.PerformClick()
                       Assert.False(s.btnDatabaseStore.Enabled)
                       colSpecifiedMeters = Nothing
                       GetSpecifiedMeterInformation(s.OleDbConNewApps, s.OleDbDaSpecMeters, s.OleDbDaAccessories)
                       Dim m As clsSpecifiedMeter = colSpecifiedMeters(1)
                       Assert.Equal("FT-101", m.TagNumber)
                       Assert.Equal("240", m.ParentNumber)
                       Assert.Equal("1.5-inch", m.MeterSizeName)
                       Assert.Equal("F", m.ProcessConnection_Flange)
                       Assert.Equal("RD", CStr(m.SelectedAccessories.Tables("Accessories").Rows(0)("OrderCode")))
                       Assert.Equal("S015", m.ProbeLength_MeterSize)
                       ' As in a window opened by Database Load, no material is picked yet.
                       s.cboM22Material.SelectedIndex = -1
                       s.UpdateForm(m)
                       Assert.Equal("S015", m.ProbeLength_MeterSize)
                       Assert.Equal("316L Stainless Steel", s.cboM22Material.Text)
                       ' An application with no stored meters brings none.
                       cApplication.ApplicationIndex = "0"
                       GetSpecifiedMeterInformation(s.OleDbConNewApps, s.OleDbDaSpecMeters, s.OleDbDaAccessories)
                       Assert.Equal(0, colSpecifiedMeters.Count)
                   End Sub)
    End Sub

    ' The window's database, as the store writes it.
    Private Shared Function Query(ByVal s As frmSpecifyMeter, ByVal sSql As String) As Object
        s.OleDbConNewApps.Open()
        Dim cmd As Object = s.OleDbConNewApps.CreateCommand()
        cmd.CommandText = sSql
        Query = cmd.ExecuteScalar()
        s.OleDbConNewApps.Close()
    End Function

    ' Rows the database refuses: the meter's accessories go under no stored meter, and with the
    ' application's row refused, nothing is stored under another application.
    <Fact>
    Public Sub RefusedRowsAreStoredUnderNoOtherRow()
        Specify(2, Sub(s)
                       cApplication.ApplicationIndex = "0"
                       cCustomer.CustomerIndex = "0" : cCustomer.CompanyName = " "
                       s.btnDatabaseStore.PerformClick()
                       Dim m As clsSpecifiedMeter = colSpecifiedMeters(1)
                       Dim iStored As Integer = m.MeterIndex
                       s.TabControl1.SelectedTab = s.tpAccessories
                       s.btnAdd.PerformClick()
                       Query(s, "CREATE TRIGGER refuse BEFORE INSERT ON SpecMeters BEGIN SELECT RAISE(ABORT, 'refused'); END")
                       Using t As New BoxAnswerer
                           s.btnDatabaseStore.PerformClick()
                           Assert.Equal({"Table Update Error"}, t.Titles)
                       End Using
                       Assert.NotEqual(iStored, m.MeterIndex)
                       Assert.Equal(0L, Query(s, "SELECT COUNT(*) FROM Accessories WHERE MeterIndex = " & iStored))

                       Dim sApplication As String = cApplication.ApplicationIndex
                       Query(s, "CREATE TRIGGER refuseapp BEFORE INSERT ON Application BEGIN SELECT RAISE(ABORT, 'refused'); END")
                       bApplicationChangesMade = True : s.btnDatabaseStore.Enabled = True
                       Using t As New BoxAnswerer
                           s.btnDatabaseStore.PerformClick()
                           Assert.Equal({"Table Update Error"}, t.Titles)
                       End Using
                       Assert.Equal(1L, Query(s, "SELECT COUNT(*) FROM Pipe WHERE AppIndex = " & sApplication))
                       Assert.True(s.btnDatabaseStore.Enabled)
                   End Sub)
    End Sub

    ' Database Load from this window, after two stores: the first application arrives with its own
    ' meter, which offers the inline accessories again.
    <Fact>
    Public Sub DatabaseLoadBringsTheApplicationsMeters()
        Specify(2, Sub(s)
                       cApplication.ApplicationIndex = "0"
                       cCustomer.CustomerIndex = "0" : cCustomer.CompanyName = " "
                       s.btnDatabaseStore.PerformClick()
                       s.TabControl1.SelectedTab = s.tpAccessories
                       s.btnAdd.PerformClick()
                       s.btnDatabaseStore.PerformClick()
                       Using New BoxAnswerer(actOther:=Sub(fm) If TypeOf fm Is frmDataBaseOpen Then CType(fm, frmDataBaseOpen).btnOpen.PerformClick())
                           s.btnDatabaseLoad.PerformClick()
                       End Using
                       Dim m As clsSpecifiedMeter = colSpecifiedMeters(1)
                       Assert.Equal(0, m.SelectedAccessories.Tables(0).Rows.Count)
                       Assert.Single(m.AvailableAccessories.Tables(0).Select("OrderCode = 'CC'"))
                   End Sub)
    End Sub

    ' A cancelled Database Load leaves the window as it was: with every accessory taken, Add adds nothing.
    <Fact>
    Public Sub CancelledDatabaseLoadKeepsTheShownAccessories()
        Specify(2, Sub(s)
                       s.TabControl1.SelectedTab = s.tpAccessories
                       s.btnAdd.PerformClick() : s.btnAdd.PerformClick() : s.btnAdd.PerformClick()
                       Using New BoxAnswerer(DialogResult.No, Sub(fm) If TypeOf fm Is frmDataBaseOpen Then CType(fm, frmDataBaseOpen).btnCancel.PerformClick())
                           s.btnDatabaseLoad.PerformClick()
                       End Using
                       s.btnAdd.PerformClick()
                       Assert.Equal(3, CType(colSpecifiedMeters(1), clsSpecifiedMeter).SelectedAccessories.Tables(0).Rows.Count)
                   End Sub)
    End Sub

    ' A second meter through the parent-model combo, Yes to its question; then Previous, Next and Delete.
    <Fact>
    Public Sub PreviousNextAndDeleteWalkTheSpecifiedMeters()
        Specify(2, Sub(s)
                       Using New BoxAnswerer(DialogResult.Yes)
                           Pick(s.cboM22ParentModelNumber, "Insertion Multi-Parameter Vortex Flow Meter")
                       End Using
                       Assert.Equal(2, colSpecifiedMeters.Count)
                       s.btnPrevious.PerformClick()
                       Assert.Equal("1 of 2", s.StatusBar1.Panels(0).Text)
                       Assert.True(s.gbModelM22.Visible)
                       Assert.True(s.btnNext.Enabled And Not s.btnPrevious.Enabled)
                       s.btnNext.PerformClick()
                       Assert.True(s.gbModelM23.Visible)
                       s.btnPrevious.PerformClick()
                       s.btnDelete.PerformClick()
                       Assert.Equal(1, colSpecifiedMeters.Count)
                       Assert.Equal("241", CType(colSpecifiedMeters(1), clsSpecifiedMeter).ParentNumber)
                       Assert.Equal("1 of 1", s.StatusBar1.Panels(0).Text)
                       Assert.True(s.gbModelM23.Visible)
                   End Sub)
    End Sub

End Class
