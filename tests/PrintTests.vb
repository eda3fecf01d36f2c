' Printing as File > Print does it, with the print dialog's "Print to file" chosen: Mono writes the
' pages as PostScript, and ghostscript's ps2ascii reads their text back. Mono prints only when CUPS
' has a default queue (README).
Public Class PrintTests

    Public Sub New()
        ' The print header goes to a folder of the test's own, not the user's.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Path.GetTempPath(), "PrintTests"))
        DatabaseTests.LoadReferenceData()
        cCustomer.CustomerIndex = "1" : cCustomer.CompanyName = "Acme Mills"
        cCustomer.Address0 = "12 Canal Road"
        DatabaseTests.NewWaterApplication()
    End Sub

    Private Shared Function Meter(ByVal sTag As String, ByVal bDoNotPrint As Boolean) As clsSpecifiedMeter
        Meter = New clsSpecifiedMeter
        Meter.TagNumber = sTag : Meter.ParentNumber = "240" : Meter.ProcessFluid = "V"
        Meter.PrintInfo = bDoNotPrint
    End Function

    Private Shared ReadOnly sFile As String = Path.Combine(Path.GetTempPath(), "PrintTests.ps")

    Private Shared Function PrintedText(ByVal fPrint As frmPrint) As String
        File.Delete(sFile)
        fPrint.docApplication.PrinterSettings.PrintToFile = True
        fPrint.docApplication.PrinterSettings.PrintFileName = sFile
        fPrint.docApplication.Print()
        Dim psi As New ProcessStartInfo("ps2ascii", sFile)
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Dim p As Process = Process.Start(psi)
        PrintedText = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        fPrint.Dispose()
    End Function

    <Fact>
    Public Sub PrintsHeaderApplicationAndOnlyPrintableMeters()
        Dim fPrintPref As New frmPrintPreferences
        fPrintPref.Show()
        fPrintPref.txtHeader.Text = "Lansato Sales" & vbCrLf & "Quote desk"
        fPrintPref.btnOK.PerformClick()
        Dim colMeters As New Collection
        colMeters.Add(Meter("FT-101", False))
        colMeters.Add(Meter("FT-202", True))
        colMeters(1).SelectedAccessories.Tables(0).Rows.Add("2", "ACC-77", "Mounting kit")
        cCustomer.PrintAddress = False

        Dim fPrint As New frmPrint
        fPrint.PrintCustomerData(colMeters)
        Dim sText As String = PrintedText(fPrint)

        Assert.Contains("Lansato Sales", sText)
        Assert.Contains("Quote desk", sText)
        Assert.Contains("Acme Mills", sText)
        Assert.DoesNotContain("12 Canal Road", sText)
        Assert.Contains("Cooling water", sText)
        Assert.Contains("62.2864", sText)
        Assert.Contains("FT-101", sText)
        Assert.Contains("240-V-", sText)
        Assert.Contains("ACC-77", sText)
        Assert.DoesNotContain("FT-202", sText)
    End Sub

    ' Preview renders the pages first; its print button then prints them again.
    <Fact>
    Public Sub NoMetersStillPrintsApplicationAfterPreview()
        Dim fPrint As New frmPrint
        fPrint.PrintPreviewCustomerData(Nothing)
        fPrint.docApplication.PrintController = New System.Drawing.Printing.PreviewPrintController
        fPrint.docApplication.Print()
        fPrint.docApplication.PrintController = New System.Drawing.Printing.StandardPrintController
        Dim sText As String = PrintedText(fPrint)

        Assert.Contains("Cooling water", sText)
        Assert.Contains("12 Canal Road", sText)
        Assert.DoesNotContain("Tag:", sText)
    End Sub

    <Fact>
    Public Sub LongMeterListGoesOnToMorePages()
        Dim colMeters As New Collection
        For i As Integer = 1 To 20
            colMeters.Add(Meter("FT-" & (500 + i), False))
        Next
        cApplication.cProcessCondMin = New clsProcessCondition

        Dim fPrint As New frmPrint
        fPrint.PrintCustomerData(colMeters)
        Dim sText As String = PrintedText(fPrint)
        ' The pages of this same print, as its PostScript states them.
        Dim iPages As Integer = CInt(Regex.Match(File.ReadAllText(sFile), "%%Pages: (\d+)").Groups(1).Value)

        Assert.True(iPages > 1)
        Assert.Contains("No Data", sText)
        Assert.Contains("FT-501", sText)
        Assert.Contains("FT-520", sText)
        ' Every page carries the data sheet's title, product and company.
        For Each sDataSheet As String In New String() {DATA_SHEET, CODE_DESCRIPTION, ZENDETEC_NAME, ZENDETEC_ADDRESS0, ZENDETEC_TELEPHONE, ZENDETEC_FAX}
            Assert.Equal(iPages, Regex.Matches(sText, sDataSheet).Count)
        Next
    End Sub

    ' No customer block for an application without a customer, and no comma after a fluid type
    ' that has no fluid name.
    <Fact>
    Public Sub NoCustomerAndNoFluidNamePrintOnlyWhatIsThere()
        cCustomer = New clsCustomer
        cApplication.ApplicationFluid = ""
        Dim fPrint As New frmPrint
        fPrint.PrintCustomerData(Nothing)
        Dim sText As String = PrintedText(fPrint)

        Assert.Contains("Cooling water", sText)
        Assert.DoesNotContain("Customer:", sText)
        Assert.DoesNotContain("E-mail:", sText)
        Assert.DoesNotContain("Water,", sText)
    End Sub
End Class
