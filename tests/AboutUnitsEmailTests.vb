Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports VortexSizer

Public Class AboutUnitsEmailTests

    ' While the program's modal windows are open, hands each open window to act; message boxes are
    ' closed and their captions kept in boxes.
    Private Shared Function Answer(ByVal boxes As List(Of String), ByVal act As Action(Of Form)) As Timer
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.GetType.Name.Contains("MessageBox") Then
                                       boxes.Add(f.Text) : f.Close()
                                   Else
                                       act(f)
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    <Fact>
    Public Sub AboutShowsTheModelsAndClosesOnOK()
        Dim about As New frmAbout
        Dim t = Answer(New List(Of String), Sub(f) If f Is about Then about.btnOK.PerformClick())
        Assert.Equal(DialogResult.OK, about.ShowDialog())
        t.Dispose()
        Assert.Equal(InlineModelStr & vbCrLf & InsertionModelStr, about.lblModels.Text)
    End Sub

    <Fact>
    Public Sub ChangeUnitsConvertsAndRefusesWhatItCannotConvert()
        DatabaseTests.LoadReferenceData()
        Dim units As New frmChangeUnits
        units.Show()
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

        Dim boxes As New List(Of String)
        Dim t = Answer(boxes, Sub(f) Return)
        Assert.Equal("", convert("Temperature", "1O0", "deg C", "deg F"))
        Assert.Equal(Drawing.Color.Yellow, units.txtValue.BackColor)
        ' Mass and volume flow convert only with a fluid's density, which the converter has not got.
        Assert.Equal("", convert("Flow", "1", "lb/sec", "ft^3/sec"))
        t.Dispose()
        Assert.Equal({"Value Error", "Units Error"}, boxes)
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
        Dim boxes As New List(Of String)
        File.Delete(sSaved)
        Dim smtp = Process.Start("/usr/bin/python3", "-m aiosmtpd -n -l 127.0.0.1:25 -c aiosmtpd.handlers.Mailbox " & sMailDir)
        Try
            ' Cancel: nothing is saved or sent.
            Dim t = Answer(boxes, Sub(f) If TypeOf f Is frmEmailMessage Then CType(f, frmEmailMessage).btnCancel.PerformClick())
            SendEmailForQuote()
            t.Dispose()
            Assert.False(File.Exists(sSaved))

            WaitForPort(25)
            t = Answer(boxes, Sub(f)
                                  If TypeOf f Is frmEmailMessage Then
                                      CType(f, frmEmailMessage).txtSenderEmail.Text = "buyer@plant.example"
                                      CType(f, frmEmailMessage).btnSend.PerformClick()
                                  End If
                              End Sub)
            SendEmailForQuote()
            t.Dispose()
            Assert.Equal({"Message Sent"}, boxes)
            Dim sMail = File.ReadAllText(Directory.GetFiles(Path.Combine(sMailDir, "new")).Single())
            Assert.Contains("To: <application_engineers@meterco.example>", sMail)
            Dim iPart = sMail.IndexOf("filename=""QuoteTest.vta""")
            Assert.True(iPart > 0)
            Dim sReceived = Path.Combine(sMailDir, "received.vta")
            File.WriteAllBytes(sReceived, Convert.FromBase64String(sMail.Substring(sMail.IndexOf("Base64", iPart) + 6).Split("-"c)(0)))

            cApplication.ApplicationName = ""
            colSpecifiedMeters = Nothing
            LoadApplicationData(sReceived)
            Assert.Equal("QuoteTest", cApplication.ApplicationName)
            Assert.Equal(2, colSpecifiedMeters.Count)
            Assert.Equal("FT-2", colSpecifiedMeters(2).TagNumber)
            Assert.Equal("RD", colSpecifiedMeters(1).SelectedAccessories.Tables(0).Rows(0)("OrderCode"))
        Finally
            smtp.Kill()
            File.Delete(sSaved)
            If Directory.Exists(sMailDir) Then Directory.Delete(sMailDir, True)
        End Try
    End Sub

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
