''' <summary>
''' Drives the unit-conversion window and the quote-mailing path end to end, with a BoxAnswerer
''' answering pop-ups so neither test blocks. The conversion test sends each case through one lambda
''' that sets the window's combo boxes and value, clicks Convert and reads the result. It then
''' checks that a non-number and a mass-to-volume flow each give an empty result and a titled error
''' box. The mail test first cancels the email form, then sends to a local aiosmtpd server writing a
''' Maildir, extracts the .vta attachment from the stored message and loads it back. Both tests set
''' up the global cApplication and colSpecifiedMeters they rely on.
''' </summary>
Public Class AboutUnitsEmailTests

    <Fact>
    Public Sub ChangeUnitsConvertsAndRefusesWhatItCannotConvert()
        DatabaseTests.LoadReferenceData()
        Dim units As New frmChangeUnits
        units.Show()
        ' Every call reuses the one open window, so each field is overwritten before Convert is
        ' clicked.
        Dim convert = Function(q As String, v As String, sFrom As String, sTo As String) As String
                          units.cboQuantity.SelectedItem = q
                          units.txtValue.Text = v
                          units.cboFromUnit.SelectedItem = sFrom
                          units.cboToUnit.SelectedItem = sTo
                          units.btnConvert.PerformClick()
                          Return units.txtResult.Text
                      End Function
        Assert.Equal(14.696, Math.Round(CDbl(convert("Pressure", "1", "atm(std)-A", "psi-A")), 3))
        Assert.Equal(212, Math.Round(CDbl(convert("Temperature", "100", "deg C", "deg F")), 6))

        ' Created only here, so only the boxes from the two failing conversions below are
        ' recorded, each answered OK.
        Dim t As New BoxAnswerer
        Assert.Equal("", convert("Temperature", "1O0", "deg C", "deg F"))
        Assert.Equal(Drawing.Color.Yellow, units.txtValue.BackColor)
        ' Mass and volume flow convert only with a fluid's density, which the converter has not got.
        Assert.Equal("", convert("Flow", "1", "lb/sec", "ft^3/sec"))
        t.Dispose()
        ' Disposing first stops the timer; the titles follow the order of the two failing
        ' conversions.
        Assert.Equal({"Value Error", "Units Error"}, t.Titles)
        units.Close()
    End Sub

    <Fact>
    Public Sub QuoteIsMailedWithAVtaThatLoadsBack()
        DatabaseTests.LoadReferenceData()
        DatabaseTests.NewWaterApplication()
        cApplication.ApplicationName = "QuoteTest"
        cApplication.cPipeData.DIN_Number = "0"
        colSpecifiedMeters = New Collection
        colSpecifiedMeters.Add(New clsSpecifiedMeter With {.TagNumber = "FT-1", .InsidiameterUnit = "in"})
        colSpecifiedMeters(1).SelectedAccessories.Tables(0).Rows.Add("2", "RD", "Remote display")
        colSpecifiedMeters.Add(New clsSpecifiedMeter With {.TagNumber = "FT-2", .InsidiameterUnit = "in"})
        Dim sSaved = Path.Combine(Application.StartupPath, "QuoteTest.vta")
        Dim sMailDir = Path.Combine(Path.GetTempPath(), "vta-mail-" & Guid.NewGuid.ToString("N"))
        File.Delete(sSaved)
        ' Only the second send needs the server listening, since the first is cancelled; each
        ' received message lands as a file in the Maildir's new folder.
        Dim smtp = Process.Start("/usr/bin/python3", "-m aiosmtpd -n -l 127.0.0.1:25 -c aiosmtpd.handlers.Mailbox " & sMailDir)
        Try
            ' Cancel: nothing is saved or sent.
            Dim t As New BoxAnswerer(actOther:=Sub(f) If TypeOf f Is frmEmailMessage Then CType(f, frmEmailMessage).btnCancel.PerformClick())
            SendEmailForQuote()
            t.Dispose()
            Assert.Empty(t.Titles)
            Assert.False(File.Exists(sSaved))

            WaitForPort(25)
            t = New BoxAnswerer(actOther:=Sub(f)
                                              If TypeOf f Is frmEmailMessage Then
                                                  CType(f, frmEmailMessage).txtSenderEmail.Text = "buyer@plant.example"
                                                  CType(f, frmEmailMessage).btnSend.PerformClick()
                                              End If
                                          End Sub)
            SendEmailForQuote()
            t.Dispose()
            Assert.Equal({"Message Sent"}, t.Titles)
            Dim sMail = File.ReadAllText(Directory.GetFiles(Path.Combine(sMailDir, "new")).Single())
            Assert.Contains("To: <application_engineers@meterco.example>", sMail)
            Dim iPart = sMail.IndexOf("filename=""QuoteTest.vta""")
            Assert.True(iPart > 0)
            Dim sReceived = Path.Combine(sMailDir, "received.vta")
            ' The attachment runs from just after the next Base64 marker up to the first hyphen, a
            ' character Base64 never uses and the MIME boundary begins with.
            File.WriteAllBytes(sReceived, Convert.FromBase64String(sMail.Substring(sMail.IndexOf("Base64", iPart) + 6).Split("-"c)(0)))

            ' The quote's file marks no meter without accessories: the second meter still loads.
            colSpecifiedMeters = Nothing
            LoadApplicationData(sReceived)
            Assert.Equal("FT-2", colSpecifiedMeters(2).TagNumber)
        Finally
            smtp.Kill()
            File.Delete(sSaved)
            If Directory.Exists(sMailDir) Then Directory.Delete(sMailDir, True)
        End Try
    End Sub

    ''' <summary>
    ''' Tries up to 50 connections 200 ms apart, about 10 seconds, returning on the first success;
    ''' if none succeeds the loop simply ends.
    ''' </summary>
    Private Shared Sub WaitForPort(ByVal nPort As Integer)
        For i = 1 To 50
            Try
                Using c As New Net.Sockets.TcpClient("127.0.0.1", nPort)
                    Return
                End Using
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(200)
            End Try
        Next
    End Sub

End Class
