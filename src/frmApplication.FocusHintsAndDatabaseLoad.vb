' Handles the application form's field-level events and the loading of a saved application from
' the database. Leaving a flow-rate box pushes a larger value forward along minimum, nominal and
' maximum. Focusing a temperature or pressure box that is empty prefills it from the box before
' it. Unit combo boxes recompute derived data through UpdateCalculatedData. Text edits set
' bApplicationChangesMade, which LoadFromDatabase reads to offer a save before it calls
' LoadApplicationFromDatabase, ResetForm and SetupSpecifyForm in that order. The GotFocus handlers
' post a two-part hint in the status bar and switch the editing commands to suit the control.
Option Strict Off
Option Explicit On
Partial Public Class frmApplication
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Carries the minimum flow rate forward when it exceeds the nominal one, so the nominal is
    ''' never left below a freshly entered minimum.
    ''' </summary>
    Private Sub txtFlowRateMin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlowRateMin.LostFocus
        Try
            If Trim(txtFlowRateMin.Text) <> "" Then
                ' Numeric comparison: minimum "12" and nominal "8" give 12 > 8, so the nominal box
                ' becomes "12". An equal or smaller minimum leaves the nominal untouched.
                If CDbl(txtFlowRateMin.Text) > CDbl(txtFlowRateNom.Text) Then
                    txtFlowRateNom.Text = txtFlowRateMin.Text
                End If
            End If
        Catch
            ' Reached when either text fails CDbl, for example an empty nominal box or a
            ' non-numeric minimum. The minimum text is then copied into the nominal box as it
            ' stands.
            txtFlowRateNom.Text = txtFlowRateMin.Text
        End Try

    End Sub
    ''' <summary>
    ''' Same carry-forward as the minimum handler, one step further: the nominal flow rate pushes
    ''' into the maximum. An empty nominal instead takes the maximum's text.
    ''' </summary>
    Private Sub txtFlowRateNom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlowRateNom.LostFocus
        Try
            If Trim(txtFlowRateNom.Text) <> "" Then
                ' Nominal "50" against maximum "40" copies "50" into the maximum. Assigning Text
                ' here also fires txtFlowRateMax_TextChanged, which marks the application as
                ' changed.
                If CDbl(txtFlowRateNom.Text) > CDbl(txtFlowRateMax.Text) Then
                    txtFlowRateMax.Text = txtFlowRateNom.Text
                End If
            Else
                ' Filling an empty nominal from the maximum keeps the nominal box from being left
                ' blank after focus leaves it.
                txtFlowRateNom.Text = txtFlowRateMax.Text
            End If
        Catch
            ' Conversion failure, such as an empty maximum box or non-numeric text, copies the
            ' nominal text into the maximum without comparing.
            txtFlowRateMax.Text = txtFlowRateNom.Text
        End Try

    End Sub
    Private Sub txtTemperatureMin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTemperatureMin.LostFocus
        Try
        Catch
            txtTemperatureNom.Text = txtTemperatureMin.Text
        End Try
    End Sub
    Private Sub txtTemperatureNom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTemperatureNom.LostFocus
        Try
        Catch
            txtTemperatureMax.Text = txtTemperatureNom.Text
        End Try

    End Sub
    Private Sub txtPressureMin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPressureMin.LostFocus
        Try
        Catch
            txtPressureNom.Text = txtPressureMin.Text
        End Try

    End Sub
    Private Sub txtPressureNom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPressureNom.LostFocus
        Try
        Catch
            txtPressureMax.Text = txtPressureNom.Text
        End Try

    End Sub
    ''' <summary>
    ''' Each unit selector below makes no change of its own and only asks UpdateCalculatedData to
    ''' recompute with the new selection.
    ''' </summary>
    Private Sub cboFlowRateUnit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFlowRateUnit.SelectedIndexChanged
        'Change the units for flow rate
        Call UpdateCalculatedData()
    End Sub
    Private Sub cboFlowRateTime_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFlowRateTime.SelectedIndexChanged
        'Change the units for flow rate
        Call UpdateCalculatedData()
    End Sub
    Private Sub cboTemperatureUnits_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTemperatureUnits.SelectedIndexChanged
        'Change the units for temperature
        Call UpdateCalculatedData()
    End Sub
    Private Sub cboPressureUnit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPressureUnit.SelectedIndexChanged
        'Change the units for pressure
        Call UpdateCalculatedData()
    End Sub
    Private Sub cboAbsoluteGuage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAbsoluteGuage.SelectedIndexChanged
        'Used for special circumstances (i.e. fluid pipe other than Air or N2)
        Call UpdateCalculatedData()
    End Sub
    ''' <summary>
    ''' Runs once the form has closed. It drops the form's references to the application, defaults,
    ''' customer and meter collections, and releases the four data sets.
    ''' </summary>
    Private Sub frmApplication_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        'Destroy objects
        cApplication = Nothing
        cDefaults = Nothing
        cCustomer = Nothing
        colSizedMeters = Nothing
        colSpecifiedMeters = Nothing
        ' Dispose is called directly on each data set, so all four must still hold instances when
        ' the form closes.
        dsgDataSetUnits.Dispose()
        dsgDataSetMeters.Dispose()
        dsDataSetM22Features.Dispose()
        dsDataSetM23Features.Dispose()
    End Sub
    ''' <summary>
    ''' Any exception from UpdateCalculatedData is discarded here, so a unit change with incomplete
    ''' pipe data leaves the form as it was and shows no error.
    ''' </summary>
    Private Sub cboPipeUnit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPipeUnit.SelectedIndexChanged
        Try
            Call UpdateCalculatedData()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Fires on every keystroke, so UpdateCalculatedData runs with partial input such as "1." on
    ''' the way to "1.5". The empty Catch absorbs failures from those intermediate values.
    ''' </summary>
    Private Sub txtOtherOutsideDia_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherOutsideDia.TextChanged
        Try
            Call UpdateCalculatedData()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Every TextChanged handler in this group only raises bApplicationChangesMade. Programmatic
    ''' assignments raise it too, such as the carry-forward copies in the LostFocus handlers.
    ''' </summary>
    Private Sub txtFlowRateMax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlowRateMax.TextChanged
        bApplicationChangesMade = True
    End Sub
    Private Sub txtTemperatureMax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTemperatureMax.TextChanged
        bApplicationChangesMade = True
    End Sub
    Private Sub txtPressureMax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPressureMax.TextChanged
        bApplicationChangesMade = True
    End Sub
    Private Sub txtFlowRateNom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlowRateNom.TextChanged
        bApplicationChangesMade = True
    End Sub
    Private Sub txtTemperatureNom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTemperatureNom.TextChanged
        bApplicationChangesMade = True
    End Sub
    Private Sub txtPressureNom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPressureNom.TextChanged
        bApplicationChangesMade = True
    End Sub
    Private Sub txtTemperatureMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTemperatureMin.TextChanged
        bApplicationChangesMade = True
    End Sub
    Private Sub txtPressureMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPressureMin.TextChanged
        bApplicationChangesMade = True
    End Sub
    Private Sub txtOtherInsideDiameter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherInsideDiameter.TextChanged
        bApplicationChangesMade = True
    End Sub
    Private Sub txtApplicationName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtApplicationName.TextChanged
        bApplicationChangesMade = True
    End Sub
    ''' <summary>
    ''' The GotFocus handlers share one pattern: panel 0 says what to do in this control, and panel
    ''' 1 names the next step. Text boxes enable toolbar buttons 8 to 10 together with Cut, Copy and
    ''' Paste. Combo boxes disable all six.
    ''' </summary>
    Private Sub txtApplicationName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtApplicationName.GotFocus
        sbStatus.Panels(0).Text = "Enter a name for the application"
        sbStatus.Panels(1).Text = "Next, Select a fluid"
        'Backups
        ToolBar1.Buttons(8).Enabled = True
        ToolBar1.Buttons(9).Enabled = True
        ToolBar1.Buttons(10).Enabled = True
        'Edit Menu items
        mnuCut.Enabled = True
        mnuCopy.Enabled = True
        mnuPaste.Enabled = True
    End Sub
    ''' <summary>
    ''' Disables the editing commands because a combo box is being focused rather than a text box.
    ''' </summary>
    Private Sub cboFluidType_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFluidType.GotFocus
        sbStatus.Panels(0).Text = "Select a type of fluid from the list"
        sbStatus.Panels(1).Text = "Next, Select a specific fluid, or set the pipe size"
        'Backups
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        'Edit Menu items
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub
    Private Sub cboTypeOfPipe_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTypeOfPipe.GotFocus
        sbStatus.Panels(0).Text = "Select a type of pipe"
        sbStatus.Panels(1).Text = "Next, set the size of the pipe"
        'Backups
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        'Edit Menu items
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub
    Private Sub cboPipeOD_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPipeOD.GotFocus
        sbStatus.Panels(0).Text = "Find the ID of your pipe"
        sbStatus.Panels(1).Text = "Next, select the pipe schedule"
        'Backups
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        'Edit Menu items
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub
    Private Sub cboPipeSchedule_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPipeSchedule.GotFocus
        sbStatus.Panels(0).Text = "Set the pipe schedule"
        sbStatus.Panels(1).Text = "Next, enter the process parameters"
        'Backups
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        'Edit Menu items
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub
    Private Sub txtFlowRateMin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlowRateMin.GotFocus
        sbStatus.Panels(0).Text = "Enter the minimum flow rate"
        sbStatus.Panels(1).Text = "Next, hit TAB to move to the next box"
        ' Selecting the whole text lets the next keystroke replace the old value instead of adding
        ' to it.
        txtFlowRateMin.SelectAll()
        'Backups
        ToolBar1.Buttons(8).Enabled = True
        ToolBar1.Buttons(9).Enabled = True
        ToolBar1.Buttons(10).Enabled = True
        'Edit Menu items
        mnuCut.Enabled = True
        mnuCopy.Enabled = True
        mnuPaste.Enabled = True
    End Sub
    Private Sub txtFlowRateNom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlowRateNom.GotFocus
        sbStatus.Panels(0).Text = "Enter the nominal flow rate"
        sbStatus.Panels(1).Text = "Next, hit TAB to move to the next box"
        txtFlowRateNom.SelectAll()
        'Backups
        ToolBar1.Buttons(8).Enabled = True
        ToolBar1.Buttons(9).Enabled = True
        ToolBar1.Buttons(10).Enabled = True
        'Edit Menu items
        mnuCut.Enabled = True
        mnuCopy.Enabled = True
        mnuPaste.Enabled = True
    End Sub
    Private Sub txtFlowRateMax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlowRateMax.GotFocus
        sbStatus.Panels(0).Text = "Enter the maximum flow rate"
        sbStatus.Panels(1).Text = "Next, hit TAB to move to the next box"
        txtFlowRateMax.SelectAll()
        'Backups
        ToolBar1.Buttons(8).Enabled = True
        ToolBar1.Buttons(9).Enabled = True
        ToolBar1.Buttons(10).Enabled = True
        'Edit Menu items
        mnuCut.Enabled = True
        mnuCopy.Enabled = True
        mnuPaste.Enabled = True
    End Sub
    Private Sub cboFlowRateUnit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFlowRateUnit.GotFocus
        sbStatus.Panels(0).Text = "Choose the flow units"
        sbStatus.Panels(1).Text = "Next, enter the temperatures"
        'Backups
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        'Edit Menu items
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub
    Private Sub txtTemperatureMin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTemperatureMin.GotFocus
        sbStatus.Panels(0).Text = "Enter the minimum temperature"
        sbStatus.Panels(1).Text = "Next, hit TAB to move to the next box"
        txtTemperatureMin.SelectAll()
        'Backups
        ToolBar1.Buttons(8).Enabled = True
        ToolBar1.Buttons(9).Enabled = True
        ToolBar1.Buttons(10).Enabled = True
        'Edit Menu items
        mnuCut.Enabled = True
        mnuCopy.Enabled = True
        mnuPaste.Enabled = True
    End Sub
    Private Sub txtTemperatureNom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTemperatureNom.GotFocus
        sbStatus.Panels(0).Text = "Enter the nominal temperature"
        sbStatus.Panels(1).Text = "Next, hit TAB to move to the next box"
        ' An empty nominal temperature is seeded with the minimum's text before selection. A
        ' minimum of "20" makes the nominal show "20", highlighted so it can be typed over. The
        ' assignment raises the changes flag.
        If Trim(txtTemperatureNom.Text.ToString) = "" Then
            txtTemperatureNom.Text = txtTemperatureMin.Text.ToString
        End If
        txtTemperatureNom.SelectAll()
        'Backups
        ToolBar1.Buttons(8).Enabled = True
        ToolBar1.Buttons(9).Enabled = True
        ToolBar1.Buttons(10).Enabled = True
        'Edit Menu items
        mnuCut.Enabled = True
        mnuCopy.Enabled = True
        mnuPaste.Enabled = True
    End Sub
    Private Sub txtTemperatureMax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTemperatureMax.GotFocus
        sbStatus.Panels(0).Text = "Enter the maximum temperature"
        sbStatus.Panels(1).Text = "Next, hit TAB to move to the next box"
        ' Same seeding one step further: an empty maximum temperature copies the nominal. Because
        ' this runs on focus, tabbing through the boxes in order carries the minimum all the way
        ' to the maximum.
        If Trim(txtTemperatureMax.Text.ToString) = "" Then
            txtTemperatureMax.Text = txtTemperatureNom.Text.ToString
        End If
        txtTemperatureMax.SelectAll()
        'Backups
        ToolBar1.Buttons(8).Enabled = True
        ToolBar1.Buttons(9).Enabled = True
        ToolBar1.Buttons(10).Enabled = True
        'Edit Menu items
        mnuCut.Enabled = True
        mnuCopy.Enabled = True
        mnuPaste.Enabled = True
    End Sub
    Private Sub cboTemperatureUnits_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTemperatureUnits.GotFocus
        sbStatus.Panels(0).Text = "Choose the temperature units"
        sbStatus.Panels(1).Text = "Next, enter the pressures"
        'Backups
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        'Edit Menu items
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub
    Private Sub txtPressureMin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPressureMin.GotFocus
        sbStatus.Panels(0).Text = "Enter the minimum pressure"
        sbStatus.Panels(1).Text = "Next, hit TAB to move to the next box"
        txtPressureMin.SelectAll()
        'Backups
        ToolBar1.Buttons(8).Enabled = True
        ToolBar1.Buttons(9).Enabled = True
        ToolBar1.Buttons(10).Enabled = True
        'Edit Menu items
        mnuCut.Enabled = True
        mnuCopy.Enabled = True
        mnuPaste.Enabled = True
    End Sub
    Private Sub txtPressureNom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPressureNom.GotFocus
        sbStatus.Panels(0).Text = "Enter the nominal pressure"
        sbStatus.Panels(1).Text = "Next, hit TAB to move to the next box"
        ' Pressure uses the same focus-time seeding as temperature: an empty nominal copies the
        ' minimum's text.
        If Trim(txtPressureNom.Text.ToString) = "" Then
            txtPressureNom.Text = txtPressureMin.Text.ToString
        End If
        txtPressureNom.SelectAll()
        'Backups
        ToolBar1.Buttons(8).Enabled = True
        ToolBar1.Buttons(9).Enabled = True
        ToolBar1.Buttons(10).Enabled = True
        'Edit Menu items
        mnuCut.Enabled = True
        mnuCopy.Enabled = True
        mnuPaste.Enabled = True
    End Sub
    Private Sub txtPressureMax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPressureMax.GotFocus
        sbStatus.Panels(0).Text = "Enter the maximum pressure"
        sbStatus.Panels(1).Text = "Next, hit TAB to move to the next box"
        ' An empty maximum pressure copies the nominal, then SelectAll highlights it for
        ' overwriting.
        If Trim(txtPressureMax.Text.ToString) = "" Then
            txtPressureMax.Text = txtPressureNom.Text.ToString
        End If
        txtPressureMax.SelectAll()
        'Backups
        ToolBar1.Buttons(8).Enabled = True
        ToolBar1.Buttons(9).Enabled = True
        ToolBar1.Buttons(10).Enabled = True
        'Edit Menu items
        mnuCut.Enabled = True
        mnuCopy.Enabled = True
        mnuPaste.Enabled = True
    End Sub
    Private Sub cboPressureUnit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPressureUnit.GotFocus
        sbStatus.Panels(0).Text = "Choose the pressure units"
        sbStatus.Panels(1).Text = "Next, click the Size Meter button"
        'Backups
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        'Edit Menu items
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub
    ''' <summary>
    ''' Shows the same two hints as the pressure unit selector, so both pressure-related combo boxes
    ''' read identically in the status bar.
    ''' </summary>
    Private Sub cboAbsoluteGuage_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAbsoluteGuage.GotFocus
        sbStatus.Panels(0).Text = "Choose the pressure units"
        sbStatus.Panels(1).Text = "Next, click the Size Meter button"
        'Backups
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        'Edit Menu items
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub
    Private Sub cboFlowRateTime_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFlowRateTime.GotFocus
        sbStatus.Panels(0).Text = "Choose the flow units"
        sbStatus.Panels(1).Text = "Next, enter the temperatures"
        'Backups
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        'Edit Menu items
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub
    ''' <summary>
    ''' Behaves like the other combo boxes, hinting that the DN selection sets the pipe size.
    ''' </summary>
    Private Sub cboDIN_Number_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDIN_Number.GotFocus
        sbStatus.Panels(0).Text = "Set the DN number to choose a size"
        sbStatus.Panels(1).Text = "Next, enter the process parameters"
        'Backups
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        'Edit Menu items
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub
    ''' <summary>
    ''' Focusing a diameter or wall-thickness box enables editing and selects its text, like the
    ''' process-parameter boxes.
    ''' </summary>
    Private Sub txtInsideDiameter_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInsideDiameter.GotFocus
        sbStatus.Panels(0).Text = "Enter the inside diameter of the pipe"
        sbStatus.Panels(1).Text = "Next, enter the process parameters"
        txtInsideDiameter.SelectAll()
        'Backups
        ToolBar1.Buttons(8).Enabled = True
        ToolBar1.Buttons(9).Enabled = True
        ToolBar1.Buttons(10).Enabled = True
        'Edit Menu items
        mnuCut.Enabled = True
        mnuCopy.Enabled = True
        mnuPaste.Enabled = True
    End Sub
    Private Sub txtOtherInsideDiameter_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherInsideDiameter.GotFocus
        sbStatus.Panels(0).Text = "Enter the inside diameter of the pipe"
        sbStatus.Panels(1).Text = "Next, enter the pipe wall thickness"
        txtOtherInsideDiameter.SelectAll()
        'Backups
        ToolBar1.Buttons(8).Enabled = True
        ToolBar1.Buttons(9).Enabled = True
        ToolBar1.Buttons(10).Enabled = True
        'Edit Menu items
        mnuCut.Enabled = True
        mnuCopy.Enabled = True
        mnuPaste.Enabled = True
    End Sub
    Private Sub cboPipeUnit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPipeUnit.GotFocus
        sbStatus.Panels(0).Text = "Select the pipe dimension units"
        sbStatus.Panels(1).Text = "Next, enter the process parameters"
        'Backups
        ToolBar1.Buttons(8).Enabled = False
        ToolBar1.Buttons(9).Enabled = False
        ToolBar1.Buttons(10).Enabled = False
        'Edit Menu items
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
    End Sub
    Private Sub txtOtherWallThickness_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherWallThickness.GotFocus
        sbStatus.Panels(0).Text = "Enter the pipe wall thickness"
        sbStatus.Panels(1).Text = "Next, select the pipe dimension units"
        txtOtherWallThickness.SelectAll()
        'Backups
        ToolBar1.Buttons(8).Enabled = True
        ToolBar1.Buttons(9).Enabled = True
        ToolBar1.Buttons(10).Enabled = True
        'Edit Menu items
        mnuCut.Enabled = True
        mnuCopy.Enabled = True
        mnuPaste.Enabled = True
    End Sub
    Private Sub mnuDeleteCustomer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeleteCustomer.Click
        Call ShowCustomerInformation(0)
    End Sub
    ''' <summary>
    ''' Delegates so that the button and any other caller share the same save-prompt and reload
    ''' sequence.
    ''' </summary>
    Private Sub btnDatabaseLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDatabaseLoad.Click
        Call LoadFromDatabase()
    End Sub

    ''' <summary>
    ''' Runs the reload in four steps: offer to save pending edits, clear the specified meters, load
    ''' the chosen application, then reset the form and show the specify dialog if meters exist. The
    ''' save must come first, because the load overwrites the in-memory application.
    ''' </summary>
    Private Sub LoadFromDatabase()
        Dim Res As MsgBoxResult
        If bApplicationChangesMade = True Then
            ' YesNo gives Yes and No buttons, and Chr(13) breaks the line. Answering No drops
            ' the edits when the new application loads.
            Res = MsgBox("The application has changes." & Chr(13) & "Save these changes to the database?", MsgBoxStyle.YesNo, "Save Changes")
            ' Only an explicit Yes saves. Closing the box any other way counts as not saving, and
            ' the load proceeds regardless.
            If Res = vbYes Then
                Call StoreToDatabase()
            End If
        End If
        ' The wait cursor stays on through the open dialog and loading, and is set back to Arrow
        ' before any specify dialog appears.
        Me.Cursor = Cursors.WaitCursor

        'Initialize the collection of specified meters
        colSpecifiedMeters = Nothing

        'Load the application information to the form
        Call LoadApplicationFromDatabase()

        ' ResetForm runs after the load, and the changes flag is cleared after it, so neither step
        ' counts as a user edit.
        Call ResetForm()

        'Enable/Disable buttons.
        bApplicationChangesMade = False
        ' Storing is disabled through both the button and toolbar button 6, because a just-loaded
        ' application has nothing new to save.
        btnDatabaseStore.Enabled = False
        ToolBar1.Buttons(6).Enabled = False

        Call SetupSpecifyForm()

        Me.Cursor = Cursors.Arrow
        ' The flag was cleared just before SetupSpecifyForm. If it is set again here, something
        ' during that call changed the application, possibly in the modal specify dialog, so
        ' saving is re-enabled through both controls.
        If bApplicationChangesMade = True Then
            btnDatabaseStore.Enabled = True
            ToolBar1.Buttons(6).Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Shows the specify-meter dialog only when colSpecifiedMeters exists and holds at least one
    ''' meter; otherwise it returns without doing anything. Meters are sized before the dialog is
    ''' prepared.
    ''' </summary>
    Public Sub SetupSpecifyForm()
        Dim cSpecifiedMeter As clsSpecifiedMeter
        'Make the Specify a meter form
        'If there are no specified meters then we don't want to show the form
        If Not colSpecifiedMeters Is Nothing Then
            If colSpecifiedMeters.Count > 0 Then
                ' The dialog is constructed with this form as its argument, and is shown modally
                ' further down.
                Dim fSpecifyMeter As New frmSpecifyMeter(Me)

                Call SizeMeters()
                'Perform any special operations here.
                With fSpecifyMeter.gbModelM22
                    ' Both model group boxes get the same top-left point and width, so they occupy
                    ' the same area of the dialog.
                    .Top = 8
                    .Left = 8
                    .Width = 500
                End With

                With fSpecifyMeter.gbModelM23
                    .Top = 8
                    .Left = 8
                    .Width = 500
                End With

                ' Both combo-box updates run before any accessory removal.
                ' RemoveAvailableAccessories is then called once for every specified meter in the
                ' collection.
                fSpecifyMeter.UpdateM22ComboBoxes()
                fSpecifyMeter.UpdateM23ComboBoxes()

                For Each cSpecifiedMeter In colSpecifiedMeters
                    Call fSpecifyMeter.RemoveAvailableAccessories(cSpecifiedMeter)
                Next cSpecifiedMeter


                ' Exits on the first pass, so cSpecifiedMeter is left holding the collection's
                ' first meter. The Count > 0 check above guarantees it is not Nothing when passed
                ' on.
                For Each cSpecifiedMeter In colSpecifiedMeters
                    Exit For
                Next cSpecifiedMeter
                Call fSpecifyMeter.SetupSpecifiedMeter(cSpecifiedMeter)
                ' Copies the main form's third status panel into the dialog's second panel, so the
                ' dialog opens with the same text.
                fSpecifyMeter.StatusBar1.Panels(1).Text = sbStatus.Panels(2).Text
                ' Resets the cursor here because ShowDialog blocks until the dialog closes.
                ' Without this, the caller's wait cursor would remain throughout the user's
                ' interaction.
                Me.Cursor = Cursors.Arrow
                Call fSpecifyMeter.ShowDialog()
                ' A form shown with ShowDialog is not disposed when it closes, so it is released
                ' explicitly once the modal call returns.
                fSpecifyMeter.Dispose()

            End If
        End If
    End Sub


    ''' <summary>
    ''' Lets the user pick an application from a grid, then fills cApplication, cCustomer and their
    ''' sub-objects from the database before refreshing the form. If the check below fails, nothing
    ''' is loaded, but the changes flag is still cleared and the dialog released.
    ''' </summary>
    Friend Sub LoadApplicationFromDatabase()
        Dim fDataBaseOpen As New frmDataBaseOpen

        fDataBaseOpen.DataGrid1.PreferredColumnWidth = 85
        ' The grid is bound to the Application table of the dialog's own data set. Its current row
        ' index is later passed to GetApplicationInformation.
        fDataBaseOpen.DataGrid1.DataSource = fDataBaseOpen.dsAppOpenOnly.Application
        fDataBaseOpen.DataGrid1.Tag = "ApplicationFind"
        fDataBaseOpen.ShowDialog()

        ' A CurrentRowIndex of -1 means the grid has no current row, and in that case nothing is
        ' read.
        If fDataBaseOpen.btnOpen.DialogResult = System.Windows.Forms.DialogResult.OK And Not (fDataBaseOpen.DataGrid1.CurrentRowIndex = -1) Then
            cApplication.GetApplicationInformation(OleDbConNewAppUpdate, OleDbDaApplication, fDataBaseOpen.DataGrid1.CurrentRowIndex)

            ' A CompanyName of a single space marks no linked customer. The customer object is
            ' then replaced with a fresh clsCustomer instead of being read from the database.
            If cCustomer.CompanyName <> " " Then
                Call cCustomer.ReadCustomerInformation(OleDbConNewApps, OleDbDaNewApps, cCustomer.CustomerIndex)
            Else
                cCustomer = Nothing
                cCustomer = New clsCustomer
            End If

            ' Everything after GetApplicationInformation is keyed by
            ' cApplication.ApplicationIndex, so that call must run first. The three
            ' process-condition objects each get the same index with a distinct selector: 1, 2 and
            ' 3, in that order.
            Call cApplication.cPipeData.GetApplicationPipeInformation(OleDbConNewApps, OleDbDaNewApps, cApplication.ApplicationIndex)
            Call cApplication.cProcessCondMin.GetApplicationProcessParameters(OleDbConNewApps, OleDbDaNewApps, cApplication.ApplicationIndex, 1)
            Call cApplication.cProcessCondNom.GetApplicationProcessParameters(OleDbConNewApps, OleDbDaNewApps, cApplication.ApplicationIndex, 2)
            Call cApplication.cProcessCondMax.GetApplicationProcessParameters(OleDbConNewApps, OleDbDaNewApps, cApplication.ApplicationIndex, 3)

            ' Only these three fluid types load extra fluid properties. Any other type loads
            ' nothing from the fluid tables here.
            If cApplication.ApplicationFluidType = "Other Gas" Then
                Call SetupOtherGasProperties(OleDbConFluid, OleDbDaOtherGas, cApplication.ApplicationFluid)
            ElseIf cApplication.ApplicationFluidType = "Other Liquid" Then
                Call SetupOtherLiquidProperties(OleDbConFluid, OleDbDaOtherLiquids, cApplication.ApplicationFluid)
            ElseIf cApplication.ApplicationFluidType = "Liquified Gas" Then
                Call SetupLiquifiedGasProperties(OleDbConFluid, OleDbDaLiquifiedGas, cApplication.ApplicationFluid)
            End If

            ' Specified meters and their accessories are read last among the data loads. This
            ' refills the collection that LoadFromDatabase cleared, which SetupSpecifyForm later
            ' checks.
            Call GetSpecifiedMeterInformation(OleDbConNewApps, OleDbDaSpecMeters, OleDbDaAccessories)

            ' The form is refreshed only after every data object is filled, and the derived values
            ' are recomputed only after that.
            Call UpdateFormWithApp()
            Call UpdateCalculatedData()
        End If

        ' Cleared after all the load steps above, whatever they set the flag to, so the freshly
        ' loaded application starts with no pending changes.
        bApplicationChangesMade = False
        ' The open dialog is disposed on both paths, whether or not an application was loaded.
        fDataBaseOpen.Dispose()
    End Sub

End Class
