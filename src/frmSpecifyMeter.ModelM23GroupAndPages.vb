Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Public Class frmSpecifyMeter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Designer code, continued from InitializeComponent: the rest of gbModelM23, the Accessories,
    ''' Sizing, Warnings and Notes pages, the form's buttons and its status bar.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeModelM23GroupAndPages()
        ' Adding a control to gbModelM23 makes the group box its parent, so the Location of each
        ' M23 control below is measured from the box's top-left corner rather than the form's, and
        ' the box's Visible setting also governs them.
        Me.gbModelM23.Controls.Add(Me.txtM23ProcessFluid)
        Me.gbModelM23.Controls.Add(Me.cboM23ProcessFluid)
        Me.gbModelM23.Controls.Add(Me.lblM23ProcessFluid)
        Me.gbModelM23.Controls.Add(Me.txtM23ParentModelNumber)
        Me.gbModelM23.Controls.Add(Me.cboM23ParentModelNumber)
        Me.gbModelM23.Controls.Add(Me.lblM23ParentModelNumber)
        Me.gbModelM23.Controls.Add(Me.lblM23TagNumber)
        Me.gbModelM23.Controls.Add(Me.txtM23TagNumber)
        ' The group box's own Location is measured within whatever container holds it, not within
        ' the box itself.
        Me.gbModelM23.Location = New System.Drawing.Point(216, 16)
        Me.gbModelM23.Name = "gbModelM23"
        Me.gbModelM23.Size = New System.Drawing.Size(320, 288)
        Me.gbModelM23.TabIndex = 3
        Me.gbModelM23.TabStop = False
        Me.gbModelM23.Text = "Lansato Model 241"
        ' The box is created hidden, and nothing in this method sets Visible back to True, so it
        ' appears on screen only when other code shows it.
        Me.gbModelM23.Visible = False
        '
        'txtM23ParentModelNumber
        '
        Me.txtM23ParentModelNumber.Location = New System.Drawing.Point(136, 40)
        ' Each M23 field row uses three columns. A label at x=8 that is 120 wide ends at x=128.
        ' Next comes a 48-wide text box at x=136. Last is a 288-wide combo box at x=192, which
        ' ends at x=480.
        Me.txtM23ParentModelNumber.Name = "txtM23ParentModelNumber"
        ' With ReadOnly set the user cannot type here, so the text only comes from code; the box
        ' can still receive focus and its text can still be selected and copied.
        Me.txtM23ParentModelNumber.ReadOnly = True
        Me.txtM23ParentModelNumber.Size = New System.Drawing.Size(48, 20)
        ' Text boxes and labels take TabIndex values from 12 upward, above every combo box, so
        ' within the same container Tab reaches them only after the selections.
        Me.txtM23ParentModelNumber.TabIndex = 12
        Me.txtM23ParentModelNumber.Text = ""
        '
        'cboM23ParentModelNumber
        '
        Me.cboM23ParentModelNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' DropDownList lets the user pick only from the combo's items and never type free text, so
        ' SelectedIndex is either a loaded item or -1 when nothing is chosen.
        Me.cboM23ParentModelNumber.Location = New System.Drawing.Point(192, 40)
        Me.cboM23ParentModelNumber.Name = "cboM23ParentModelNumber"
        Me.cboM23ParentModelNumber.Size = New System.Drawing.Size(288, 21)
        ' Among controls sharing a parent, Tab visits lower TabIndex first. The combo boxes run
        ' from 1 here to 10 for the process connection in top-to-bottom order, directly after the
        ' tag number box at 0.
        Me.cboM23ParentModelNumber.TabIndex = 1
        '
        'lblM23ParentModelNumber
        '
        Me.lblM23ParentModelNumber.Location = New System.Drawing.Point(8, 40)
        Me.lblM23ParentModelNumber.Name = "lblM23ParentModelNumber"
        Me.lblM23ParentModelNumber.Size = New System.Drawing.Size(120, 16)
        ' A Label cannot take focus, so Tab passes over it even though it has a TabIndex.
        Me.lblM23ParentModelNumber.TabIndex = 13
        Me.lblM23ParentModelNumber.Text = "Parent Model Number:"
        ' TopRight pushes the caption against the label's right edge at x=128. Each caption
        ' therefore ends 8 pixels before its text box at x=136, whatever its length.
        Me.lblM23ParentModelNumber.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtM23ProcessFluid
        '
        Me.txtM23ProcessFluid.Location = New System.Drawing.Point(136, 64)
        Me.txtM23ProcessFluid.Name = "txtM23ProcessFluid"
        Me.txtM23ProcessFluid.ReadOnly = True
        Me.txtM23ProcessFluid.Size = New System.Drawing.Size(48, 20)
        ' Rows step down by 24 pixels: parent model number at 40, process fluid at 64, probe
        ' length at 88.
        Me.txtM23ProcessFluid.TabIndex = 14
        Me.txtM23ProcessFluid.Text = ""
        '
        'cboM23ProcessFluid
        '
        Me.cboM23ProcessFluid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboM23ProcessFluid.Location = New System.Drawing.Point(192, 64)
        Me.cboM23ProcessFluid.Name = "cboM23ProcessFluid"
        Me.cboM23ProcessFluid.Size = New System.Drawing.Size(288, 21)
        Me.cboM23ProcessFluid.TabIndex = 2
        '
        'lblM23ProcessFluid
        '
        Me.lblM23ProcessFluid.Location = New System.Drawing.Point(8, 64)
        Me.lblM23ProcessFluid.Name = "lblM23ProcessFluid"
        Me.lblM23ProcessFluid.Size = New System.Drawing.Size(120, 16)
        Me.lblM23ProcessFluid.TabIndex = 15
        Me.lblM23ProcessFluid.Text = "Process Fluid:"
        Me.lblM23ProcessFluid.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtM23ProbeLength
        '
        Me.txtM23ProbeLength.Location = New System.Drawing.Point(136, 88)
        ' The row for field n sits at y = 40 + 24 × (n − 1), so the tenth row, process connection,
        ' lands at 40 + 24 × 9 = 256. Inserting a row means shifting every later row by 24.
        Me.txtM23ProbeLength.Name = "txtM23ProbeLength"
        Me.txtM23ProbeLength.ReadOnly = True
        Me.txtM23ProbeLength.Size = New System.Drawing.Size(48, 20)
        Me.txtM23ProbeLength.TabIndex = 16
        Me.txtM23ProbeLength.Text = ""
        '
        'cboM23ProbeLength
        '
        Me.cboM23ProbeLength.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboM23ProbeLength.Location = New System.Drawing.Point(192, 88)
        Me.cboM23ProbeLength.Name = "cboM23ProbeLength"
        Me.cboM23ProbeLength.Size = New System.Drawing.Size(288, 21)
        ' Probe length is the third choice in Tab order, matching its third row on screen.
        Me.cboM23ProbeLength.TabIndex = 3
        '
        'lblM23ProbeLength
        '
        Me.lblM23ProbeLength.Location = New System.Drawing.Point(8, 88)
        Me.lblM23ProbeLength.Name = "lblM23ProbeLength"
        Me.lblM23ProbeLength.Size = New System.Drawing.Size(120, 16)
        Me.lblM23ProbeLength.TabIndex = 17
        Me.lblM23ProbeLength.Text = "Probe Length:"
        Me.lblM23ProbeLength.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtM23ElectronicsMounting
        '
        Me.txtM23ElectronicsMounting.Location = New System.Drawing.Point(136, 112)
        ' ReadOnly is not set on this text box, so it keeps the default and accepts typing, unlike
        ' the other M23 code boxes around it.
        Me.txtM23ElectronicsMounting.Name = "txtM23ElectronicsMounting"
        Me.txtM23ElectronicsMounting.Size = New System.Drawing.Size(48, 20)
        Me.txtM23ElectronicsMounting.TabIndex = 18
        Me.txtM23ElectronicsMounting.Text = ""
        '
        'cboM23ElectronicsMounting
        '
        Me.cboM23ElectronicsMounting.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboM23ElectronicsMounting.Location = New System.Drawing.Point(192, 112)
        Me.cboM23ElectronicsMounting.Name = "cboM23ElectronicsMounting"
        Me.cboM23ElectronicsMounting.Size = New System.Drawing.Size(288, 21)
        ' Electronics mounting sits fourth both on screen (y=112) and in Tab order.
        Me.cboM23ElectronicsMounting.TabIndex = 4
        '
        'lblM23ElectronicsMounting
        '
        Me.lblM23ElectronicsMounting.Location = New System.Drawing.Point(8, 112)
        Me.lblM23ElectronicsMounting.Name = "lblM23ElectronicsMounting"
        Me.lblM23ElectronicsMounting.Size = New System.Drawing.Size(120, 16)
        Me.lblM23ElectronicsMounting.TabIndex = 19
        Me.lblM23ElectronicsMounting.Text = "Electronics Mounting:"
        Me.lblM23ElectronicsMounting.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtM23DisplayOption
        '
        Me.txtM23DisplayOption.Location = New System.Drawing.Point(136, 136)
        Me.txtM23DisplayOption.Name = "txtM23DisplayOption"
        Me.txtM23DisplayOption.ReadOnly = True
        Me.txtM23DisplayOption.Size = New System.Drawing.Size(48, 20)
        Me.txtM23DisplayOption.TabIndex = 20
        Me.txtM23DisplayOption.Text = ""
        '
        'cboM23DisplayOption
        '
        Me.cboM23DisplayOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' Display option is the fifth row, at y = 40 + 24 × 4 = 136.
        Me.cboM23DisplayOption.Location = New System.Drawing.Point(192, 136)
        Me.cboM23DisplayOption.Name = "cboM23DisplayOption"
        Me.cboM23DisplayOption.Size = New System.Drawing.Size(288, 21)
        Me.cboM23DisplayOption.TabIndex = 5
        '
        'lblM23DisplayOption
        '
        Me.lblM23DisplayOption.Location = New System.Drawing.Point(8, 136)
        Me.lblM23DisplayOption.Name = "lblM23DisplayOption"
        Me.lblM23DisplayOption.Size = New System.Drawing.Size(120, 16)
        Me.lblM23DisplayOption.TabIndex = 21
        Me.lblM23DisplayOption.Text = "Display Option:"
        Me.lblM23DisplayOption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtM23InputPower
        '
        Me.txtM23InputPower.Location = New System.Drawing.Point(136, 160)
        Me.txtM23InputPower.Name = "txtM23InputPower"
        Me.txtM23InputPower.ReadOnly = True
        Me.txtM23InputPower.Size = New System.Drawing.Size(48, 20)
        Me.txtM23InputPower.TabIndex = 22
        Me.txtM23InputPower.Text = ""
        '
        'cboM23InputPower
        '
        Me.cboM23InputPower.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboM23InputPower.Location = New System.Drawing.Point(192, 160)
        Me.cboM23InputPower.Name = "cboM23InputPower"
        Me.cboM23InputPower.Size = New System.Drawing.Size(288, 21)
        ' Input power is row six, at y=160, with TabIndex 6.
        Me.cboM23InputPower.TabIndex = 6
        '
        'lblM23InputPower
        '
        Me.lblM23InputPower.Location = New System.Drawing.Point(8, 160)
        Me.lblM23InputPower.Name = "lblM23InputPower"
        Me.lblM23InputPower.Size = New System.Drawing.Size(120, 16)
        Me.lblM23InputPower.TabIndex = 23
        Me.lblM23InputPower.Text = "Input Power:"
        Me.lblM23InputPower.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtM23OutputSignal
        '
        Me.txtM23OutputSignal.Location = New System.Drawing.Point(136, 184)
        Me.txtM23OutputSignal.Name = "txtM23OutputSignal"
        Me.txtM23OutputSignal.ReadOnly = True
        Me.txtM23OutputSignal.Size = New System.Drawing.Size(48, 20)
        Me.txtM23OutputSignal.TabIndex = 24
        Me.txtM23OutputSignal.Text = ""
        '
        'cboM23OutputSignal
        '
        Me.cboM23OutputSignal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' The open list is 350 pixels wide, 62 more than the closed box's 288, so long
        ' output-signal entries get extra room without widening the row.
        Me.cboM23OutputSignal.DropDownWidth = 350
        Me.cboM23OutputSignal.Location = New System.Drawing.Point(192, 184)
        Me.cboM23OutputSignal.Name = "cboM23OutputSignal"
        Me.cboM23OutputSignal.Size = New System.Drawing.Size(288, 21)
        ' Output signal stays seventh in Tab order even with its wider drop-down.
        Me.cboM23OutputSignal.TabIndex = 7
        '
        'lblM23OutputSignal
        '
        Me.lblM23OutputSignal.Location = New System.Drawing.Point(8, 184)
        Me.lblM23OutputSignal.Name = "lblM23OutputSignal"
        Me.lblM23OutputSignal.Size = New System.Drawing.Size(120, 16)
        Me.lblM23OutputSignal.TabIndex = 25
        Me.lblM23OutputSignal.Text = "Output Signal:"
        Me.lblM23OutputSignal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtM23ProcessTemperature
        '
        Me.txtM23ProcessTemperature.Location = New System.Drawing.Point(136, 208)
        Me.txtM23ProcessTemperature.Name = "txtM23ProcessTemperature"
        Me.txtM23ProcessTemperature.ReadOnly = True
        Me.txtM23ProcessTemperature.Size = New System.Drawing.Size(48, 20)
        Me.txtM23ProcessTemperature.TabIndex = 26
        Me.txtM23ProcessTemperature.Text = ""
        '
        'cboM23ProcessTemperature
        '
        Me.cboM23ProcessTemperature.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboM23ProcessTemperature.Location = New System.Drawing.Point(192, 208)
        Me.cboM23ProcessTemperature.Name = "cboM23ProcessTemperature"
        Me.cboM23ProcessTemperature.Size = New System.Drawing.Size(288, 21)
        ' Process temperature is row eight, at y = 40 + 24 × 7 = 208.
        Me.cboM23ProcessTemperature.TabIndex = 8
        '
        'lblM23ProcessTemperature
        '
        Me.lblM23ProcessTemperature.Location = New System.Drawing.Point(8, 208)
        Me.lblM23ProcessTemperature.Name = "lblM23ProcessTemperature"
        Me.lblM23ProcessTemperature.Size = New System.Drawing.Size(120, 16)
        Me.lblM23ProcessTemperature.TabIndex = 27
        Me.lblM23ProcessTemperature.Text = "Process Temperature:"
        Me.lblM23ProcessTemperature.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtM23PressureTransducer
        '
        Me.txtM23PressureTransducer.Location = New System.Drawing.Point(136, 232)
        Me.txtM23PressureTransducer.Name = "txtM23PressureTransducer"
        Me.txtM23PressureTransducer.ReadOnly = True
        Me.txtM23PressureTransducer.Size = New System.Drawing.Size(48, 20)
        Me.txtM23PressureTransducer.TabIndex = 28
        Me.txtM23PressureTransducer.Text = ""
        '
        'cboM23PressureTransducer
        '
        Me.cboM23PressureTransducer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboM23PressureTransducer.Location = New System.Drawing.Point(192, 232)
        Me.cboM23PressureTransducer.Name = "cboM23PressureTransducer"
        Me.cboM23PressureTransducer.Size = New System.Drawing.Size(288, 21)
        ' Pressure transducer is row nine, at y=232, and takes TabIndex 9.
        Me.cboM23PressureTransducer.TabIndex = 9
        '
        'lblM23PressureTransducer
        '
        Me.lblM23PressureTransducer.Location = New System.Drawing.Point(8, 232)
        Me.lblM23PressureTransducer.Name = "lblM23PressureTransducer"
        Me.lblM23PressureTransducer.Size = New System.Drawing.Size(120, 16)
        Me.lblM23PressureTransducer.TabIndex = 29
        Me.lblM23PressureTransducer.Text = "Pressure Transducer:"
        Me.lblM23PressureTransducer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtM23ProcessConnection
        '
        Me.txtM23ProcessConnection.Location = New System.Drawing.Point(136, 256)
        Me.txtM23ProcessConnection.Name = "txtM23ProcessConnection"
        Me.txtM23ProcessConnection.ReadOnly = True
        Me.txtM23ProcessConnection.Size = New System.Drawing.Size(48, 20)
        Me.txtM23ProcessConnection.TabIndex = 30
        Me.txtM23ProcessConnection.Text = ""
        '
        'cboM23ProcessConnection
        '
        Me.cboM23ProcessConnection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboM23ProcessConnection.Location = New System.Drawing.Point(192, 256)
        Me.cboM23ProcessConnection.Name = "cboM23ProcessConnection"
        Me.cboM23ProcessConnection.Size = New System.Drawing.Size(288, 21)
        ' TabIndex 10 is the last of the combo boxes, so Tab leaves the selections after the
        ' process connection.
        Me.cboM23ProcessConnection.TabIndex = 10
        '
        'lblM23ProcessConnection
        '
        Me.lblM23ProcessConnection.Location = New System.Drawing.Point(8, 256)
        Me.lblM23ProcessConnection.Name = "lblM23ProcessConnection"
        Me.lblM23ProcessConnection.Size = New System.Drawing.Size(120, 16)
        Me.lblM23ProcessConnection.TabIndex = 31
        Me.lblM23ProcessConnection.Text = "Process Connection:"
        Me.lblM23ProcessConnection.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblM23TagNumber
        '
        Me.lblM23TagNumber.Location = New System.Drawing.Point(24, 16)
        ' The tag number row sits above the field rows at y=16. Its label starts at x=24 and is
        ' 104 wide, so it ends at x=128, the same edge as the 120-wide labels starting at x=8.
        Me.lblM23TagNumber.Name = "lblM23TagNumber"
        Me.lblM23TagNumber.Size = New System.Drawing.Size(104, 16)
        Me.lblM23TagNumber.TabIndex = 32
        Me.lblM23TagNumber.Text = "Tag Number:"
        Me.lblM23TagNumber.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtM23TagNumber
        '
        Me.txtM23TagNumber.Location = New System.Drawing.Point(136, 16)
        Me.txtM23TagNumber.Name = "txtM23TagNumber"
        ' At x=136 and 344 wide, the tag number box ends at x=480, the same right edge as the
        ' combo boxes (192 + 288). It is left editable for free text.
        Me.txtM23TagNumber.Size = New System.Drawing.Size(344, 20)
        ' TabIndex 0 makes the tag number the first field Tab reaches in its container.
        Me.txtM23TagNumber.TabIndex = 0
        Me.txtM23TagNumber.Text = ""
        '
        'tpAccessories
        '
        Me.tpAccessories.Controls.Add(Me.btnRemoveAll)
        Me.tpAccessories.Controls.Add(Me.btnRemoveItem)
        Me.tpAccessories.Controls.Add(Me.Label1)
        Me.tpAccessories.Controls.Add(Me.btnDecrement)
        Me.tpAccessories.Controls.Add(Me.btnIncrement)
        Me.tpAccessories.Controls.Add(Me.btnAdd)
        Me.tpAccessories.Controls.Add(Me.GroupBox4)
        Me.tpAccessories.Controls.Add(Me.GroupBox3)
        ' Every tab page here uses the same Location (4, 23) and Size 512 × 325, so the pages line
        ' up inside the tab control.
        Me.tpAccessories.Location = New System.Drawing.Point(4, 23)
        Me.tpAccessories.Name = "tpAccessories"
        Me.tpAccessories.Size = New System.Drawing.Size(512, 325)
        ' Page TabIndex values run 1 for Accessories, 2 for Sizing, 3 for Warnings and 4 for
        ' Notes.
        Me.tpAccessories.TabIndex = 1
        Me.tpAccessories.Text = "Accessories"
        '
        'btnRemoveAll
        '
        Me.btnRemoveAll.Location = New System.Drawing.Point(416, 148)
        Me.btnRemoveAll.Name = "btnRemoveAll"
        Me.btnRemoveAll.Size = New System.Drawing.Size(80, 24)
        ' Remove All (x=416) and Remove (x=328) are both 80 wide with an 8-pixel gap, so Remove
        ' All ends at x=496, matching the group boxes' right edge at 8 + 496 = 504 minus their
        ' 8-pixel padding.
        Me.btnRemoveAll.TabIndex = 7
        Me.btnRemoveAll.Text = "Remove All"
        '
        'btnRemoveItem
        '
        Me.btnRemoveItem.Location = New System.Drawing.Point(328, 148)
        Me.btnRemoveItem.Name = "btnRemoveItem"
        Me.btnRemoveItem.Size = New System.Drawing.Size(80, 24)
        Me.btnRemoveItem.TabIndex = 6
        Me.btnRemoveItem.Text = "Remove"
        '
        'Label1
        '
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        ' The Quantity caption sits between the buttons. "+" spans x=120 to 152 and "−" spans
        ' x=224 to 256, and TopCenter centres the text in the 160–216 span.
        Me.Label1.Location = New System.Drawing.Point(160, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        ' Label1's TabIndex 3 is skipped by Tab, so focus goes from Add at 2 straight to "+" at 4.
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Quantity"
        '
        'btnDecrement
        '
        Me.btnDecrement.Location = New System.Drawing.Point(224, 148)
        Me.btnDecrement.Name = "btnDecrement"
        Me.btnDecrement.Size = New System.Drawing.Size(32, 24)
        ' Both quantity buttons are 32 × 24, the same height as the 80-wide action buttons, so the
        ' row shares one baseline at y=148.
        Me.btnDecrement.TabIndex = 5
        Me.btnDecrement.Text = "-"
        '
        'btnIncrement
        '
        Me.btnIncrement.Location = New System.Drawing.Point(120, 148)
        Me.btnIncrement.Name = "btnIncrement"
        Me.btnIncrement.Size = New System.Drawing.Size(32, 24)
        Me.btnIncrement.TabIndex = 4
        Me.btnIncrement.Text = "+"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(16, 148)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(80, 24)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "Add"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.dgSelectedAccessories)
        ' The Selected Accessories box is placed below the button row, at y=180, and reaches
        ' y=316, inside the page's 325-pixel height.
        Me.GroupBox4.Location = New System.Drawing.Point(8, 180)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(496, 136)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Selected Accessories"
        '
        'dgSelectedAccessories
        '
        Me.dgSelectedAccessories.CaptionVisible = False
        Me.dgSelectedAccessories.DataMember = ""
        Me.dgSelectedAccessories.HeaderForeColor = System.Drawing.SystemColors.ControlText
        ' ReadOnly on the grid, and again on its table style, blocks cell editing, so changes to
        ' the selected list can only happen through code.
        Me.dgSelectedAccessories.ReadOnly = True
        Me.dgSelectedAccessories.Location = New System.Drawing.Point(8, 16)
        Me.dgSelectedAccessories.Name = "dgSelectedAccessories"
        Me.dgSelectedAccessories.Size = New System.Drawing.Size(480, 112)
        Me.dgSelectedAccessories.TabIndex = 0
        ' A DataGrid uses a table style only when the style's MappingName matches the name of the
        ' bound table or list; otherwise it falls back to default columns for every field.
        Me.dgSelectedAccessories.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.dgSelectedAccessories
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn1, Me.DataGridTextBoxColumn2, Me.DataGridTextBoxColumn3})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        ' Because the style maps to "Accessories", the source bound to dgSelectedAccessories must
        ' be named Accessories for the Qty, Order Code and Description layout below to take
        ' effect.
        Me.DataGridTableStyle1.MappingName = "Accessories"
        Me.DataGridTableStyle1.ReadOnly = True
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Format = ""
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "Qty"
        ' A column style is shown only if its MappingName matches a column in the bound table, so
        ' the source needs a column named exactly Qty.
        Me.DataGridTextBoxColumn1.MappingName = "Qty"
        Me.DataGridTextBoxColumn1.Width = 40
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Format = ""
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "Order Code"
        Me.DataGridTextBoxColumn2.MappingName = "OrderCode"
        ' Selected grid widths add up to 40 + 90 + 300 = 430 pixels, leaving 50 of the grid's 480
        ' for the row header and borders.
        Me.DataGridTextBoxColumn2.Width = 90
        '
        'DataGridTextBoxColumn3
        '
        Me.DataGridTextBoxColumn3.Format = ""
        Me.DataGridTextBoxColumn3.FormatInfo = Nothing
        Me.DataGridTextBoxColumn3.HeaderText = "Description"
        Me.DataGridTextBoxColumn3.MappingName = "Description"
        ' Changing any of these widths alters that total, and a wider sum produces a horizontal
        ' scroll bar in the 480-pixel grid.
        Me.DataGridTextBoxColumn3.Width = 300
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dgAvailableAccessories)
        ' The Available Accessories box fills the top slot, from y=8 to 144, above the button row.
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(496, 136)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Available Accessories"
        '
        'dgAvailableAccessories
        '
        Me.dgAvailableAccessories.CaptionVisible = False
        Me.dgAvailableAccessories.DataMember = ""
        Me.dgAvailableAccessories.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgAvailableAccessories.ReadOnly = True
        Me.dgAvailableAccessories.Location = New System.Drawing.Point(8, 16)
        Me.dgAvailableAccessories.Name = "dgAvailableAccessories"
        Me.dgAvailableAccessories.Size = New System.Drawing.Size(480, 112)
        Me.dgAvailableAccessories.TabIndex = 0
        ' This grid gets its own table style object, because a DataGridTableStyle holds a
        ' reference to a single grid through its DataGrid property.
        Me.dgAvailableAccessories.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle2})
        '
        'DataGridTableStyle2
        '
        Me.DataGridTableStyle2.DataGrid = Me.dgAvailableAccessories
        ' The available grid has no Qty column, only order code and description.
        Me.DataGridTableStyle2.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn4, Me.DataGridTextBoxColumn5})
        Me.DataGridTableStyle2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        ' This style also maps to "Accessories", so both grids expect a table with that name, each
        ' with its own column set.
        Me.DataGridTableStyle2.MappingName = "Accessories"
        Me.DataGridTableStyle2.ReadOnly = True
        '
        'DataGridTextBoxColumn4
        '
        Me.DataGridTextBoxColumn4.Format = ""
        Me.DataGridTextBoxColumn4.FormatInfo = Nothing
        Me.DataGridTextBoxColumn4.HeaderText = "Order Code"
        Me.DataGridTextBoxColumn4.MappingName = "OrderCode"
        Me.DataGridTextBoxColumn4.Width = 90
        '
        'DataGridTextBoxColumn5
        '
        Me.DataGridTextBoxColumn5.Format = ""
        Me.DataGridTextBoxColumn5.FormatInfo = Nothing
        Me.DataGridTextBoxColumn5.HeaderText = "Description"
        Me.DataGridTextBoxColumn5.MappingName = "Description"
        ' Description is widened to 340 to make up for the missing 40-pixel Qty column, so the
        ' total is 90 + 340 = 430, the same as the selected grid.
        Me.DataGridTextBoxColumn5.Width = 340
        '
        'tpSizing
        '
        Me.tpSizing.Controls.Add(Me.fgMeterSizing)
        Me.tpSizing.Location = New System.Drawing.Point(4, 23)
        Me.tpSizing.Name = "tpSizing"
        Me.tpSizing.Size = New System.Drawing.Size(512, 325)
        Me.tpSizing.TabIndex = 2
        Me.tpSizing.Text = "Sizing"
        '
        'fgMeterSizing
        '
        Me.fgMeterSizing.Location = New System.Drawing.Point(8, 8)
        Me.fgMeterSizing.Name = "fgMeterSizing"
        ' At (8, 8) with size 496 × 308, the sizing control ends at (504, 316), leaving an 8-pixel
        ' margin inside the 512 × 325 page. The warnings and notes pages reuse the same frame.
        Me.fgMeterSizing.Size = New System.Drawing.Size(496, 308)
        Me.fgMeterSizing.TabIndex = 0
        '
        'tbWarnings
        '
        Me.tbWarnings.Controls.Add(Me.txtSpecifiedMeterWarnings)
        Me.tbWarnings.Location = New System.Drawing.Point(4, 23)
        Me.tbWarnings.Name = "tbWarnings"
        Me.tbWarnings.Size = New System.Drawing.Size(512, 325)
        Me.tbWarnings.TabIndex = 3
        Me.tbWarnings.Text = "Warnings"
        '
        'txtSpecifiedMeterWarnings
        '
        Me.txtSpecifiedMeterWarnings.Multiline = True
        Me.txtSpecifiedMeterWarnings.ReadOnly = True
        ' Only a vertical scroll bar is requested; with the default word wrapping, long warning
        ' lines wrap instead of needing horizontal scrolling.
        Me.txtSpecifiedMeterWarnings.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSpecifiedMeterWarnings.Location = New System.Drawing.Point(8, 8)
        Me.txtSpecifiedMeterWarnings.Name = "txtSpecifiedMeterWarnings"
        Me.txtSpecifiedMeterWarnings.Size = New System.Drawing.Size(496, 308)
        Me.txtSpecifiedMeterWarnings.TabIndex = 0
        Me.txtSpecifiedMeterWarnings.Text = ""
        '
        'tbNotes
        '
        Me.tbNotes.Controls.Add(Me.Label2)
        Me.tbNotes.Controls.Add(Me.gbNotes)
        Me.tbNotes.Controls.Add(Me.txtSerialNumber)
        Me.tbNotes.Location = New System.Drawing.Point(4, 23)
        Me.tbNotes.Name = "tbNotes"
        Me.tbNotes.Size = New System.Drawing.Size(512, 325)
        Me.tbNotes.TabIndex = 4
        Me.tbNotes.Text = "Notes"
        '
        'Label2
        '
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        ' The caption is placed at y=12 while the serial number box is at y=8, a 4-pixel offset
        ' that sets the label's text level with the text inside the taller box.
        Me.Label2.Location = New System.Drawing.Point(8, 12)
        Me.Label2.Name = "Label2"
        ' Label2 ends at 8 + 88 = 96, 8 pixels before the serial number box at x=104, the same
        ' label-to-box gap used in the M23 rows.
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Serial Number:"
        '
        'gbNotes
        '
        Me.gbNotes.Controls.Add(Me.txtSpecialNotes)
        ' The notes group box starts at y=40, clear of the 20-pixel serial number row at y=8, and
        ' reaches y=316 like the other page contents.
        Me.gbNotes.Location = New System.Drawing.Point(8, 40)
        Me.gbNotes.Name = "gbNotes"
        Me.gbNotes.Size = New System.Drawing.Size(496, 276)
        Me.gbNotes.TabIndex = 2
        Me.gbNotes.TabStop = False
        Me.gbNotes.Text = "Special Notes"
        '
        'txtSpecialNotes
        '
        Me.txtSpecialNotes.Multiline = True
        Me.txtSpecialNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSpecialNotes.Location = New System.Drawing.Point(8, 16)
        Me.txtSpecialNotes.Name = "txtSpecialNotes"
        ' 480 × 252 fits inside gbNotes' 496 × 276 with 8 pixels at each side and 16 at the top
        ' for the group box caption.
        Me.txtSpecialNotes.Size = New System.Drawing.Size(480, 252)
        Me.txtSpecialNotes.TabIndex = 0
        Me.txtSpecialNotes.Text = ""
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.Location = New System.Drawing.Point(104, 8)
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Size = New System.Drawing.Size(200, 20)
        Me.txtSerialNumber.TabIndex = 1
        Me.txtSerialNumber.Text = ""
        '
        'btnDatabaseLoad
        '
        Me.btnDatabaseLoad.Location = New System.Drawing.Point(552, 64)
        ' The four right-hand buttons stack at x=552, from y=64 to 160 in steps of 32. Each is 24
        ' tall, leaving 8-pixel gaps, and they take TabIndex 2 to 5 in the same order.
        Me.btnDatabaseLoad.Name = "btnDatabaseLoad"
        Me.btnDatabaseLoad.Size = New System.Drawing.Size(88, 24)
        Me.btnDatabaseLoad.TabIndex = 2
        Me.btnDatabaseLoad.Text = "Load"
        '
        'btnDatabaseStore
        '
        Me.btnDatabaseStore.Location = New System.Drawing.Point(552, 96)
        Me.btnDatabaseStore.Name = "btnDatabaseStore"
        Me.btnDatabaseStore.Size = New System.Drawing.Size(88, 24)
        Me.btnDatabaseStore.TabIndex = 3
        Me.btnDatabaseStore.Text = "Store"
        '
        'btnCustomer
        '
        Me.btnCustomer.Location = New System.Drawing.Point(552, 128)
        Me.btnCustomer.Name = "btnCustomer"
        Me.btnCustomer.Size = New System.Drawing.Size(88, 24)
        Me.btnCustomer.TabIndex = 4
        Me.btnCustomer.Text = "Customer..."
        '
        'btnPrintSizing
        '
        Me.btnPrintSizing.Location = New System.Drawing.Point(552, 160)
        Me.btnPrintSizing.Name = "btnPrintSizing"
        Me.btnPrintSizing.Size = New System.Drawing.Size(88, 24)
        Me.btnPrintSizing.TabIndex = 5
        Me.btnPrintSizing.Text = "Print"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(552, 368)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(88, 24)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        '
        'StatusBar1
        '
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbpWarnings, Me.sbpDate})
        ' ShowPanels must be True for the panels to be drawn; without it the status bar shows only
        ' its own Text.
        Me.StatusBar1.ShowPanels = True
        ' At y=427 and 22 tall, the status bar ends at 449. The bottom buttons end at 398 + 24 =
        ' 422, leaving 5 pixels above it.
        Me.StatusBar1.Location = New System.Drawing.Point(0, 427)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(656, 22)
        Me.StatusBar1.TabIndex = 11
        '
        'sbpWarnings
        '
        Me.sbpWarnings.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.sbpWarnings.Width = 456
        '
        'sbpDate
        '
        Me.sbpDate.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.sbpDate.Width = 184
        '
        'btnPrevious
        '
        Me.btnPrevious.Location = New System.Drawing.Point(16, 398)
        ' Previous, Next and Delete are 80 wide at x=16, 104 and 192, each 8 pixels after the
        ' last. They take TabIndex 7 to 9, after the right-hand buttons.
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(80, 24)
        Me.btnPrevious.TabIndex = 7
        Me.btnPrevious.Text = "< Previous"
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(104, 398)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(80, 24)
        Me.btnNext.TabIndex = 8
        Me.btnNext.Text = "Next >"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(192, 398)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(80, 24)
        Me.btnDelete.TabIndex = 9
        Me.btnDelete.Text = "Delete"
        '
        'cbDoNotPrintMeter
        '
        Me.cbDoNotPrintMeter.Location = New System.Drawing.Point(296, 400)
        Me.cbDoNotPrintMeter.Name = "cbDoNotPrintMeter"
        Me.cbDoNotPrintMeter.Size = New System.Drawing.Size(240, 20)
        ' TabIndex 10 puts the checkbox last before the status bar at 11.
        Me.cbDoNotPrintMeter.TabIndex = 10
        Me.cbDoNotPrintMeter.Text = "Do not print this meter"
    End Sub
End Class
