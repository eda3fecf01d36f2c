Option Compare Text
Module modMain

    'UPGRADE_NOTE: Sub Main was changed from a Function to a Sub.
    Sub Main()
        'Display Main Form
        Dim myFrmApplication As New frmApplication
        ' Under Mono a tick before the window exists hangs a box that CheckStartup shows; Load
        ' starts the splash timer again.
        myFrmApplication.tmrSplash.Enabled = False
        CheckStartup(myFrmApplication)
        Application.Run(myFrmApplication)

    End Sub
    Public Sub CheckStartup(ByRef myform As frmApplication)
        Dim sFileName As String

        Try
            ' The first argument is the .vta file to open. GetCommandLineArgs splits the command
            ' line by Windows' quoting rules, so a quoted path may hold spaces. With no argument
            ' the index is out of range and the Catch ends the sub; a file that fails is named.
            sFileName = Environment.GetCommandLineArgs(1)

            LoadApplicationData(sFileName)
            myform.UpdateFormWithApp()
            myform.UpdateCalculatedData()
            ' Cleared after the refresh so freshly loaded data counts as unchanged.
            bApplicationChangesMade = False
            myform.btnDatabaseStore.Enabled = False
            myform.ToolBar1.Buttons(6).Enabled = False
            myform.Timer1.Enabled = True
        Catch ex As Exception
            If sFileName <> "" Then MsgBox("The file " & sFileName & " could not be opened." & Chr(13) & ex.Message, MsgBoxStyle.Critical, "File Error")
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
