Option Strict Off
Option Explicit On
''' <summary>
''' Holds the print document of the current application and its print and preview dialogs; the
''' form itself is never shown. PrintCustomerData and PrintPreviewCustomerData gather the lines to
''' print: the customer, the application with its process conditions and calculated values, and
''' the specified meters that are to be printed. docApplication's PrintPage draws them, with the
''' print header of frmPrintPreferences and the data sheet's title, product and company at the top
''' of every page.
''' </summary>
Public Class frmPrint
    Inherits System.Windows.Forms.Form

    Friend WithEvents docApplication As System.Drawing.Printing.PrintDocument
    Friend PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog

    ' The header lines, the body lines, and the next body line to print.
    Private sHeaderLines() As String
    Private colPrintLines As New Collection
    Private iNextLine As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.docApplication = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        '
        'docApplication
        '
        Me.docApplication.DocumentName = "VortexSizer"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.docApplication
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.Document = Me.docApplication
        '
        'frmPrint
        '
        Me.Text = "Print"
    End Sub

    ''' <summary>
    ''' Prepares the document for printing. colMeters may be Nothing while no meter is specified.
    ''' </summary>
    Public Sub PrintCustomerData(ByVal colMeters As Collection)
        Dim cMeter As clsSpecifiedMeter

        sHeaderLines = Split(Replace(frmPrintPreferences.PrintHeader(), vbCr, "") & vbLf & DATA_SHEET & ": " & CODE_DESCRIPTION & vbLf & _
            ZENDETEC_NAME & ", " & ZENDETEC_ADDRESS0 & ", " & ZENDETEC_ADDRESS1 & vbLf & _
            ZENDETEC_CITY & ", " & ZENDETEC_STATE & " " & ZENDETEC_POSTAL_CODE & "  " & ZENDETEC_COUNTRY & vbLf & _
            ZENDETEC_TELEPHONE & "  " & ZENDETEC_FAX, vbLf)
        colPrintLines = New Collection

        'customer, where the application has one; the address only where the customer's print flag is set
        If cCustomer.CustomerIndex <> "" Then
            colPrintLines.Add("Customer: " & cCustomer.CompanyName)
            colPrintLines.Add("Contact: " & cCustomer.FirstName & " " & cCustomer.LastName & "  " & cCustomer.Title)
            If cCustomer.PrintAddress Then
                colPrintLines.Add(cCustomer.Address0)
                colPrintLines.Add(cCustomer.Address1)
                colPrintLines.Add(cCustomer.City & ", " & cCustomer.State & " " & cCustomer.PostalCode & "  " & cCustomer.Country)
                colPrintLines.Add("Phone: " & cCustomer.Telephone & " " & cCustomer.Extension & "  Fax: " & cCustomer.FAX & "  E-mail: " & cCustomer.Email)
            End If
            colPrintLines.Add("")
        End If

        'application, pipe and process conditions
        colPrintLines.Add("Application: " & cApplication.ApplicationName)
        colPrintLines.Add("Fluid: " & cApplication.ApplicationFluidType & IIf(cApplication.ApplicationFluid = "", "", ", " & cApplication.ApplicationFluid))
        With cApplication.cPipeData
            Select Case .ApplicationPipeType
                Case "ANSI Pipe"
                    colPrintLines.Add("Pipe: ANSI " & .ApplicationPipeOD & " Schedule " & .ApplicationPipeSchedule)
                Case "DIN Pipe"
                    colPrintLines.Add("Pipe: DIN DN " & .DIN_Number)
                Case Else
                    colPrintLines.Add("Pipe: " & .ApplicationPipeType & ", outside diameter " & .AppOtherOutsideDia & ", wall " & .AppOtherWallThick & " " & .ApplicationPipeUnits)
            End Select
            colPrintLines.Add("Pipe Inside Diameter: " & VB.Format(.PipeInsideDiameter, cDefaults.LengthDisplayDigitsFormat) & " " & .ApplicationPipeUnits)
        End With
        colPrintLines.Add("")
        ' One set of units serves all three conditions, as on the main window.
        With cApplication.cProcessCondNom
            colPrintLines.Add(vbTab & "Flow" & vbTab & "Temperature" & vbTab & "Pressure" & vbTab & "Density" & vbTab & "Viscosity" & vbTab & "Velocity")
            colPrintLines.Add(vbTab & .FlowRateUnit & "/" & .FlowRateTime & vbTab & .TemperatureUnit & vbTab & .PressureUnit & " " & .PressureGuageAbsolute & vbTab & _
                cDefaults.OutputDensity & vbTab & cDefaults.OutputViscosity & vbTab & cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime)
        End With
        AddProcessCondition("Minimum", cApplication.cProcessCondMin)
        AddProcessCondition("Nominal", cApplication.cProcessCondNom)
        AddProcessCondition("Maximum", cApplication.cProcessCondMax)

        'specified meters; PrintInfo is the "do not print" box of the Specify Meter window
        If Not colMeters Is Nothing Then
            For Each cMeter In colMeters
                If Not cMeter.PrintInfo Then AddSpecifiedMeter(cMeter)
            Next cMeter
        End If
    End Sub

    Public Sub PrintPreviewCustomerData(ByVal colMeters As Collection)
        PrintCustomerData(colMeters)
    End Sub

    ''' <summary>
    ''' One row of the process conditions. The calculated values are converted and formatted as
    ''' UpdateCalculatedData does; a row that has not been calculated shows "No Data".
    ''' </summary>
    Private Sub AddProcessCondition(ByVal sRow As String, ByVal cCondition As clsProcessCondition)
        Dim sLine As String

        sLine = sRow & vbTab & VB.Format(cCondition.FlowRateValue, cDefaults.FlowRateDisplayDigitsFormat) & _
            vbTab & VB.Format(cCondition.TemperatureValue, cDefaults.TemperatureDisplayDigitsFormat) & _
            vbTab & VB.Format(cCondition.PressureValue, cDefaults.PressureDisplayDigitsFormat)
        If cCondition.DensityUnit = "" Then
            sLine = sLine & vbTab & "No Data" & vbTab & "No Data" & vbTab & "No Data"
        Else
            ' The velocity is kept on the shared pipe data, so it is worked out again for this row.
            FluidCalculation_Velocity(cApplication.cPipeData, cCondition)
            sLine = sLine & vbTab & VB.Format(ConvertDensityTo(cDefaults.OutputDensity, cCondition), cDefaults.DensityDisplayDigitsFormat) & _
                vbTab & VB.Format(ConvertViscosityTo(cDefaults.OutputViscosity, cCondition), cDefaults.ViscosityDisplayDigitsFormat) & _
                vbTab & VB.Format(ConvertVelocityTo(cDefaults.OutputVelocityLength & "/" & cDefaults.OutputVelocityTime, cApplication.cPipeData), cDefaults.VelocityDisplayDigitsFormat)
        End If
        colPrintLines.Add(sLine)
    End Sub

    Private Sub AddSpecifiedMeter(ByVal cMeter As clsSpecifiedMeter)
        Dim drAccessory As DataRow

        colPrintLines.Add("")
        With cMeter
            colPrintLines.Add("Specified Meter, Tag: " & .TagNumber)
            ' The model code is joined as frmSpecifyMeter.UpdateModelCode joins it.
            If .ParentNumber = "240" Then
                colPrintLines.Add("Model Code: " & .ParentNumber & "-" & .ProcessFluid & "-" & .ProcessConnection_Flange & .ProbeLength_MeterSize & "-" & _
                    .ElectronicsMounting & "-" & .DisplayOptions & "-" & .InputPower & "-" & .OutputSignal & "-" & .ProcessTemperature & "-" & .PressureTransducer)
            Else
                colPrintLines.Add("Model Code: " & .ParentNumber & "-" & .ProcessFluid & "-" & .ProbeLength_MeterSize & "-" & .ElectronicsMounting & "-" & _
                    .DisplayOptions & "-" & .InputPower & "-" & .OutputSignal & "-" & .ProcessTemperature & "-" & .PressureTransducer & "-" & .ProcessConnection_Flange)
            End If
            colPrintLines.Add("Meter Size: " & .MeterSizeName & "  Material: " & .ConnectionMaterial & "  Serial Number: " & .SerialNumber)
            colPrintLines.Add("Special Notes: " & .SpecialNotes)
            If .SelectedAccessories.Tables(0).Rows.Count > 0 Then
                colPrintLines.Add("Accessories:")
                For Each drAccessory In .SelectedAccessories.Tables(0).Rows
                    colPrintLines.Add(vbTab & drAccessory.Item("Qty") & " x " & drAccessory.Item("OrderCode") & "  " & drAccessory.Item("Description"))
                Next drAccessory
            End If
        End With
    End Sub

    Private Sub docApplication_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles docApplication.BeginPrint
        ' The preview renders the pages first, and its print button renders them again.
        iNextLine = 1
    End Sub

    ''' <summary>
    ''' Draws the header and then as many body lines as the page holds; long lines wrap.
    ''' </summary>
    Private Sub docApplication_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles docApplication.PrintPage
        Dim fntHeader As New System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 11, System.Drawing.FontStyle.Bold)
        Dim fntBody As New System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 9)
        ' Under Mono a printer page reports an empty clip, so text laid out in a rectangle would be
        ' clipped away without NoClip.
        Dim sfTabs As New System.Drawing.StringFormat(System.Drawing.StringFormatFlags.NoClip)
        Dim sngTop As Single = e.MarginBounds.Top
        Dim sngHeight As Single
        Dim sHeaderLine As String
        Dim iFirstLine As Integer = iNextLine

        ' libgdiplus draws text on a printer's page in points where the page unit is 1/100 inch, so
        ' under Mono the printed text would come out 100/72 too large and run off the paper. Preview
        ' pages are drawn right.
        If Not Type.GetType("Mono.Runtime") Is Nothing AndAlso Not docApplication.PrintController.IsPreview Then
            e.Graphics.ScaleTransform(0.72F, 0.72F)
        End If
        sfTabs.SetTabStops(0, New Single() {80, 95, 95, 95, 95, 95})
        For Each sHeaderLine In sHeaderLines
            e.Graphics.DrawString(sHeaderLine, fntHeader, System.Drawing.Brushes.Black, e.MarginBounds.Left, sngTop)
            sngTop = sngTop + fntHeader.GetHeight(e.Graphics)
        Next sHeaderLine
        sngTop = sngTop + fntBody.GetHeight(e.Graphics)

        Do While iNextLine <= colPrintLines.Count
            sngHeight = Math.Max(fntBody.GetHeight(e.Graphics), e.Graphics.MeasureString(colPrintLines(iNextLine), fntBody, e.MarginBounds.Width, sfTabs).Height)
            ' A line taller than a whole page is drawn cut off rather than moved on for ever.
            If sngTop + sngHeight > e.MarginBounds.Bottom And iNextLine > iFirstLine Then Exit Do
            e.Graphics.DrawString(colPrintLines(iNextLine), fntBody, System.Drawing.Brushes.Black, _
                New System.Drawing.RectangleF(e.MarginBounds.Left, sngTop, e.MarginBounds.Width, sngHeight), sfTabs)
            sngTop = sngTop + sngHeight
            iNextLine = iNextLine + 1
        Loop
        e.HasMorePages = iNextLine <= colPrintLines.Count

        fntHeader.Dispose()
        fntBody.Dispose()
        sfTabs.Dispose()
    End Sub
End Class
