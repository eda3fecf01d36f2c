' Moves what the user entered on the application form into the cApplication object and handles the
' form's menus, buttons and focus events. Most change handlers only set bApplicationChangesMade.
' CollectApplicationData copies the controls into cApplication only while that flag is set, and
' SpecifyMeter and the Closing handler read the flag to enable storing or to offer a save.
' Choosing a pipe schedule looks up the inside diameter in the pipeschedule table and writes it
' into txtInsideDiameter, which in turn sets the flag through that box's TextChanged handler.
' Option Strict Off lets control text be assigned straight to cApplication's properties, with any
' conversion done at run time.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic
Partial Public Class frmApplication
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Copies the controls' current text into cApplication, its pipe data and the three
    ''' process-condition objects (minimum, nominal and maximum). The flag test makes this a no-op
    ''' until some handler has set bApplicationChangesMade. Nothing here clears the flag, so
    ''' repeated calls copy the values again.
    ''' </summary>
    Private Sub CollectApplicationData()
        'if changes were made collect the data
        If Not bApplicationChangesMade Then Exit Sub

        ' Fluid type and fluid are stored as the combo boxes' text, not as an index.
        cApplication.ApplicationFluidType = cboFluidType.Text
        cApplication.ApplicationFluid = cboFluid.Text

        'collect the pipe data
        cApplication.cPipeData.ApplicationPipeType = cboTypeOfPipe.Text
        ' The pipe type text picks which boxes supply the diameter. A text matching none of the
        ' three cases leaves every type-specific field as it was, although the type name itself
        ' was already stored above.
        Select Case cboTypeOfPipe.Text
            Case "ANSI Pipe"
                cApplication.cPipeData.ApplicationPipeOD = cboPipeOD.Text
                cApplication.cPipeData.ApplicationPipeSchedule = cboPipeSchedule.Text
                ' ANSI and DIN pipes share txtInsideDiameter, which the pipe schedule lookup
                ' fills; only the Other case reads its own inside-diameter box.
                cApplication.cPipeData.PipeInsideDiameter = txtInsideDiameter.Text
                ' Each branch resets the fields of the other pipe types to zero.
                cApplication.cPipeData.DIN_Number = CStr(0)
                cApplication.cPipeData.AppOtherWallThick = 0
                cApplication.cPipeData.AppOtherOutsideDia = 0

            Case "DIN Pipe"
                cApplication.cPipeData.DIN_Number = cboDIN_Number.Text
                cApplication.cPipeData.PipeInsideDiameter = txtInsideDiameter.Text
                cApplication.cPipeData.ApplicationPipeOD = CStr(0)
                cApplication.cPipeData.ApplicationPipeSchedule = CStr(0)
                cApplication.cPipeData.AppOtherWallThick = 0
                cApplication.cPipeData.AppOtherOutsideDia = 0
            Case "Other"
                'collect other pipe data
                cApplication.cPipeData.PipeInsideDiameter = txtOtherInsideDiameter.Text
                ' For Other, wall thickness and outside diameter come straight from the user's
                ' boxes instead of a lookup, and the ANSI and DIN identifiers are zeroed as text.
                cApplication.cPipeData.AppOtherWallThick = txtOtherWallThickness.Text
                cApplication.cPipeData.AppOtherOutsideDia = txtOtherOutsideDia.Text
                cApplication.cPipeData.ApplicationPipeOD = CStr(0)
                cApplication.cPipeData.ApplicationPipeSchedule = CStr(0)
                cApplication.cPipeData.DIN_Number = CStr(0)
        End Select

        'application ids
        cApplication.cPipeData.ApplicationPipeUnits = cboPipeUnit.Text

        'minimum flow
        Try
            ' If assigning the typed text throws, for instance on an entry that cannot be
            ' converted, the minimum flow falls back to 1; nominal and maximum below use the same
            ' fallback.
            cApplication.cProcessCondMin.FlowRateValue = txtFlowRateMin.Text
        Catch
            cApplication.cProcessCondMin.FlowRateValue = 1
        End Try
        'nominal flow
        Try
            cApplication.cProcessCondNom.FlowRateValue = txtFlowRateNom.Text
        Catch
            cApplication.cProcessCondNom.FlowRateValue = 1
        End Try
        'maximum flow
        Try
            cApplication.cProcessCondMax.FlowRateValue = txtFlowRateMax.Text
        Catch
            cApplication.cProcessCondMax.FlowRateValue = 1
        End Try

        'common ids
        cApplication.cProcessCondMin.FlowRateUnit = cboFlowRateUnit.Text
        ' The flow unit chosen once is copied into all three conditions, so minimum, nominal and
        ' maximum always share it; the time base below works the same way.
        cApplication.cProcessCondNom.FlowRateUnit = cboFlowRateUnit.Text
        cApplication.cProcessCondMax.FlowRateUnit = cboFlowRateUnit.Text

        cApplication.cProcessCondMin.FlowRateTime = cboFlowRateTime.Text
        cApplication.cProcessCondNom.FlowRateTime = cboFlowRateTime.Text
        cApplication.cProcessCondMax.FlowRateTime = cboFlowRateTime.Text

        'minimum temperature
        Try
            ' Temperatures fall back to 0 when the assignment fails, unlike flows, which fall back
            ' to 1.
            cApplication.cProcessCondMin.TemperatureValue = txtTemperatureMin.Text
        Catch
            cApplication.cProcessCondMin.TemperatureValue = 0
        End Try
        'nominal temperature
        Try
            cApplication.cProcessCondNom.TemperatureValue = txtTemperatureNom.Text
        Catch
            cApplication.cProcessCondNom.TemperatureValue = 0
        End Try
        'maximum temperature
        Try
            cApplication.cProcessCondMax.TemperatureValue = txtTemperatureMax.Text
        Catch
            cApplication.cProcessCondMax.TemperatureValue = 0
        End Try

        'common ids
        cApplication.cProcessCondMin.TemperatureUnit = cboTemperatureUnits.Text
        cApplication.cProcessCondNom.TemperatureUnit = cboTemperatureUnits.Text
        cApplication.cProcessCondMax.TemperatureUnit = cboTemperatureUnits.Text

        'minimum pressure
        Try
            ' Pressures also fall back to 0 when the text cannot be assigned.
            cApplication.cProcessCondMin.PressureValue = txtPressureMin.Text
        Catch
            cApplication.cProcessCondMin.PressureValue = 0
        End Try
        'nominal pressure
        Try
            cApplication.cProcessCondNom.PressureValue = txtPressureNom.Text
        Catch
            cApplication.cProcessCondNom.PressureValue = 0
        End Try
        'maximum pressure
        Try
            cApplication.cProcessCondMax.PressureValue = txtPressureMax.Text
        Catch
            cApplication.cProcessCondMax.PressureValue = 0
        End Try
        'pressure value units
        cApplication.cProcessCondMin.PressureUnit = cboPressureUnit.Text
        cApplication.cProcessCondNom.PressureUnit = cboPressureUnit.Text
        cApplication.cProcessCondMax.PressureUnit = cboPressureUnit.Text

        'pressure guage, absolute
        cApplication.cProcessCondMin.PressureGuageAbsolute = cboAbsoluteGuage.Text
        ' The gauge or absolute choice is a single setting copied to all three conditions, like
        ' the units above it.
        cApplication.cProcessCondNom.PressureGuageAbsolute = cboAbsoluteGuage.Text
        cApplication.cProcessCondMax.PressureGuageAbsolute = cboAbsoluteGuage.Text
    End Sub

    ''' <summary>
    ''' Clicking the fluid type marks the application changed so CollectApplicationData will copy
    ''' it. Only the Click event is handled, so a value changed without a click does not set the
    ''' flag through this handler.
    ''' </summary>
    Private Sub cboFluidType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFluidType.Click
        bApplicationChangesMade = True
    End Sub

    Private Sub cboFluid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFluid.Click
        bApplicationChangesMade = True
    End Sub

    ''' <summary>
    ''' TextChanged fires on every edit, including text set by code, so any change to the wall
    ''' thickness marks the application changed.
    ''' </summary>
    Private Sub txtOtherWallThickness_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherWallThickness.TextChanged
        bApplicationChangesMade = True
    End Sub

    Private Sub cboDIN_Number_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDIN_Number.Click
        bApplicationChangesMade = True
    End Sub

    Private Sub cboTypeOfPipe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTypeOfPipe.Click
        bApplicationChangesMade = True
    End Sub

    ''' <summary>
    ''' Looks up the inside diameter for the chosen nominal outside diameter and schedule, shows it
    ''' in txtInsideDiameter, then recalculates. Writing that box raises its TextChanged handler, so
    ''' a schedule change also sets bApplicationChangesMade.
    ''' </summary>
    Private Sub cboPipeSchedule_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPipeSchedule.SelectedIndexChanged

        'declare the local variables
        Dim dView As New DataView
        Dim pipeSet As New DataSet
        Dim sSQL As String

        ' The query uses positional ? placeholders. OleDb binds parameters by order, not by name,
        ' so the two AddWithValue calls must stay in the order nominalod, then schedule.
        sSQL = "SELECT pipeschedule.* FROM pipeschedule "
        sSQL = sSQL & "WHERE (nominalod = ?) "
        sSQL = sSQL & "AND schedule = ?"
        OleDbDaPipes.SelectCommand.CommandText = sSQL
        ' Clearing first stops parameters from earlier selections piling up on the shared select
        ' command, which would break the match with the two placeholders.
        OleDbDaPipes.SelectCommand.Parameters.Clear()
        OleDbDaPipes.SelectCommand.Parameters.AddWithValue("nominalod", cboPipeOD.Text)
        OleDbDaPipes.SelectCommand.Parameters.AddWithValue("schedule", cboPipeSchedule.Text)
        'open the connection and table
        If oledbConnPipes.State = ConnectionState.Closed Then
            oledbConnPipes.Open()
        Else
            ' An already open connection is closed and opened again, so either way the connection
            ' is freshly opened before the fill.
            oledbConnPipes.Close()
            oledbConnPipes.Open()
        End If

        'fill the dataset
        OleDbDaPipes.Fill(pipeSet)
        ' Because the connection was opened by hand, Fill leaves it open, so it is closed
        ' explicitly once the rows are in the dataset.
        oledbConnPipes.Close()

        dView.Table = pipeSet.Tables(0)
        ' The first matching row supplies the diameter; the code expects the lookup to return at
        ' least one row, since Item(0) has nothing to read otherwise.
        txtInsideDiameter.Text = CStr(dView.Item(0)("diameter"))
        UpdateCalculatedData()

    End Sub
    ''' <summary>
    ''' Clicks on the schedule, unit and gauge boxes, and edits to the inside diameter, only set the
    ''' change flag for CollectApplicationData to act on.
    ''' </summary>
    Private Sub cboPipeSchedule_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPipeSchedule.Click
        bApplicationChangesMade = True
    End Sub
    Private Sub txtInsideDiameter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInsideDiameter.TextChanged
        bApplicationChangesMade = True
    End Sub
    Private Sub cboPipeUnit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPipeUnit.Click
        bApplicationChangesMade = True
    End Sub
    Private Sub cboFlowRateUnit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFlowRateUnit.Click
        bApplicationChangesMade = True
    End Sub
    Private Sub cboFlowRateTime_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFlowRateTime.Click
        bApplicationChangesMade = True
    End Sub
    Private Sub cboTemperatureUnits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTemperatureUnits.Click
        bApplicationChangesMade = True
    End Sub
    Private Sub cboPressureUnit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPressureUnit.Click
        bApplicationChangesMade = True
    End Sub
    Private Sub cboAbsoluteGuage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAbsoluteGuage.Click
        bApplicationChangesMade = True
    End Sub
    ''' <summary>
    ''' Finds the meter matching the selected grid column and opens the specification dialog for it.
    ''' The wait cursor set here is reset inside SpecifyMeter just before that dialog is shown.
    ''' </summary>
    Private Sub btnSpecifyMeter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpecifyMeter.Click
        Me.Cursor = Cursors.WaitCursor
        ' Counting starts at 1 because grid column n holds the nth sized meter; with ColSel 3 the
        ' loop stops on the third meter in colSizedMeters.
        Dim ndx As Integer = 1
        Dim selSize As Integer = fgSizedMeters.ColSel
        'get the selectedMeter
        Dim cSelectedMeter As clsSizedMeters
        'find it in the collection
        For Each cSelectedMeter In colSizedMeters
            If ndx = selSize Then Exit For
            ndx = ndx + 1
        Next

        Call SpecifyMeter(cSelectedMeter)
    End Sub
    ''' <summary>
    ''' Fills a new frmSpecifyMeter for one sized meter and shows it modally. Order matters: both
    ''' model panels' lists and boxes are loaded first, then the panel for this meter type is made
    ''' visible and its accessories are set. Only after CopySelectedMeterData are the model code and
    ''' flange derived from the copied values, and AddToCollection runs before the dialog opens.
    ''' </summary>
    Private Sub SpecifyMeter(ByRef cSelectedMeter As clsSizedMeters)
        'create a new instance of the specify form
        Dim fSpecifyMeter As New frmSpecifyMeter(Me)
        fSpecifyMeter.UpdateM22ComboBoxes()
        fSpecifyMeter.UpdateM22TextBoxes()
        fSpecifyMeter.UpdateM23ComboBoxes()
        fSpecifyMeter.UpdateM23TextBoxes()
        ' Any meter type other than MODEL_M22 gets the M23 panel, and only M22 meters have their
        ' size set up from cMeterM22.
        If cSelectedMeter.MeterType = "MODEL_M22" Then
            fSpecifyMeter.gbModelM22.Visible = True
            fSpecifyMeter.SetupMeterSize(cSelectedMeter.cMeterM22.MeterSizeName.ToString)
        Else
            fSpecifyMeter.gbModelM23.Visible = True
        End If
        Call fSpecifyMeter.SetupMeterAccessories(cSelectedMeter.MeterType)

        ' Both panels get the same position and width, so whichever one is visible sits in the
        ' same place in the dialog.
        With fSpecifyMeter.gbModelM22
            .Top = 8
            .Left = 8
            .Width = 500
        End With

        With fSpecifyMeter.gbModelM23
            .Top = 8
            .Left = 8
            .Width = 500
        End With
        Call fSpecifyMeter.CopySelectedMeterData(cSelectedMeter)
        fSpecifyMeter.UpdateModelCode()
        fSpecifyMeter.SetupMeterFlange()
        ' The dialog's second status panel (index 1) shows the text of this form's third status
        ' panel (index 2).
        fSpecifyMeter.StatusBar1.Panels(1).Text = sbStatus.Panels(2).Text

        fSpecifyMeter.AddToCollection()

        ' The cursor goes back to the arrow before ShowDialog, since the dialog blocks here until
        ' the user closes it.
        Me.Cursor = Cursors.Arrow

        fSpecifyMeter.ShowDialog()
        ' Once the dialog closes, a set change flag enables the store button and toolbar button 6;
        ' the dialog is disposed only after this check.
        If bApplicationChangesMade Then
            btnDatabaseStore.Enabled = True
            ToolBar1.Buttons(6).Enabled = True
        End If
        fSpecifyMeter.Dispose()
    End Sub
    ''' <summary>
    ''' A click in any column after column 0 enables specifying and toolbar button 14; a click in
    ''' column 0 leaves their state as it was. The selection is then stretched from row 0 to the
    ''' last row so the whole column is highlighted.
    ''' </summary>
    Private Sub fgSizedMeters_ClickEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgSizedMeters.ClickEvent
        With fgSizedMeters

            If Not (.Col <= 0) Then
                btnSpecifyMeter.Enabled = True
                ToolBar1.Buttons(14).Enabled = True
            End If
            .Row = 0
            .RowSel = .Rows - 1

        End With
    End Sub
    ''' <summary>
    ''' Typing in the minimum flow box marks the application changed, as does clearing it through
    ''' btnClearFlowRate when it held text.
    ''' </summary>
    Private Sub txtFlowRateMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlowRateMin.TextChanged
        bApplicationChangesMade = True
    End Sub
    ''' <summary>
    ''' Prints the specified meters through frmPrint, then offers an RFQ e-mail. Printing happens
    ''' only when the print dialog returns OK, but the RFQ offer follows either way.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        Dim fPrint As New frmPrint
        Dim result As DialogResult
        Dim RFQmessage As Microsoft.VisualBasic.MsgBoxResult

        fPrint.PrintCustomerData(colSpecifiedMeters)
        result = fPrint.PrintDialog1.ShowDialog()
        If result = DialogResult.OK Then
            'Set the document to print.
            fPrint.docApplication.Print()
        End If
        'offer to email request for quote
        If Not colSpecifiedMeters Is Nothing Then
            ' The outer Nothing test comes first because reading Count on Nothing would throw; an
            ' empty collection gets no offer.
            If colSpecifiedMeters.Count > 0 Then
                RFQmessage = MsgBox("Would you like to email for an RFQ?", MsgBoxStyle.YesNo, "RFQ")
                If RFQmessage = MsgBoxResult.Yes Then SendEmailForQuote()
            End If
        End If
        ' The print form is closed and disposed whether or not anything was printed or e-mailed.
        fPrint.Close()
        fPrint.Dispose()

    End Sub

    ''' <summary>
    ''' Builds the same customer data for preview and shows the preview dialog modally; the print
    ''' form is disposed once the preview closes.
    ''' </summary>
    Private Sub mnuPrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        Dim fPrint As New frmPrint
        fPrint.PrintPreviewCustomerData(colSpecifiedMeters)
        fPrint.PrintPreviewDialog1.ShowDialog()

        fPrint.Dispose()

    End Sub
    ''' <summary>
    ''' Reuses the database-open dialog as a delete dialog by relabelling its buttons and title and
    ''' binding its grid to the user gas table. Its row count is read after the dialog closes but
    ''' before Dispose. When no user gases remain, the fluid type switches to the list's second
    ''' entry (index 1), and the gas setup is refreshed only if Other Gas is still selected.
    ''' </summary>
    Private Sub mnuDeleteUserGas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeleteUserGas.Click
        Dim fDeleteOtherGas As New frmDataBaseOpen
        fDeleteOtherGas.btnOpen.Text = "Delete"
        fDeleteOtherGas.btnCancel.Text = "Close"
        fDeleteOtherGas.Text = "Delete From Database"
        With fDeleteOtherGas.DataGrid1
            .PreferredColumnWidth = 100
            .DataSource = fDeleteOtherGas.dsOtherGas.OtherGas
            .CaptionText = "User Specified Gas"
        End With

        fDeleteOtherGas.ShowDialog()

        'update the form
        If fDeleteOtherGas.dsOtherGas.OtherGas.Rows.Count = 0 Then
            cboFluidType.Text = cboFluidType.Items.Item(1)
        End If

        fDeleteOtherGas.Dispose()

        If cboFluidType.Text = "Other Gas" Then SetupIdealGas()
    End Sub
    ''' <summary>
    ''' Same flow as mnuDeleteUserGas, but for the user liquid table, refreshing with
    ''' SetupOtherLiquid when Other Liquid stays selected.
    ''' </summary>
    Private Sub DeleteUserLiquid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteUserLiquid.Click
        Dim fDeleteOtherLiquid As New frmDataBaseOpen
        fDeleteOtherLiquid.btnOpen.Text = "Delete"
        fDeleteOtherLiquid.btnCancel.Text = "Close"
        fDeleteOtherLiquid.Text = "Delete From Database"
        With fDeleteOtherLiquid.DataGrid1
            .PreferredColumnWidth = 100
            .DataSource = fDeleteOtherLiquid.dsOtherLiquid.OtherLiquid
            .CaptionText = "User Specified Liquid"
        End With
        fDeleteOtherLiquid.ShowDialog()
        'update the form
        If fDeleteOtherLiquid.dsOtherLiquid.OtherLiquid.Rows.Count = 0 Then
            cboFluidType.Text = cboFluidType.Items.Item(1)
        End If

        fDeleteOtherLiquid.Dispose()

        If cboFluidType.Text = "Other Liquid" Then SetupOtherLiquid()

    End Sub
    ''' <summary>
    ''' Writes the application name to cApplication as soon as the box loses focus, without setting
    ''' the change flag or waiting for CollectApplicationData; any exception from the assignment is
    ''' ignored.
    ''' </summary>
    Private Sub txtApplicationName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtApplicationName.LostFocus
        Try
            cApplication.ApplicationName = txtApplicationName.Text.ToString
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' E-mails the specified meters. Nothing is sent unless colSpecifiedMeters exists; an existing
    ''' but empty collection passes that test, finds no meter in the loop and ends at the
    ''' no-printable-meters message.
    ''' </summary>
    Private Sub mnuQuote_email_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuQuote_email.Click
        Dim fEmailMessage As frmEmailMessage
        If colSpecifiedMeters Is Nothing Then
            MsgBox("A meter has not been specified." & Chr(13) & "Add the application parameters and specify a meter.", MsgBoxStyle.Critical, "Application Error")
            Exit Sub
        End If
        fEmailMessage = New frmEmailMessage
        fEmailMessage.ShowDialog()

        ' Sending goes ahead only when btnSend's DialogResult property is OK; otherwise the dialog
        ' is just disposed.
        If fEmailMessage.btnSend.DialogResult = DialogResult.OK Then
            'save the meter to mail file
            Dim cSpecifiedMeter As clsSpecifiedMeter
            For Each cSpecifiedMeter In colSpecifiedMeters
                ' The first meter with PrintInfo False leads to one SaveMeterForEmail call and one
                ' SendEmail call, and then the sub exits, so at most one message goes out however
                ' many meters qualify. If every meter has PrintInfo True, the loop ends and the
                ' user is told to clear it on at least one.
                If Not cSpecifiedMeter.PrintInfo Then
                    SaveMeterForEmail()

                    Dim emailBody As String = fEmailMessage.txtEmailMessage.Text.ToString
                    SendEmail(emailBody, _
                          fEmailMessage.txtSenderEmail.Text.ToString, _
                          fEmailMessage.txtEmailTo.Text.ToString)
                    ' The dialog is disposed here because Exit Sub skips the Dispose at the end.
                    fEmailMessage.Dispose()
                    Exit Sub
                End If
            Next cSpecifiedMeter
            MsgBox("Specified meters are not to be printed." & Chr(13) & _
                "Un-check the print information box on at least one specified meter.", _
                MsgBoxStyle.Critical, "No printable specified meters")
        End If
        fEmailMessage.Dispose()
    End Sub

    Private Sub btnCustomer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCustomer.Click
        ShowCustomerInformation(1)

    End Sub
    Private Sub mnuPrintHeader_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintHeader.Click
        Dim fPrintPref As New frmPrintPreferences
        fPrintPref.ShowDialog()

        fPrintPref.Dispose()
    End Sub
    ''' <summary>
    ''' Before the form closes, unsaved changes prompt a Yes/No question, and Yes stores to the
    ''' database. Closing goes on in both cases, since e.Cancel is never set.
    ''' </summary>
    Private Sub frmApplication_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing


        Dim answer As Microsoft.VisualBasic.MsgBoxResult

        If bApplicationChangesMade Then
            answer = MsgBox("Changes have been made to the application data." & Chr(13) & _
            "Do you want to save the changes?", MsgBoxStyle.YesNo, "Save Application")

            If answer = MsgBoxResult.Yes Then
                StoreToDatabase()
            End If
        End If

    End Sub
    ' Mono validates every box before a form closes, and an empty one cancels the close.
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' The timer disables itself first, so SetupSpecifyForm runs once each time the timer is
    ''' enabled.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        SetupSpecifyForm()
    End Sub
    ''' <summary>
    ''' F1 help and the sizing help menu both open the same helpfile.
    ''' </summary>
    Private Sub frmApplication_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested
        Call Help.ShowHelp(Me, helpfile)
    End Sub
    Private Sub mnuSizingHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSizingHelp.Click
        Call Help.ShowHelp(Me, helpfile)
    End Sub
    Private Sub mnuCut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCut.Click
        CutText()
    End Sub
    Private Sub mnuPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPaste.Click
        PasteText()
    End Sub

    ''' <summary>
    ''' Each of these focus handlers turns off toolbar buttons 8, 9 and 10 together with the Cut,
    ''' Copy and Paste menu items; the handlers below repeat the same six lines for other controls.
    ''' </summary>
    Private Sub cboFluid_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFluid.GotFocus
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub

    Private Sub txtOtherOutsideDia_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherOutsideDia.GotFocus
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub

    Private Sub fgSizedMeters_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgSizedMeters.GotFocus
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub

    Private Sub btnCustomer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCustomer.GotFocus
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub

    Private Sub btnAddEditFluid_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddEditFluid.GotFocus
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub


    Private Sub btnSizeMeters_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSizeMeters.GotFocus
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub

    Private Sub btnDatabaseLoad_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDatabaseLoad.GotFocus
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub

    Private Sub btnDatabaseStore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDatabaseStore.GotFocus
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub

    Private Sub btnSpecifyMeter_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpecifyMeter.GotFocus
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub

    Private Sub btnExit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.GotFocus
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub
    ''' <summary>
    ''' Cuts the selection only when the active control is a TextBox; with any other control nothing
    ''' happens, and the message box appears only if Cut itself throws.
    ''' </summary>
    Private Sub CutText()
        Try
            'cut currently selected text
            If TypeOf Me.ActiveControl Is TextBox Then
                Dim tb As TextBox = CType(Me.ActiveControl, TextBox)
                tb.Cut()
            End If
        Catch
            MsgBox("The form member is not a text box.", MsgBoxStyle.Critical, "Cut Text Error")
        End Try
    End Sub
    ''' <summary>
    ''' Works like CutText, copying only from an active TextBox.
    ''' </summary>
    Private Sub CopyText()
        Dim tb As TextBox
        Try
            'copy currently selected text
            If TypeOf Me.ActiveControl Is TextBox Then
                tb = CType(Me.ActiveControl, TextBox)
                tb.Copy()
            End If
        Catch
            MsgBox("The form member is not a text box.", MsgBoxStyle.Critical, "Cut Text Error")
        End Try

    End Sub
    ''' <summary>
    ''' Follows the same pattern, pasting clipboard text only into an active TextBox.
    ''' </summary>
    Private Sub PasteText()
        Dim tb As TextBox
        Try
            If TypeOf Me.ActiveControl Is TextBox Then
                tb = CType(Me.ActiveControl, TextBox)
                tb.Paste()
            End If
        Catch
            MsgBox("The form member is not a text box.", MsgBoxStyle.Critical, "Cut Text Error")
        End Try
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        CopyText()
    End Sub

    Private Sub mnuDatabaseLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDatabaseLoad.Click
        LoadFromDatabase()
    End Sub
    ''' <summary>
    ''' Handles both Activated and Shown, so the splash stays in front of this form while it is
    ''' visible.
    ''' </summary>
    Private Sub frmApplication_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Shown
        If fmSplash.Visible Then
            fmSplash.BringToFront()
        End If
    End Sub
    ''' <summary>
    ''' The splash timer disables itself so the splash is hidden once, and then this form is brought
    ''' forward.
    ''' </summary>
    Private Sub tmrSplash_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmrSplash.Elapsed
        tmrSplash.Enabled = False
        fmSplash.Hide()
        Me.BringToFront()
    End Sub

    Private Sub mnuChangeUnits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuChangeUnits.Click
        Dim formEngineeringUnits As New frmChangeUnits
        formEngineeringUnits.ShowDialog()
        formEngineeringUnits.Dispose()
    End Sub

    ''' <summary>
    ''' Keeps the maximum flow at no less than the nominal flow. With nominal 100 and maximum 80,
    ''' the maximum becomes 100, and a blank maximum is filled with the nominal text. If either
    ''' value cannot be converted by CDbl, the catch also copies the nominal text.
    ''' </summary>
    Private Sub txtFlowRateMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlowRateMax.LostFocus
        'test to see if the max flow rate equals or exceeds the nominal flow rate
        Try
            If Not Trim(txtFlowRateMax.Text) = "" Then
                If CDbl(txtFlowRateMax.Text) < CDbl(txtFlowRateNom.Text) Then
                    txtFlowRateMax.Text = txtFlowRateNom.Text
                End If
            Else
                txtFlowRateMax.Text = txtFlowRateNom.Text
            End If
        Catch
            txtFlowRateMax.Text = txtFlowRateNom.Text
        End Try
    End Sub

    Private Sub txtTemperatureMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTemperatureMax.LostFocus
        Try
        Catch
            txtTemperatureMax.Text = txtTemperatureNom.Text
        End Try
    End Sub

    Private Sub txtPressureMin_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPressureMin.LocationChanged

    End Sub

    Private Sub txtPressureMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPressureMax.LostFocus
        Try
        Catch
            txtPressureMax.Text = txtPressureNom.Text
        End Try
    End Sub

    ''' <summary>
    ''' Empties the three flow boxes together. Clearing raises each box's TextChanged, so a minimum
    ''' flow box that held text sets the change flag.
    ''' </summary>
    Private Sub btnClearFlowRate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearFlowRate.Click
        Try
            txtFlowRateMin.Clear()
            txtFlowRateNom.Clear()
            txtFlowRateMax.Clear()
        Catch ex As Exception
            MsgBox("Could not clear the flow rate", MsgBoxStyle.Critical, _
            "Flow Rate Clear Error")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the three temperature boxes together, with the same error message pattern as the flow
    ''' rate.
    ''' </summary>
    Private Sub btnClearTemperature_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearTemperature.Click
        Try
            txtTemperatureMin.Clear()
            txtTemperatureNom.Clear()
            txtTemperatureMax.Clear()
        Catch ex As Exception
            MsgBox("Could not clear the temperature", MsgBoxStyle.Critical, _
            "Temperature Clear Error")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the three pressure boxes together, with the same error message pattern as the flow
    ''' rate.
    ''' </summary>
    Private Sub btnClearPressure_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearPressure.Click
        Try
            txtPressureMin.Clear()
            txtPressureNom.Clear()
            txtPressureMax.Clear()
        Catch ex As Exception
            MsgBox("Could not clear the pressure", MsgBoxStyle.Critical, _
            "Pressure Clear Error")
        End Try
    End Sub
End Class
