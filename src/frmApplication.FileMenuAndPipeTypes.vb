Option Strict Off
Option Explicit On

Partial Public Class frmApplication
    Inherits System.Windows.Forms.Form


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim iResponse As MsgBoxResult

        If bApplicationChangesMade Then
            iResponse = MsgBox("Changes have been made to the application data." & Chr(13) & "Do you want to save the changes?", MsgBoxStyle.YesNo, "Save Application")
            If iResponse = MsgBoxResult.Yes Then
                ' End stops the process at once, so the save must finish here. Answering No
                ' discards the changes.
                Call StoreToDatabase()
            End If
        End If

        End

    End Sub

    ''' <summary>
    ''' This ends the program without the save prompt that btnExit gives.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        End
    End Sub

    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        Dim iResponse As MsgBoxResult

        OpenFileDialog1.Filter = "Sizing Files (*.vta)|*.vta"

        ' The save prompt comes before the file dialog, so the changes are saved even if the
        ' dialog is then cancelled.
        If bApplicationChangesMade Then
            iResponse = MsgBox("The application has changes." & Chr(13) & "Save these changes to the database?", MsgBoxStyle.YesNo, "Save Changes")
            If iResponse = MsgBoxResult.Yes Then
                Call StoreToDatabase()
            End If
        End If

        If OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Try
                ' The loaded data fills the form first, and the calculated values are then derived
                ' from the form.
                Call LoadApplicationData(OpenFileDialog1.FileName.ToString)
                Call UpdateFormWithApp()
                Call UpdateCalculatedData()
                ' The change flag is cleared only after loading, so a freshly opened job is not
                ' treated as modified.
                bApplicationChangesMade = False
                btnDatabaseStore.Enabled = False
                ' Toolbar buttons are addressed by position. Reordering ToolBar1 changes which
                ' button this line and the Buttons(12) lines affect.
                ToolBar1.Buttons(6).Enabled = False
                Call SetupSpecifyForm()
            Catch
                ' Any failure while loading or refreshing is shown, and leaves a blank new
                ' application and restores the normal cursor.
                MsgBox("The file could not be opened.", MsgBoxStyle.Critical, "Open Error")
                Call ResetForNewApplication()
                Me.Cursor = Cursors.Arrow
            End Try
        End If
    End Sub

    Private Sub mnuSaveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveFile.Click

        ' Required fields depend on the fluid. Saturated Pressure steam needs flow and pressure,
        ' Saturated Temperature needs flow and temperature, and everything else needs all nine
        ' boxes. Only empty text is checked here, not whether it is a number.
        Select Case cboFluidType.Text
            Case "Steam"
                Select Case cboFluid.Text

                    Case "Saturated Pressure"
                        If txtFlowRateMin.Text = "" Or txtFlowRateNom.Text = "" Or txtFlowRateMax.Text = "" Or txtPressureMin.Text = "" Or txtPressureNom.Text = "" Or txtPressureMax.Text = "" Then
                            MsgBox("Not all of the process parameters have been entered." & Chr(13) & "Enter all of the process parameters.", MsgBoxStyle.Critical, "Process Parameter Error")
                            Exit Sub
                        End If

                    Case "Saturated Temperature"
                        If txtFlowRateMin.Text = "" Or txtFlowRateNom.Text = "" Or txtFlowRateMax.Text = "" Or txtTemperatureMin.Text = "" Or txtTemperatureNom.Text = "" Or txtTemperatureMax.Text = "" Then
                            MsgBox("Not all of the process parameters have been entered." & Chr(13) & "Enter all of the process parameters.", MsgBoxStyle.Critical, "Process Parameter Error")
                            Exit Sub
                        End If

                    Case Else
                        If txtFlowRateMin.Text = "" Or txtFlowRateNom.Text = "" Or txtFlowRateMax.Text = "" Or txtTemperatureMin.Text = "" Or txtTemperatureNom.Text = "" Or txtTemperatureMax.Text = "" Or txtPressureMin.Text = "" Or txtPressureNom.Text = "" Or txtPressureMax.Text = "" Then
                            MsgBox("Not all of the process parameters have been entered." & Chr(13) & "Enter all of the process parameters.", MsgBoxStyle.Critical, "Process Parameter Error")
                            Exit Sub
                        End If
                End Select

            Case Else
                If txtFlowRateMin.Text = "" Or txtFlowRateNom.Text = "" Or txtFlowRateMax.Text = "" Or txtTemperatureMin.Text = "" Or txtTemperatureNom.Text = "" Or txtTemperatureMax.Text = "" Or txtPressureMin.Text = "" Or txtPressureNom.Text = "" Or txtPressureMax.Text = "" Then
                    MsgBox("Not all of the process parameters have been entered." & Chr(13) & "Enter all of the process parameters.", MsgBoxStyle.Critical, "Process Parameter Error")
                    Exit Sub
                End If
        End Select


        SaveFileDialog1.Filter = "Sizing Files (*.vta)|*.vta"

        If SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Call StoreApplicationData(SaveFileDialog1.FileName.ToString)
        End If

    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim iResponse As MsgBoxResult
        Dim frmGas As frmOtherGas
        Dim frmLiquid As frmOtherLiquid
        Dim frmLiqGas As frmLiquifiedGas
        ' The dispatch goes by each button's Tag string, so each Tag must match one of these
        ' literals exactly.
        Select Case e.Button.Tag
            Case "New"
                If bApplicationChangesMade Then
                    iResponse = MsgBox("The application has changes." & Chr(13) & "Save these changes to the database?", MsgBoxStyle.YesNo, "Save Changes")
                    If iResponse = MsgBoxResult.Yes Then
                        Call StoreToDatabase()
                    End If
                End If
                Call ResetForNewApplication()

            Case "OpenFile"
                ' The toolbar event args are passed on as plain EventArgs.
                Call mnuOpen_Click(sender, e)

            Case "SaveFile"
                Call mnuSaveFile_Click(sender, e)

            Case "Fluid"
                ' Only these three fluid types open an editor. For any other type the Fluid button
                ' does nothing.
                Select Case cboFluidType.Text
                    Case "Other Gas"
                        frmGas = New frmOtherGas
                        frmGas.ShowDialog()
                        Call SetupIdealGas()
                        ' The name is read after the dialog closes and before Dispose. The name
                        ' of a gas stored through OK becomes the fluid name.
                        If frmGas.btnOK.DialogResult = DialogResult.OK Then cboFluid.Text = frmGas.txtName.Text()
                        frmGas.Dispose()
                    Case "Other Liquid"
                        frmLiquid = New frmOtherLiquid
                        frmLiquid.ShowDialog()
                        Call SetupOtherLiquid()
                        If frmLiquid.btnOK.DialogResult = DialogResult.OK Then cboFluid.Text = frmLiquid.txtName.Text
                        frmLiquid.Dispose()
                    Case "Liquified Gas"
                        frmLiqGas = New frmLiquifiedGas
                        frmLiqGas.ShowDialog()
                        Call SetupLiquifiedGas()
                        If frmLiqGas.btnOK.DialogResult = DialogResult.OK Then cboFluid.Text = frmLiqGas.txtName.Text()
                        frmLiqGas.Dispose()
                End Select

            Case "DatabaseLoad"
                Call LoadFromDatabase()

            Case "DatabaseSave"
                Call StoreToDatabase()

            Case "Cut"
                Call CutText()

            Case "Copy"
                Call CopyText()

            Case "Paste"
                Call PasteText()

            Case "SizerHelp"
                Help.ShowHelp(Me, helpfile)

            Case "Meter"
                Call btnSpecifyMeter_Click(sender, e)


        End Select

    End Sub

    Private Sub frmApplication_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '   Load the application form

        'Start the splash screen
        tmrSplash.Enabled = True

        mnuSizingHelp.Text = HelpMenuStr
        ' Mono's tool bar takes the focus on a click, where .NET's does not: Cut, Copy and Paste
        ' act on the box the user was in.
        GetType(Control).GetMethod("SetStyle", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ToolBar1, New Object() {ControlStyles.Selectable, False})

        Dim sStartupPath As String = System.Windows.Forms.Application.StartupPath
        ' Icons are read from the program's startup folder. A missing file makes the Bitmap or
        ' Icon constructor throw during Load.
        Dim sIconPath As String = sStartupPath + "/SpecifyMeter.ico"
        Dim bmpIcon As New Bitmap(sIconPath)
        btnSpecifyMeter.Image = bmpIcon

        sIconPath = sStartupPath + "/SizeMeter.ico"
        bmpIcon = New Bitmap(sIconPath)
        btnSizeMeters.Image = bmpIcon

        Me.Icon = New System.Drawing.Icon(System.Windows.Forms.Application.StartupPath + "\MeterSmall.ico")
        sIconPath = sStartupPath + "/MeterSmall.ico"
        bmpIcon = New Bitmap(sIconPath)
        ' RemoveAt(10) needs at least eleven images in ImageList1. Add puts the new icon at the
        ' end, not at index 10, so every image after 10 moves down one place.
        ImageList1.Images.RemoveAt(10)
        ImageList1.Images.Add(bmpIcon)

    End Sub


    Private Sub SetupProcessControls()
        '   Setup the process control window
        Try
            ' The process-conditions group is placed at a fixed position, and the sized-meters
            ' group is hidden in its place.
            With gbProcessConditions
                .Left = 8
                .Top = 184
                .Width = 536
                .Height = 208
                .Visible = True
            End With
            gbSizedMeters.Visible = False

            lblDensityUnits.Text = cDefaults.OutputDensity.ToString
            lblViscosityUnits.Text = cDefaults.OutputViscosity.ToString
            lblPipeVelocityUnits.Text = cDefaults.OutputVelocityLength.ToString & "/" & cDefaults.OutputVelocityTime.ToString

        Catch
            ' Any error while setting up these controls ends the program.
            MsgBox("Too many errors opening the application." & Chr(13) & "The application will be terminated.", MsgBoxStyle.Critical, "Error Opening Application")
            End
        End Try

    End Sub


    Private Sub SetupPipeTypeCombo()
        '   Setup the typeof pipe combo
        cboTypeOfPipe.Items.Add("ANSI Pipe")
        cboTypeOfPipe.Items.Add("DIN Pipe")
        cboTypeOfPipe.Items.Add("Other")
        cboTypeOfPipe.Text = "ANSI Pipe"

    End Sub


    Private Sub SetupFluidTypeCombo()
        '   Setup the fluid type combo
        cboFluidType.Items.Add("Gas")
        cboFluidType.Items.Add("Steam")
        cboFluidType.Items.Add("Other Gas")
        cboFluidType.Items.Add("Liquid")
        cboFluidType.Items.Add("Water")
        cboFluidType.Items.Add("Other Liquid")

        cboFluidType.Text = "Steam"
    End Sub

    Private Sub cboFluidType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFluidType.SelectedIndexChanged
        '   See what fluid is selected
        cboFluid.Items.Clear()

        Select Case cboFluidType.Text

            Case "Gas"
                LoadRealGasData()
                ' btnAddEditFluid and toolbar button 12 are always switched together. They are
                ' enabled only for fluid types with an editable fluid.
                btnAddEditFluid.Enabled = False
                ToolBar1.Buttons(12).Enabled = False
                cboFluid.Enabled = True

            Case "Steam"
                cboFluid.Items.Add("Saturated Pressure")
                cboFluid.Items.Add("Saturated Temperature")
                cboFluid.Items.Add("Superheated")
                cboFluid.Text = "Saturated Pressure"
                btnAddEditFluid.Enabled = False
                ToolBar1.Buttons(12).Enabled = False
                cboFluid.Enabled = True

            Case "Other Gas"
                SetupIdealGas()
                btnAddEditFluid.Enabled = True
                ToolBar1.Buttons(12).Enabled = True
                cboFluid.Enabled = True

            Case "Liquid"
                SetupLiquidsData()
                btnAddEditFluid.Enabled = False
                ToolBar1.Buttons(12).Enabled = False
                cboFluid.Enabled = True

            Case "Water"
                ' Water has no fluid choice. The temperature and pressure inputs are enabled
                ' explicitly here.
                cboFluid.Enabled = False
                cboFluid.Text = ""
                btnAddEditFluid.Enabled = False
                ToolBar1.Buttons(12).Enabled = False
                cboTemperatureUnits.Enabled = True
                lblTemperature.Enabled = True
                txtTemperatureMin.Enabled = True
                txtTemperatureNom.Enabled = True
                txtTemperatureMax.Enabled = True
                lblPressure.Enabled = True
                txtPressureMin.Enabled = True
                txtPressureNom.Enabled = True
                txtPressureMax.Enabled = True
                ' With no fluid to choose, the recalculation that a fluid choice makes runs here.
                UpdateCalculatedData()

            Case "Other Liquid"
                SetupOtherLiquid()
                btnAddEditFluid.Enabled = True
                ToolBar1.Buttons(12).Enabled = True
                cboFluid.Enabled = True

            Case "Liquified Gas"
                SetupLiquifiedGas()
                btnAddEditFluid.Enabled = True
                ToolBar1.Buttons(12).Enabled = True
                cboFluid.Enabled = True

            Case Else
                ' Any text not listed above, including an empty selection, reaches this message.
                MsgBox("Incorrect Fluid Type Chosen", MsgBoxStyle.Critical, "Fluid Error")

        End Select
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim frmAbout1 As frmAbout
        frmAbout1 = New frmAbout
        frmAbout1.ShowDialog()
        frmAbout1.Dispose()
    End Sub

    Private Sub cboTypeOfPipe_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTypeOfPipe.SelectedIndexChanged
        Call SetupPipeTypes()

    End Sub

    Private Sub SetupPipeTypes()
        '   Setup the screen for the different pipe types

        Select Case cboTypeOfPipe.Text

            Case "ANSI Pipe"
                cboPipeOD.Visible = True
                cboPipeSchedule.Visible = True
                lblSchedule.Visible = True
                cboDIN_Number.Visible = False
                txtOtherWallThickness.Visible = False
                txtOtherOutsideDia.Visible = False
                txtOtherInsideDiameter.Visible = False
                cboPipeUnit.Enabled = False

                lblPipeOD.Text = "Pipe O.D."
                lblSchedule.Text = "Schedule"
                lblInsideDiameter.Text = "Inside Diam."
                PopulateANSI_Information()
                ' This is set after PopulateANSI_Information has refilled the unit combo through
                ' SetupPipeUnitsCombos.
                cboPipeUnit.Text = "in"

            Case "DIN Pipe"
                With cboDIN_Number
                    ' The DN combo takes the place of the hidden O.D. combo.
                    .Top = cboPipeOD.Top
                    .Left = cboPipeOD.Left
                End With
                cboDIN_Number.Visible = True
                cboPipeOD.Visible = False
                cboPipeSchedule.Visible = False
                lblSchedule.Visible = False
                txtOtherWallThickness.Visible = False
                txtOtherOutsideDia.Visible = False
                txtOtherInsideDiameter.Visible = False
                cboPipeUnit.Enabled = False

                lblPipeOD.Text = "DN Number"
                lblInsideDiameter.Text = "Inside Diam."
                PopulateDIN_Information()


            Case "Other"
                cboPipeOD.Visible = False
                cboPipeSchedule.Visible = False
                cboDIN_Number.Visible = False
                cboPipeUnit.Enabled = True

                ' The Other boxes reuse the spots of the O.D. combo, the schedule combo and the
                ' inside-diameter box.
                With txtOtherInsideDiameter
                    .Top = cboPipeOD.Top
                    .Left = cboPipeOD.Left
                    .Visible = True
                End With

                With txtOtherWallThickness
                    .Top = cboPipeSchedule.Top
                    .Left = cboPipeSchedule.Left
                    .Visible = True
                End With
                With txtOtherOutsideDia
                    .Top = txtInsideDiameter.Top
                    .Left = txtInsideDiameter.Left
                    .Visible = True
                End With
                lblSchedule.Text = "Wall"
                lblSchedule.Visible = True
                lblPipeOD.Text = "Inside Dia."
                lblInsideDiameter.Text = "Outside Diam."
                txtOtherInsideDiameter.Text = FormatNumber(28.5, 1, TriState.True, TriState.False, TriState.False)
                txtOtherWallThickness.Text = FormatNumber(0.5, 1, TriState.True, TriState.False, TriState.False)
                PopulateOtherInformation()
                ' This needs at least three items in cboPipeUnit. The text is copied from the list
                ' so it matches an entry exactly.
                cboPipeUnit.Text = CStr(cboPipeUnit.Items(2)) 'Set to the actual value in the combo

        End Select
    End Sub

    ''' <summary>
    ''' CDbl and CSng throw on non-numeric text and Err.Raise throws below 0.5 inch. The Catch sets
    ''' e.Cancel, which keeps focus in this box until the entry is accepted.
    ''' </summary>
    Private Sub txtOtherInsideDiameter_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtOtherInsideDiameter.Validating
        'Validate user input

        Dim sngDia As Single
        Dim sngOD As Single
        Dim sngWall As Single
        Dim cInsideDiameter As New clsPipeData

        Try

            'Validation of diameter for minimums
            'Less than 0.5 inch raises an error
            cInsideDiameter.PipeInsideDiameter = CDbl(txtOtherInsideDiameter.Text)
            cInsideDiameter.ApplicationPipeUnits = cboPipeUnit.Text
            If ConvertPipeID_To("in", cInsideDiameter) < 0.5 Then Err.Raise(1001)

            'If we are here we have a valid number
            sngDia = CSng(txtOtherInsideDiameter.Text)
            sngWall = CSng(txtOtherWallThickness.Text)

            'Update the outside dia.
            sngOD = sngDia + 2 * sngWall
            txtOtherOutsideDia.Text = CStr(sngOD)

            e.Cancel = False
            txtOtherInsideDiameter.BackColor = System.Drawing.Color.White

        Catch
            MsgBox("Invalid Inside Diameter Entry", MsgBoxStyle.Critical, "Value Entry Error")
            e.Cancel = True
            txtOtherInsideDiameter.BackColor = System.Drawing.Color.Yellow
        End Try

    End Sub

    Private Sub txtOtherWallThickness_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtOtherWallThickness.Validating
        'Validate user input

        Dim sngDia As Single
        Dim sngOD As Single
        Dim sngWall As Single

        Try

            'A wall thickness of zero or less raises an error
            If CDbl(txtOtherWallThickness.Text) <= 0 Then Err.Raise(1001)

            'If we are here we have a valid number
            sngDia = CSng(txtOtherInsideDiameter.Text)
            sngWall = CSng(txtOtherWallThickness.Text)

            'Update the outside dia.
            sngOD = sngDia + 2 * sngWall
            txtOtherOutsideDia.Text = CStr(sngOD)

            e.Cancel = False
            txtOtherWallThickness.BackColor = System.Drawing.Color.White

        Catch
            MsgBox("Incorrect Wall Thickness Entry", MsgBoxStyle.Critical, "Value Entry Error")
            e.Cancel = True
            txtOtherWallThickness.BackColor = System.Drawing.Color.Yellow
        End Try
    End Sub

    Private Sub PopulateANSI_Information()
        '   Setup the Schedule Combo with the correct info
        Dim ds As DataSet
        Dim dv As New DataView    'View to easily handle sorting the records by KeyOrder
        Dim iCount As Integer
        ds = New DataSet()

        'First get all the nominal od pipe sizes
        OleDbDaPipes.SelectCommand.CommandText = "SELECT KeyOrder, NomOD, trueOD FROM PipeSize"
        If oledbConnPipes.State = ConnectionState.Closed Then oledbConnPipes.Open()
        OleDbDaPipes.Fill(ds)
        'sort the table on the KeyOrder field - order of the sizes in the combo
        dv.Table = ds.Tables(0)
        dv.Sort = "KeyOrder ASC"

        'Clear the OD combo so the sizes are not added twice
        cboPipeOD.Items.Clear()

        'Loop over the records in the data view
        For iCount = 0 To dv.Count - 1
            cboPipeOD.Items.Add(dv.Item(iCount)("NomOD"))
        Next

        'Set the nominal OD to the first in the dataview table
        cboPipeOD.Text = CStr(dv.Item(0)("NomOD"))

        'Clear the dataset and dataview
        ds.Tables.Clear()
        ' The view still points at the detached table, so its rows are emptied here. The second
        ' Fill then creates a fresh Tables(0) in the same DataSet.
        dv.Table.Clear()
        oledbConnPipes.Close()

        'Set the command text to the correct line according to the selection in the combo
        OleDbDaPipes.SelectCommand.CommandText = "SELECT pipeschedule.* FROM pipeschedule WHERE nominalod = ?"
        ' OLE DB binds "?" parameters by position, so any parameter left from an earlier query
        ' would be bound in place of the nominal OD.
        OleDbDaPipes.SelectCommand.Parameters.Clear()
        OleDbDaPipes.SelectCommand.Parameters.AddWithValue("nominalod", cboPipeOD.Text)

        'Open the connection
        oledbConnPipes.Open()

        OleDbDaPipes.Fill(ds)
        ' The parameter is cleared after the fill, so the next query on the shared adapter starts
        ' with none.
        OleDbDaPipes.SelectCommand.Parameters.Clear()

        'Populate the Schedule combo
        dv.Table = ds.Tables(0)
        ' Schedules are listed thinnest wall first. The default schedule and inside diameter come
        ' from that row.
        dv.Sort = "wallthickness ASC"

        iCount = dv.Count()

        'Clear the schedule combo
        cboPipeSchedule.Items.Clear()

        For iCount = 0 To dv.Count - 1
            ' Each row adds one schedule, so a nominal OD with no schedule rows leaves the combo
            ' empty and Items(0) below throws.
            cboPipeSchedule.Items.Add(dv.Item(iCount)("Schedule"))
        Next

        'Set the text on the schedule combo
        cboPipeSchedule.Text = CStr(cboPipeSchedule.Items.Item(0))


        'Set the inside diameter text box to the first field in the dataview
        txtInsideDiameter.Text = CStr(dv.Item(0)("Diameter"))



        SetupPipeUnitsCombos()

        'cleanup
        ds.Dispose()
        dv.Dispose()
        oledbConnPipes.Close()

    End Sub

    Private Sub PopulateDIN_Information()
        '   Setup the Schedule Combo with the correct info
        Dim ds As DataSet
        Dim dv As New DataView    'View to easily handle sorting the records by KeyOrder
        Dim iCount As Integer
        ds = New DataSet()

        'First get all the nominal od pipe sizes
        OleDbDaPipes.SelectCommand.CommandText = "SELECT pipesdin.* FROM pipesdin" 'opens in Schedule by DN order
        'If State is closed it needs to be opened else close it and open it again
        If oledbConnPipes.State = ConnectionState.Closed Then
            oledbConnPipes.Open()
        Else
            oledbConnPipes.Close()
            oledbConnPipes.Open()
        End If

        OleDbDaPipes.Fill(ds)
        'sort the table on the KeyOrder field - not necessary for DIN but will keep as consistent as possible
        dv.Table = ds.Tables(0)
        dv.Sort = "keyorder ASC"

        'Store the number of records in the data view and use to loop
        iCount = dv.Count()
        'Clear cboDIN_Number each time a new pipe is selected, prevents duplicate entries
        cboDIN_Number.Items.Clear()

        For iCount = 0 To dv.Count - 1
            cboDIN_Number.Items.Add(dv.Item(iCount)("DN"))
        Next

        ' An empty pipesdin table makes dv.Item(0) throw here.
        cboDIN_Number.Text = CStr(dv.Item(0)("DN"))
        txtInsideDiameter.Text = CStr(dv.Item(0)("InsideDia"))
        SetupPipeUnitsCombos()
        ' This is set after SetupPipeUnitsCombos refills the unit combo, so "mm" is applied to the
        ' new item list.
        cboPipeUnit.Text = "mm"

        'cleanup
        ds.Dispose()
        dv.Dispose()
        oledbConnPipes.Close()

    End Sub
End Class
