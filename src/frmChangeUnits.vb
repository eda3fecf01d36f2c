''' <summary>
''' Tools > Change Units: an engineering-units converter over the unit tables of dsgDataSetUnits.
''' A value is converted through modConversion's Convert*To routines; the application's data and
''' units are left as they are.
''' </summary>
Public Class frmChangeUnits
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each item text here is also the name of a units table in dsgDataSetUnits and a case in
    ''' btnConvert_Click, so the three must match.
    ''' </summary>
    Friend WithEvents cboQuantity As System.Windows.Forms.ComboBox
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents cboFromUnit As System.Windows.Forms.ComboBox
    Friend WithEvents cboToUnit As System.Windows.Forms.ComboBox
    Friend WithEvents txtResult As System.Windows.Forms.TextBox
    Friend WithEvents btnConvert As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboQuantity = New System.Windows.Forms.ComboBox
        Me.txtValue = New System.Windows.Forms.TextBox
        Me.cboFromUnit = New System.Windows.Forms.ComboBox
        Me.cboToUnit = New System.Windows.Forms.ComboBox
        Me.txtResult = New System.Windows.Forms.TextBox
        Me.btnConvert = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Quantity"
        '
        'cboQuantity
        '
        Me.cboQuantity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboQuantity.Items.AddRange(New Object() {"Flow", "Temperature", "Pressure", "Density", "Viscosity", "Length"})
        Me.cboQuantity.Location = New System.Drawing.Point(80, 12)
        Me.cboQuantity.Size = New System.Drawing.Size(136, 21)
        Me.cboQuantity.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Value"
        '
        'txtValue
        '
        Me.txtValue.Location = New System.Drawing.Point(80, 44)
        Me.txtValue.Size = New System.Drawing.Size(136, 20)
        Me.txtValue.TabIndex = 3
        Me.txtValue.Text = "1"
        '
        'cboFromUnit
        '
        Me.cboFromUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFromUnit.Location = New System.Drawing.Point(224, 44)
        Me.cboFromUnit.Size = New System.Drawing.Size(112, 21)
        Me.cboFromUnit.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 80)
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Result"
        '
        'txtResult
        '
        Me.txtResult.Location = New System.Drawing.Point(80, 76)
        Me.txtResult.ReadOnly = True
        Me.txtResult.Size = New System.Drawing.Size(136, 20)
        Me.txtResult.TabIndex = 6
        '
        'cboToUnit
        '
        Me.cboToUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboToUnit.Location = New System.Drawing.Point(224, 76)
        Me.cboToUnit.Size = New System.Drawing.Size(112, 21)
        Me.cboToUnit.TabIndex = 7
        '
        'btnConvert
        '
        Me.btnConvert.Location = New System.Drawing.Point(176, 112)
        Me.btnConvert.TabIndex = 8
        Me.btnConvert.Text = "Convert"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(261, 112)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "Close"
        '
        'frmChangeUnits
        '
        Me.AcceptButton = Me.btnConvert
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(344, 144)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboQuantity)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtValue)
        Me.Controls.Add(Me.cboFromUnit)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtResult)
        Me.Controls.Add(Me.cboToUnit)
        Me.Controls.Add(Me.btnConvert)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change Units"
        Me.ResumeLayout(False)

    End Sub

    Private Sub frmChangeUnits_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the index raises SelectedIndexChanged, which fills both unit lists; until then
        ' they are empty and Convert has no units to read.
        cboQuantity.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Lists the quantity's units in keyorder, as the application form does. A flow unit carries
    ''' its time base and a pressure unit its gauge or absolute mark, in the forms that
    ''' ConvertFlowRateTo and ConvertPressureTo take.
    ''' </summary>
    Private Sub cboQuantity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboQuantity.SelectedIndexChanged
        Dim dvUnits As New DataView(dsgDataSetUnits.Tables(cboQuantity.Text))
        ' The time bases are read for every quantity, but only Flow uses them.
        Dim dvTimeBase As New DataView(dsgDataSetUnits.Tables("TimeBase"))
        Dim drvUnit As DataRowView
        Dim drvTime As DataRowView
        Dim sUnit As String

        dvUnits.Sort = "keyorder ASC"
        dvTimeBase.Sort = "keyorder ASC"
        cboFromUnit.Items.Clear()
        ' For Flow each unit is listed with every time base, unit first: 2 units and 3 time bases
        ' give 6 entries, the first 3 all with the first unit.
        For Each drvUnit In dvUnits
            Select Case cboQuantity.Text
                Case "Flow"
                    For Each drvTime In dvTimeBase
                        cboFromUnit.Items.Add(drvUnit.Item("abbrv") & "/" & drvTime.Item("abbrv"))
                    Next
                Case "Pressure"
                    ' Each pressure unit is listed twice, absolute before gauge, so a table of n
                    ' rows gives 2n entries.
                    cboFromUnit.Items.Add(drvUnit.Item("abbrv") & "-A")
                    cboFromUnit.Items.Add(drvUnit.Item("abbrv") & "-G")
                Case Else
                    cboFromUnit.Items.Add(CStr(drvUnit.Item("abbrv")))
            End Select
        Next
        ' The To list copies the From list, so both offer the same entries in the same order;
        ' btnConvert_Click splits both at the "/" or "-" added here.
        cboToUnit.Items.Clear()
        For Each sUnit In cboFromUnit.Items
            cboToUnit.Items.Add(sUnit)
        Next
        ' Index 0 needs at least one row in the quantity's table.
        cboFromUnit.SelectedIndex = 0
        cboToUnit.SelectedIndex = 0
        ' A result shown in the previous quantity's units no longer fits, so it is cleared.
        txtResult.Text = ""
        dvUnits.Dispose()
        dvTimeBase.Dispose()
    End Sub

    Private Sub btnConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConvert.Click
        Dim dValue As Double
        Dim cCondition As New clsProcessCondition
        Dim cPipe As New clsPipeData
        Dim sFrom As String = cboFromUnit.Text
        Dim sTo As String = cboToUnit.Text

        ' Cleared first so that a rejected value or flow kind leaves no old result showing.
        txtResult.Text = ""
        Try
            ' CDbl reads the number in the current culture's format; an empty or non-numeric entry
            ' throws and is handled by the Catch.
            dValue = CDbl(txtValue.Text)
            txtValue.BackColor = System.Drawing.Color.White
        Catch ex As Exception
            MsgBox("Value Error", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Value Error")
            ' Yellow marks the rejected box until a later conversion reads a good value and turns
            ' it white again.
            txtValue.BackColor = System.Drawing.Color.Yellow
            Exit Sub
        End Try

        Select Case cboQuantity.Text
            Case "Flow"
                ' Between volume, mass, standard and normal flow the routine needs the fluid's
                ' densities, which only an application has.
                cCondition.FlowRateUnit = Split(sFrom, "/")(0)
                cCondition.FlowRateTime = Split(sFrom, "/")(1)
                ' Only the unit parts before the "/" are compared, so the two time bases may
                ' differ freely.
                If GetFlowRateType(cCondition.FlowRateUnit) <> GetFlowRateType(Split(sTo, "/")(0)) Then
                    MsgBox("Flow rates of different kinds (volume, mass, standard, normal) convert only with a fluid's density.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Units Error")
                    Exit Sub
                End If
                cCondition.FlowRateValue = dValue
                ' sTo is passed whole, with its unit and time base joined by "/" as listed.
                txtResult.Text = CStr(ConvertFlowRateTo(sTo, cCondition, cApplication))
            Case "Temperature"
                cCondition.TemperatureValue = dValue
                cCondition.TemperatureUnit = sFrom
                txtResult.Text = CStr(ConvertTemperatureTo(sTo, cCondition))
            Case "Pressure"
                cCondition.PressureValue = dValue
                ' Splitting at "-" separates the unit from its A or G mark; sTo keeps its mark for
                ' ConvertPressureTo.
                cCondition.PressureUnit = Split(sFrom, "-")(0)
                cCondition.PressureGuageAbsolute = Split(sFrom, "-")(1)
                txtResult.Text = CStr(ConvertPressureTo(sTo, cCondition))
            Case "Density"
                cCondition.DensityValue = dValue
                cCondition.DensityUnit = sFrom
                txtResult.Text = CStr(ConvertDensityTo(sTo, cCondition))
            Case "Viscosity"
                cCondition.ViscosityValue = dValue
                cCondition.ViscosityUnit = sFrom
                txtResult.Text = CStr(ConvertViscosityTo(sTo, cCondition))
            Case "Length"
                ' Length is converted as a pipe inside diameter, so the pipe's units carry the
                ' From unit.
                cPipe.PipeInsideDiameter = dValue
                cPipe.ApplicationPipeUnits = sFrom
                txtResult.Text = CStr(ConvertPipeID_To(sTo, cPipe))
        End Select
    End Sub

End Class
