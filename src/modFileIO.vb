''' <summary>
''' Saves and restores the shared customer, application and specified-meter state as a text file in
''' which every line is one value passed through clsEncription, and emails that file to request a
''' quote. The writers emit the customer block, then the application block, then one block per
''' meter. The loader reads every field back strictly by position, and marker lines between sections
''' carry no field names. Numbers are written with en-US formatting, and the loader switches the
''' thread culture to en-US while it assigns them. SendEmailForQuote calls SaveMeterForEmail to
''' build a file under the startup path, then SendEmail attaches that same path, so the save must
''' come first.
''' </summary>
Module modFileIO

    ''' <summary>
    ''' Overwrites sFileName with the full current state. When colSpecifiedMeters is Nothing, only
    ''' the End Of Data marker follows the application block. An empty collection writes nothing
    ''' after it, and the file then just ends.
    ''' </summary>
    Public Sub StoreApplicationData(ByVal sFileName As String)
        Dim fw As New System.IO.StreamWriter(sFileName)
        Dim cEncriptor As New clsEncription
        ' en-US with user overrides off makes the decimal separator "." on any machine. Here it
        ' applies only to InsideDiameter, so 2.5 is written as "2.5" even where the local culture
        ' uses a comma.
        Dim nfi As System.Globalization.NumberFormatInfo = (New System.Globalization.CultureInfo("en-US", False)).NumberFormat

        SaveCustomerInfoToFile(fw, cEncriptor)
        SaveApplicationInfoToFile(fw, cEncriptor)

        If Not colSpecifiedMeters Is Nothing Then
            Dim sMtr As clsSpecifiedMeter
            Dim nAcc As Integer
            For Each sMtr In colSpecifiedMeters
                ' The loader uses this header as its loop condition, so every meter block must
                ' begin with it.
                fw.WriteLine(cEncriptor.EncriptString("/************* Specified Meters *************/"))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.InsideDiameter.ToString(nfi)))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.InsidiameterUnit.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.MeterSizeName.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.TagNumber.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.ParentNumber.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.ProcessFluid.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.ElectronicsMounting.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.DisplayOptions.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.InputPower.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.OutputSignal.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.ProcessTemperature.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.PressureTransducer.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.ProcessConnection_Flange.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.ConnectionMaterial.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.ProbeLength_MeterSize.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.SerialNumber.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.SpecialNotes.ToString))
                ' Notes are closed by this marker because the loader collects lines until it sees
                ' it, which lets notes span several lines.
                fw.WriteLine(cEncriptor.EncriptString("/************ Special Notes End **********/"))
                ' The flag is stored inverted: PrintInfo True is written as "FALSE".
                ' LoadApplicationData inverts it back, so a round trip keeps the value, but any
                ' other reader of the file must invert it too.
                If sMtr.PrintInfo Then
                    fw.WriteLine(cEncriptor.EncriptString("FALSE"))
                Else
                    fw.WriteLine(cEncriptor.EncriptString("TRUE"))
                End If

                fw.WriteLine(cEncriptor.EncriptString(sMtr.MeterIndex.ToString))
                ' InsidiameterUnit is written a second time after MeterIndex, and the loader reads
                ' it again in the same position. Dropping it on only one side shifts every later
                ' field by one line.
                fw.WriteLine(cEncriptor.EncriptString(sMtr.InsidiameterUnit.ToString))

                ' Accessories come from the first table of the meter's DataSet, three lines per
                ' row (qty, ordercode, description). No row count is written, because the loader
                ' stops at the next meter header or an empty line.
                If sMtr.SelectedAccessories.Tables(0).Rows.Count > 0 Then
                    fw.WriteLine(cEncriptor.EncriptString("/************* Meter Accessories *************/"))
                    For nAcc = 0 To sMtr.SelectedAccessories.Tables(0).Rows.Count - 1
                        fw.WriteLine(cEncriptor.EncriptString(sMtr.SelectedAccessories.Tables(0).Rows(nAcc).Item("qty")))
                        fw.WriteLine(cEncriptor.EncriptString(sMtr.SelectedAccessories.Tables(0).Rows(nAcc).Item("ordercode")))
                        fw.WriteLine(cEncriptor.EncriptString(sMtr.SelectedAccessories.Tables(0).Rows(nAcc).Item("description")))
                    Next
                Else
                    fw.WriteLine(cEncriptor.EncriptString("/************* No Meter Accessories *************/"))
                End If
            Next
            sMtr = Nothing
        Else
            fw.WriteLine(cEncriptor.EncriptString("/************* End Of Data *************/"))
        End If
        fw.Close()
        cEncriptor = Nothing
    End Sub

    ''' <summary>
    ''' Replaces cCustomer, cApplication fields, the other-gas and other-liquid values and
    ''' colSpecifiedMeters from a file written by StoreApplicationData or SaveMeterForEmail. Any
    ''' read or conversion failure ends in the wrong-format message rather than an exception to the
    ''' caller.
    ''' </summary>
    Public Sub LoadApplicationData(ByVal sFileName As String)
        Dim fr As New System.IO.StreamReader(sFileName)
        Dim smsg As String
        Dim cEncription As New clsEncription
        Dim nfi As New System.Globalization.CultureInfo("en-US", False)
        Dim cUSFormat As System.Globalization.CultureInfo
        Dim sCultureInfo As String
        ' The culture name is kept so it can be rebuilt and restored after loading.
        sCultureInfo = Threading.Thread.CurrentThread.CurrentCulture.ToString
        ' Values are assigned as strings to typed properties, so Visual Basic converts them using
        ' the current culture. Using en-US here reads "1.5" the same way SaveApplicationInfoToFile
        ' wrote it, whatever the user's regional settings are.
        Threading.Thread.CurrentThread.CurrentCulture = nfi
        Try
            smsg = cEncription.DecriptString(fr.ReadLine)


            ' A wrong first line restores the culture, closes the file and returns before any
            ' state is touched.
            If smsg <> "/************* Customer Data *************/" Then
                MsgBox("The file is in the wrong format.", MsgBoxStyle.Critical, "Wrong Format")
                Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo(sCultureInfo, True)
                fr.Close()
                Exit Sub
            End If
            ' There are no field names in the file, so the order here must match
            ' SaveCustomerInfoToFile exactly: 17 customer fields, then the PrintAddress flag.
            cCustomer.CustomerIndex = cEncription.DecriptString(fr.ReadLine)
            cCustomer.CompanyName = cEncription.DecriptString(fr.ReadLine)
            cCustomer.Address0 = cEncription.DecriptString(fr.ReadLine)
            cCustomer.Address1 = cEncription.DecriptString(fr.ReadLine)
            cCustomer.City = cEncription.DecriptString(fr.ReadLine)
            cCustomer.State = cEncription.DecriptString(fr.ReadLine)
            cCustomer.PostalCode = cEncription.DecriptString(fr.ReadLine)
            cCustomer.Country = cEncription.DecriptString(fr.ReadLine)
            cCustomer.Telephone = cEncription.DecriptString(fr.ReadLine)
            cCustomer.Extension = cEncription.DecriptString(fr.ReadLine)
            cCustomer.FAX = cEncription.DecriptString(fr.ReadLine)
            cCustomer.ContactType = cEncription.DecriptString(fr.ReadLine)
            cCustomer.Email = cEncription.DecriptString(fr.ReadLine)
            cCustomer.FirstName = cEncription.DecriptString(fr.ReadLine)
            cCustomer.LastName = cEncription.DecriptString(fr.ReadLine)
            cCustomer.Industry = cEncription.DecriptString(fr.ReadLine)
            cCustomer.Title = cEncription.DecriptString(fr.ReadLine)
            smsg = cEncription.DecriptString(fr.ReadLine)
            ' Unlike the meter flag, PrintAddress is stored directly: only "TRUE" gives True, and
            ' any other text gives False.
            If smsg = "TRUE" Then
                cCustomer.PrintAddress = True
            Else
                cCustomer.PrintAddress = False
            End If

            ' The line discarded here is the Application Data marker from
            ' SaveApplicationInfoToFile. Its text is not checked, only its position.
            smsg = cEncription.DecriptString(fr.ReadLine)  'read new line charectar
            cApplication.ApplicationIndex = cEncription.DecriptString(fr.ReadLine)
            cApplication.ApplicationName = cEncription.DecriptString(fr.ReadLine)
            cApplication.ApplicationFluidType = cEncription.DecriptString(fr.ReadLine)
            cApplication.ApplicationFluid = cEncription.DecriptString(fr.ReadLine)
            cApplication.cPipeData.ApplicationPipeType = cEncription.DecriptString(fr.ReadLine)
            cApplication.cPipeData.ApplicationPipeOD = cEncription.DecriptString(fr.ReadLine)
            cApplication.cPipeData.ApplicationPipeSchedule = cEncription.DecriptString(fr.ReadLine)
            cApplication.cPipeData.PipeInsideDiameter = cEncription.DecriptString(fr.ReadLine)
            cApplication.cPipeData.ApplicationPipeUnits = cEncription.DecriptString(fr.ReadLine)
            cApplication.cPipeData.DIN_Number = cEncription.DecriptString(fr.ReadLine)
            cApplication.cPipeData.AppOtherWallThick = cEncription.DecriptString(fr.ReadLine)
            cApplication.cPipeData.AppOtherOutsideDia = cEncription.DecriptString(fr.ReadLine)

            ' Discards the Process Parameters marker. The minimum, nominal and maximum conditions
            ' follow as three runs of eight lines with no markers between them.
            smsg = cEncription.DecriptString(fr.ReadLine)  'read new line charectar
            cApplication.cProcessCondMin.FlowRateValue = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondMin.FlowRateUnit = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondMin.FlowRateTime = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondMin.TemperatureValue = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondMin.TemperatureUnit = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondMin.PressureValue = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondMin.PressureUnit = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondMin.PressureGuageAbsolute = cEncription.DecriptString(fr.ReadLine)

            cApplication.cProcessCondNom.FlowRateValue = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondNom.FlowRateUnit = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondNom.FlowRateTime = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondNom.TemperatureValue = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondNom.TemperatureUnit = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondNom.PressureValue = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondNom.PressureUnit = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondNom.PressureGuageAbsolute = cEncription.DecriptString(fr.ReadLine)

            cApplication.cProcessCondMax.FlowRateValue = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondMax.FlowRateUnit = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondMax.FlowRateTime = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondMax.TemperatureValue = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondMax.TemperatureUnit = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondMax.PressureValue = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondMax.PressureUnit = cEncription.DecriptString(fr.ReadLine)
            cApplication.cProcessCondMax.PressureGuageAbsolute = cEncription.DecriptString(fr.ReadLine)

            ' Discards the Other Gas Properties marker. Viscosity, its unit, compressibility and
            ' specific gravity follow in the order the saver writes them.
            smsg = cEncription.DecriptString(fr.ReadLine)  'read new line charectar
            GetOtherGasViscosity = cEncription.DecriptString(fr.ReadLine)
            GetOtherGasViscosityUnit = cEncription.DecriptString(fr.ReadLine)
            GetOtherGasCompressibility = cEncription.DecriptString(fr.ReadLine)
            GetOtherGasSpecificGravity = cEncription.DecriptString(fr.ReadLine)

            ' Discards the Other Liquid Properties marker, then reads density, density unit,
            ' viscosity and viscosity unit.
            smsg = cEncription.DecriptString(fr.ReadLine)  'read new line charectar
            GetOtherLiquidDensityValue = cEncription.DecriptString(fr.ReadLine)
            GetOtherLiquidDensityUnit = cEncription.DecriptString(fr.ReadLine)
            GetOtherLiquidViscosityValue = cEncription.DecriptString(fr.ReadLine)
            GetOtherLiquidViscosityUnit = cEncription.DecriptString(fr.ReadLine)
            ' Discards the Standard Conditions marker, then reads five values.
            smsg = cEncription.DecriptString(fr.ReadLine)  'read new line charectar
            cApplication.cStandardConditions.TemperatureValue = cEncription.DecriptString(fr.ReadLine)
            cApplication.cStandardConditions.TemperatureUnit = cEncription.DecriptString(fr.ReadLine)
            cApplication.cStandardConditions.PressureValue = cEncription.DecriptString(fr.ReadLine)
            cApplication.cStandardConditions.PressureUnit = cEncription.DecriptString(fr.ReadLine)
            cApplication.cStandardConditions.PressureGuageAbsolute = cEncription.DecriptString(fr.ReadLine)
            ' Discards the Normal Conditions marker, then reads five values.
            smsg = cEncription.DecriptString(fr.ReadLine)  'read new line charectar
            cApplication.cNormalConditions.TemperatureValue = cEncription.DecriptString(fr.ReadLine)
            cApplication.cNormalConditions.TemperatureUnit = cEncription.DecriptString(fr.ReadLine)
            cApplication.cNormalConditions.PressureValue = cEncription.DecriptString(fr.ReadLine)
            cApplication.cNormalConditions.PressureUnit = cEncription.DecriptString(fr.ReadLine)
            cApplication.cNormalConditions.PressureGuageAbsolute = cEncription.DecriptString(fr.ReadLine)

            ' Both branches leave a new empty collection, so meters from an earlier load are
            ' dropped before any meter is read.
            If colSpecifiedMeters Is Nothing Then
                colSpecifiedMeters = New Collection
            Else
                colSpecifiedMeters = Nothing
                colSpecifiedMeters = New Collection
            End If
            ' The line after the normal conditions is either the first meter header or the End Of
            ' Data marker. Any text other than a meter header ends the loop at once.
            smsg = cEncription.DecriptString(fr.ReadLine)

            Do     'read all meters and accessoires
                If smsg <> "/************* Specified Meters *************/" Then
                    ' This is the loop's only normal exit. It closes the reader here, and the
                    ' reader is closed again after the Try.
                    fr.Close()
                    Exit Do
                End If
                ' Each pass creates a new meter object, so values from the previous meter never
                ' carry over.
                Dim nMtr As New clsSpecifiedMeter
                nMtr.InsideDiameter = cEncription.DecriptString(fr.ReadLine)
                nMtr.InsidiameterUnit = cEncription.DecriptString(fr.ReadLine)
                nMtr.MeterSizeName = cEncription.DecriptString(fr.ReadLine)
                nMtr.TagNumber = cEncription.DecriptString(fr.ReadLine)
                nMtr.ParentNumber = cEncription.DecriptString(fr.ReadLine)
                nMtr.ProcessFluid = cEncription.DecriptString(fr.ReadLine)
                nMtr.ElectronicsMounting = cEncription.DecriptString(fr.ReadLine)
                nMtr.DisplayOptions = cEncription.DecriptString(fr.ReadLine)
                nMtr.InputPower = cEncription.DecriptString(fr.ReadLine)
                nMtr.OutputSignal = cEncription.DecriptString(fr.ReadLine)
                nMtr.ProcessTemperature = cEncription.DecriptString(fr.ReadLine)
                nMtr.PressureTransducer = cEncription.DecriptString(fr.ReadLine)
                nMtr.ProcessConnection_Flange = cEncription.DecriptString(fr.ReadLine)
                nMtr.ConnectionMaterial = cEncription.DecriptString(fr.ReadLine)
                nMtr.ProbeLength_MeterSize = cEncription.DecriptString(fr.ReadLine)
                nMtr.SerialNumber = cEncription.DecriptString(fr.ReadLine)
                ' Special notes can span several lines. Each one read is appended followed by
                ' vbNewLine until the end marker arrives; the last vbNewLine, which the saver did
                ' not write, is then dropped.
                smsg = cEncription.DecriptString(fr.ReadLine)
                Do Until smsg = "/************ Special Notes End **********/"
                    nMtr.SpecialNotes &= smsg
                    nMtr.SpecialNotes &= vbNewLine
                    smsg = cEncription.DecriptString(fr.ReadLine)
                Loop
                ' Example: notes saved as lines "a" and "b" build "a" NL "b" NL, and the trim
                ' leaves "a" NL "b".
                If nMtr.SpecialNotes.EndsWith(vbNewLine) Then nMtr.SpecialNotes = nMtr.SpecialNotes.Substring(0, nMtr.SpecialNotes.Length - vbNewLine.Length)
                smsg = cEncription.DecriptString(fr.ReadLine)

                ' Reverses the inversion used when saving: "TRUE" in the file means PrintInfo
                ' False.
                If smsg = "TRUE" Then
                    nMtr.PrintInfo = False
                Else
                    nMtr.PrintInfo = True
                End If

                nMtr.MeterIndex = cEncription.DecriptString(fr.ReadLine)
                ' This second unit line overwrites the unit read earlier, so the later value is
                ' the one kept.
                nMtr.InsidiameterUnit = cEncription.DecriptString(fr.ReadLine)
                ' This line decides the accessory handling. It may be the accessories marker or
                ' the no-accessories marker. Otherwise it is already the next meter header or end
                ' marker, which happens in SaveMeterForEmail files for meters without accessories,
                ' and the loop test at the top handles it.
                smsg = cEncription.DecriptString(fr.ReadLine)
                If smsg = "/************* Meter Accessories *************/" Then
                    'get accessories if any
                    Dim drAccessories As DataRow
                    Dim dsAccessories As New DataSet
                    ' The working DataSet becomes the meter's own SelectedAccessories. Its first
                    ' table must have qty, ordercode and description columns for the rows below.
                    dsAccessories = nMtr.SelectedAccessories
                    smsg = cEncription.DecriptString(fr.ReadLine)
                    ' Each pass consumes one three-line triple. It stops at the next meter header
                    ' or at an empty line, because Visual Basic string comparison treats Nothing
                    ' and "" as equal, so reaching end of file also ends it.
                    Do Until smsg = "/************* Specified Meters *************/" Or smsg = Nothing
                        drAccessories = dsAccessories.Tables(0).NewRow   'add new accessory row
                        drAccessories.Item("qty") = smsg
                        smsg = cEncription.DecriptString(fr.ReadLine)  'ordercode text
                        drAccessories.Item("ordercode") = smsg
                        smsg = cEncription.DecriptString(fr.ReadLine)
                        drAccessories.Item("description") = smsg
                        dsAccessories.Tables(0).Rows.Add(drAccessories)
                        ' After each row, the meter receives a copy of the set with changes
                        ' accepted. After the last triple it holds every accessory read.
                        dsAccessories.AcceptChanges()
                        nMtr.SelectedAccessories = dsAccessories.Copy
                        smsg = cEncription.DecriptString(fr.ReadLine)
                    Loop

                    drAccessories = Nothing
                    dsAccessories.Dispose()
                ElseIf smsg = "/************* No Meter Accessories *************/" Then
                    ' After the no-accessories marker, the next line is read so the loop test sees
                    ' the following header or end marker.
                    smsg = cEncription.DecriptString(fr.ReadLine)
                End If

                ' Meters are added in file order. A meter that fails partway is never added.
                colSpecifiedMeters.Add(nMtr)
                nMtr = Nothing
            Loop
        Catch
            MsgBox("The file is in the wrong format.", MsgBoxStyle.Critical, "Wrong Format")
        End Try

        ' reset back to this pc user format
        cUSFormat = New System.Globalization.CultureInfo(sCultureInfo, True)
        System.Threading.Thread.CurrentThread.CurrentCulture = cUSFormat
        fr.Close()
        cEncription = Nothing
        nfi = Nothing
        cUSFormat = Nothing
        Exit Sub

    End Sub

    ''' <summary>
    ''' Writes the customer marker, 17 fields and the PrintAddress flag to the caller's writer,
    ''' using the caller's encryptor. LoadApplicationData reads the same lines in the same order.
    ''' </summary>
    Private Sub SaveCustomerInfoToFile(ByRef fw As System.IO.StreamWriter, ByRef cEncriptor As clsEncription)
        fw.WriteLine(cEncriptor.EncriptString("/************* Customer Data *************/"))
        fw.WriteLine(cEncriptor.EncriptString(cCustomer.CustomerIndex.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cCustomer.CompanyName.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cCustomer.Address0.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cCustomer.Address1.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cCustomer.City.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cCustomer.State.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cCustomer.PostalCode.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cCustomer.Country.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cCustomer.Telephone.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cCustomer.Extension.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cCustomer.FAX.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cCustomer.ContactType.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cCustomer.Email.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cCustomer.FirstName.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cCustomer.LastName.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cCustomer.Industry.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cCustomer.Title.ToString))
        ' The flag is written as "TRUE" or "FALSE" text, matching the exact "TRUE" test in the
        ' loader.
        If cCustomer.PrintAddress Then
            fw.WriteLine(cEncriptor.EncriptString("TRUE"))
        Else
            fw.WriteLine(cEncriptor.EncriptString("FALSE"))
        End If

    End Sub

    ''' <summary>
    ''' Writes six marker-led sections in the order the loader consumes them: 12 application and
    ''' pipe lines, 24 process-condition lines, 4 gas lines, 4 liquid lines and two 5-line condition
    ''' blocks. Numeric values use en-US formatting, and units and names use their default ToString.
    ''' </summary>
    Private Sub SaveApplicationInfoToFile(ByRef fw As System.IO.StreamWriter, ByRef cEncriptor As clsEncription)
        Dim nfi As System.Globalization.NumberFormatInfo = (New System.Globalization.CultureInfo("en-US", False)).NumberFormat

        fw.WriteLine(cEncriptor.EncriptString("/************* Application Data *************/"))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.ApplicationIndex.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.ApplicationName.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.ApplicationFluidType.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.ApplicationFluid.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cPipeData.ApplicationPipeType.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cPipeData.ApplicationPipeOD.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cPipeData.ApplicationPipeSchedule.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cPipeData.PipeInsideDiameter.ToString(nfi)))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cPipeData.ApplicationPipeUnits.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cPipeData.DIN_Number.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cPipeData.AppOtherWallThick.ToString(nfi)))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cPipeData.AppOtherOutsideDia.ToString(nfi)))

        fw.WriteLine(cEncriptor.EncriptString("/************* Process Parameters *************/"))
        ' Minimum, nominal and maximum each write eight values in the same field order, with no
        ' separator lines, so the loader tells them apart only by count.
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondMin.FlowRateValue.ToString(nfi)))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondMin.FlowRateUnit.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondMin.FlowRateTime.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondMin.TemperatureValue.ToString(nfi)))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondMin.TemperatureUnit.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondMin.PressureValue.ToString(nfi)))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondMin.PressureUnit.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondMin.PressureGuageAbsolute.ToString))

        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondNom.FlowRateValue.ToString(nfi)))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondNom.FlowRateUnit.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondNom.FlowRateTime.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondNom.TemperatureValue.ToString(nfi)))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondNom.TemperatureUnit.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondNom.PressureValue.ToString(nfi)))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondNom.PressureUnit.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondNom.PressureGuageAbsolute.ToString))

        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondMax.FlowRateValue.ToString(nfi)))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondMax.FlowRateUnit.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondMax.FlowRateTime.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondMax.TemperatureValue.ToString(nfi)))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondMax.TemperatureUnit.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondMax.PressureValue.ToString(nfi)))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondMax.PressureUnit.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cProcessCondMax.PressureGuageAbsolute.ToString))

        fw.WriteLine(cEncriptor.EncriptString("/************* Other Gas Properties *************/"))
        ' The other-gas and other-liquid values are passed through a Double, so they get the same
        ' en-US formatting as the other numbers. Units are written as returned.
        Dim nValue As Double
        Dim sUnit As String
        nValue = GetOtherGasViscosity
        fw.WriteLine(cEncriptor.EncriptString(nValue.ToString(nfi)))
        sUnit = GetOtherGasViscosityUnit()
        fw.WriteLine(cEncriptor.EncriptString(sUnit))
        nValue = GetOtherGasCompressibility
        fw.WriteLine(cEncriptor.EncriptString(nValue.ToString(nfi)))
        nValue = GetOtherGasSpecificGravity
        fw.WriteLine(cEncriptor.EncriptString(nValue.ToString(nfi)))

        fw.WriteLine(cEncriptor.EncriptString("/************* Other Liquid Properties *************/"))
        nValue = GetOtherLiquidDensityValue
        fw.WriteLine(cEncriptor.EncriptString(nValue.ToString(nfi)))
        sUnit = GetOtherLiquidDensityUnit()
        fw.WriteLine(cEncriptor.EncriptString(sUnit))
        nValue = GetOtherLiquidViscosityValue
        fw.WriteLine(cEncriptor.EncriptString(nValue.ToString(nfi)))
        sUnit = GetOtherLiquidViscosityUnit()
        fw.WriteLine(cEncriptor.EncriptString(sUnit))

        fw.WriteLine(cEncriptor.EncriptString("/************* Standard Conditions *************/"))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cStandardConditions.TemperatureValue.ToString(nfi)))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cStandardConditions.TemperatureUnit.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cStandardConditions.PressureValue.ToString(nfi)))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cStandardConditions.PressureUnit.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cStandardConditions.PressureGuageAbsolute.ToString))

        fw.WriteLine(cEncriptor.EncriptString("/************* Normal Conditions *************/"))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cNormalConditions.TemperatureValue.ToString(nfi)))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cNormalConditions.TemperatureUnit.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cNormalConditions.PressureValue.ToString(nfi)))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cNormalConditions.PressureUnit.ToString))
        fw.WriteLine(cEncriptor.EncriptString(cApplication.cNormalConditions.PressureGuageAbsolute.ToString))

    End Sub

    ''' <summary>
    ''' Builds the same layout as StoreApplicationData, with two differences. The output always goes
    ''' to ApplicationName.vta under the startup path, overwriting any earlier file of that name.
    ''' Meters without accessories get no marker line, which LoadApplicationData still accepts.
    ''' </summary>
    Public Sub SaveMeterForEmail()
        ' SendEmail attaches a file at this exact path, so the path expressions in both methods
        ' must stay identical.
        Dim fw As New System.IO.StreamWriter(System.Windows.Forms.Application.StartupPath & "\" & cApplication.ApplicationName & ".vta")
        Dim cEncriptor As New clsEncription
        Dim nfi As System.Globalization.NumberFormatInfo = (New System.Globalization.CultureInfo("en-US", False)).NumberFormat

        SaveCustomerInfoToFile(fw, cEncriptor)
        SaveApplicationInfoToFile(fw, cEncriptor)

        If Not colSpecifiedMeters Is Nothing Then
            Dim sMtr As clsSpecifiedMeter
            Dim nAcc As Integer
            For Each sMtr In colSpecifiedMeters
                fw.WriteLine(cEncriptor.EncriptString("/************* Specified Meters *************/"))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.InsideDiameter.ToString(nfi)))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.InsidiameterUnit.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.MeterSizeName.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.TagNumber.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.ParentNumber.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.ProcessFluid.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.ElectronicsMounting.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.DisplayOptions.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.InputPower.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.OutputSignal.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.ProcessTemperature.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.PressureTransducer.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.ProcessConnection_Flange.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.ConnectionMaterial.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.ProbeLength_MeterSize.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.SerialNumber.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.SpecialNotes.ToString))
                fw.WriteLine(cEncriptor.EncriptString("/************ Special Notes End **********/"))
                If sMtr.PrintInfo Then
                    fw.WriteLine(cEncriptor.EncriptString("FALSE"))
                Else
                    fw.WriteLine(cEncriptor.EncriptString("TRUE"))
                End If

                fw.WriteLine(cEncriptor.EncriptString(sMtr.MeterIndex.ToString))
                fw.WriteLine(cEncriptor.EncriptString(sMtr.InsidiameterUnit.ToString))

                ' Without an else branch, the next line after a meter with no accessories is the
                ' next meter header, or the end of the file.
                If sMtr.SelectedAccessories.Tables(0).Rows.Count > 0 Then
                    fw.WriteLine(cEncriptor.EncriptString("/************* Meter Accessories *************/"))
                    For nAcc = 0 To sMtr.SelectedAccessories.Tables(0).Rows.Count - 1
                        fw.WriteLine(cEncriptor.EncriptString(sMtr.SelectedAccessories.Tables(0).Rows(nAcc).Item("qty")))
                        fw.WriteLine(cEncriptor.EncriptString(sMtr.SelectedAccessories.Tables(0).Rows(nAcc).Item("ordercode")))
                        fw.WriteLine(cEncriptor.EncriptString(sMtr.SelectedAccessories.Tables(0).Rows(nAcc).Item("description")))
                    Next
                End If
            Next
            sMtr = Nothing
        Else
            fw.WriteLine(cEncriptor.EncriptString("/************* End Of Data *************/"))
        End If
        fw.Close()
        cEncriptor = Nothing
    End Sub

    ''' <summary>
    ''' Sends one message whose attachment is the .vta file from SaveMeterForEmail. Every failure,
    ''' whether in building or sending, is reported only through a message box, so the caller cannot
    ''' tell whether sending succeeded.
    ''' </summary>
    Public Sub SendEmail(ByRef sMessage As String, ByVal sSender As String, ByVal sReceive As String)

        Try
            Dim mail As New System.Web.Mail.MailMessage

            mail.To = sReceive.ToString
            mail.From = sSender

            mail.Subject = "Request For Quote " & cApplication.ApplicationName.ToString & " " & Date.Now.ToShortDateString.ToString

            mail.Body = sMessage


            ' The attachment path must match the one SaveMeterForEmail writes to, and that file
            ' must already exist when the message is built.
            Dim ma1 As New System.Web.Mail.MailAttachment(System.Windows.Forms.Application.StartupPath & "\" & cApplication.ApplicationName & ".vta")
            mail.Attachments.Add(ma1)


            'the following code allows you to specify what information you'd like
            'the System.Web.Mail.SmtpMail to use when sending Simple Mail Transfer 
            'Protocol (SMTP) messages:    
            mail.Fields.Add("http://schemas.microsoft.com/cdo/configuration/smtpauthenticate", 1)
            ' These three fields switch on authenticated sending and supply the fixed login used
            ' for it.
            mail.Fields.Add("http://schemas.microsoft.com/cdo/configuration/sendusername", "sizing")
            mail.Fields.Add("http://schemas.microsoft.com/cdo/configuration/sendpassword", "YOUR_SMTP_PASSWORD")

            ' These fields send over the network to a fixed server on port 25, with a 10 second
            ' connection timeout and SSL off.
            mail.Fields.Add("http://schemas.microsoft.com/cdo/configuration/sendusing", 2)
            mail.Fields.Add("http://schemas.microsoft.com/cdo/configuration/smtpserver", "mail.sizer.example")
            mail.Fields.Add("http://schemas.microsoft.com/cdo/configuration/smtpconnectiontimeout", 10)
            mail.Fields.Add("http://schemas.microsoft.com/cdo/configuration/smtpserverport", 25)
            mail.Fields.Add("http://schemas.microsoft.com/cdo/configuration/smtpusessl", False)

            'System.Web.Mail.SmtpMail has it's own default logic for handling 
            'these values, so do not attempt to add fields if all you need is 
            'the default behavior of System.Web.Mail.SmtpMail.

            'send your System.Web.Mail.MailMessage:
            System.Web.Mail.SmtpMail.Send(mail)
            ' This is shown only when Send returns without throwing.
            MsgBox("Message Sent.", MsgBoxStyle.OkOnly, "Message Sent")

        Catch
            MsgBox("Improper mail message format.", MsgBoxStyle.Critical, "Improper Message Format")
        End Try

    End Sub

    ''' <summary>
    ''' Shows the quote dialog and, if confirmed, saves and emails all meters once, provided at
    ''' least one meter is marked for printing.
    ''' </summary>
    Public Sub SendEmailForQuote()
        Dim mtr As clsSpecifiedMeter
        Dim sMsg As String
        Dim Quote As New frmEmailMessage

        ' The dialog is modal, and its text boxes are read only after it closes. Dispose comes
        ' later, so the values are still available.
        Quote.ShowDialog()

        ' Continues only when the send button's DialogResult is OK.
        If Quote.btnSend.DialogResult = DialogResult.OK Then
            ' The loop only checks whether any meter has PrintInfo False. As soon as one is found,
            ' the whole file with every meter is saved and sent once, and the method returns.
            For Each mtr In colSpecifiedMeters
                If Not mtr.PrintInfo Then
                    SaveMeterForEmail()
                    sMsg = Quote.txtEmailMessage.Text.ToString
                    SendEmail(sMsg, Quote.txtSenderEmail.Text.ToString, Quote.txtEmailTo.Text.ToString)
                    mtr = Nothing
                    Quote.Dispose()
                    Exit Sub
                End If
            Next
            ' Reached when no meter in the collection has PrintInfo False, including when the
            ' collection is empty.
            MsgBox("Specified meters are not to be printed." & vbCr & "Un-check the print information box on at least one specified meter.", MsgBoxStyle.Critical, "No printable specified meters")
        End If
        Quote.Dispose()

    End Sub

End Module
