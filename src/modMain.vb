Option Compare Text
Module modMain

    'UPGRADE_NOTE: Sub Main was changed from a Function to a Sub.
    Sub Main()
        'Display Main Form
        Dim myFrmApplication As New frmApplication
        CheckStartup(myFrmApplication)
        Application.Run(myFrmApplication)

    End Sub
    Public Sub CheckStartup(ByRef myform As frmApplication)
        Dim ctemp, appatt As String
        Dim cnt, len_app As Integer

        Try
            Dim startupstr As String = Environment.CommandLine.ToString
            len_app = Len(startupstr)

            ' Option Compare Text makes InStr case-insensitive here. Mid starts seven characters
            ' after the "." of ".exe".
            cnt = InStr(startupstr, ".exe")
            appatt = Mid(startupstr, (cnt + 7), len_app)

            cnt = InStr(appatt, ".vta")
            ' Keeps the text from the second character through the end of ".vta". For example,
            ' with ".vta" at position 10, characters 2 to 13 are kept.
            ctemp = Mid(appatt, 2, (cnt + 2))
            ctemp = Trim(ctemp)

            LoadApplicationData(ctemp.ToString)
            myform.UpdateFormWithApp()
            myform.UpdateCalculatedData()
            ' Cleared after the refresh so freshly loaded data counts as unchanged.
            bApplicationChangesMade = False
            myform.btnDatabaseStore.Enabled = False
            myform.ToolBar1.Buttons(6).Enabled = False
            myform.Timer1.Enabled = True
        Catch
            Exit Sub
        End Try

    End Sub
    Public Sub ShowCustomerInformation(ByVal CustomerAction As Integer)
        Dim wn As frmCustomer

        If CustomerAction = 0 Then
            wn = New frmCustomer("0")
        Else
            ' Or evaluates both sides, so cCustomer must be set for every nonzero action.
            If cCustomer.CustomerIndex.ToString = "" Or CustomerAction = -1 Then
                wn = New frmCustomer("")
            Else
                wn = New frmCustomer(cCustomer.CustomerIndex.ToString)
            End If
        End If

        If CustomerAction = 0 Then wn.nextCustomer()
        wn.ShowDialog()

        ' ShowDialog only hides the form on close.
        wn.Dispose()

    End Sub

End Module
