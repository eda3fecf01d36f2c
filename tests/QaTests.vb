' Faults found by trying the program's jobs as a user does.
Public Class QaTests

    ' Each meter column of the sized-meters grid is as wide as its widest text (EnterGridData
    ' measures the texts with a label, ResizeGridCells hands the widest to FormatString).
    <Fact>
    Public Sub SizedMeterColumnsFitTheirText()
        Dim f As frmApplication = MainWindowTests.WaterApplication()
        Try
            f.btnSizeMeters.PerformClick()
            With f.fgSizedMeters
                For c As Integer = 1 To .Cols - 1
                    .Col = c : .Row = 4
                    Assert.True(.ColWidth(c) \ 15 >= TextRenderer.MeasureText(.Text, .Font).Width, .Text)
                Next
            End With
        Finally
            MainWindowTests.CloseMainWindow(f)
        End Try
    End Sub

    ' The database keeps no material for an inline meter: shown again, the meter keeps the
    ' material code in front of its size code.
    <Fact>
    Public Sub StoredInlineMeterKeepsItsMaterialCodeWhenShown()
        SpecifyMeterTests.Specify(2, Sub(s)
                                         cApplication.ApplicationIndex = "0"
                                         cCustomer.CustomerIndex = "0"
                                         cCustomer.CompanyName = "Acme"
                                         s.btnDatabaseStore.PerformClick()
                                         colSpecifiedMeters = Nothing
                                         GetSpecifiedMeterInformation(s.OleDbConNewApps, s.OleDbDaSpecMeters, s.OleDbDaAccessories)
                                         Dim m As clsSpecifiedMeter = colSpecifiedMeters(1)
                                         Assert.Equal("S015", m.ProbeLength_MeterSize)
                                         ' As in a window opened by Database Load, no material is picked yet.
                                         s.cboM22Material.SelectedIndex = -1
                                         s.UpdateForm(m)
                                         Assert.Equal("S015", m.ProbeLength_MeterSize)
                                         Assert.Equal("316L Stainless Steel", s.cboM22Material.Text)
                                     End Sub)
    End Sub
End Class
