' Checks the process-condition text boxes as they lose focus and switches the Add/Edit Fluid
' button between opening a fluid-definition dialog and restoring the application layout. Each
' Validating handler parses its box with CDbl. A parse failure, or a rule broken through
' Err.Raise, lands in the Catch, which shows a message, sets e.Cancel so focus stays put, and
' paints the box yellow. On success the box turns white and UpdateCalculatedData recalculates.
' ResetForm uses the button's caption as its mode.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class frmApplication
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Minimum flow must be above zero and not above nominal; the nominal check is skipped while
	''' the nominal box is blank. Example: min 50 and nom 40 set min to "40", show the message and
	''' keep focus, and the next validation of 40 passes.
	''' </summary>
	Private Sub txtFlowRateMin_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFlowRateMin.Validating
		Dim dNum As Double
		Try
			' dNum only forces the parse: empty or non-numeric text makes CDbl throw, which goes
			' straight to the Catch.
			dNum = CDbl(txtFlowRateMin.Text)
			If CDbl(txtFlowRateMin.Text) <= 0 Then
				' Err.Raise throws, so a zero or negative minimum is reported through the Catch
				' like unparseable text.
				Err.Raise(1001)
			ElseIf Trim(txtFlowRateNom.Text) <> "" Then
				' A non-blank but non-numeric nominal makes this CDbl throw, so the minimum box is
				' the one flagged.
				If CDbl(txtFlowRateMin.Text) > CDbl(txtFlowRateNom.Text) Then
					txtFlowRateMin.Text = txtFlowRateNom.Text
					MsgBox("Flow Rate Maximum Value Error." & vbCrLf & "Minimum Value Above Nominal Value." & vbCrLf & "Minimum Value Set to Nominal Value", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Value Error")
					' This early exit skips UpdateCalculatedData; calculations run only once the
					' value passes.
					e.Cancel = True
					txtFlowRateMin.BackColor = System.Drawing.Color.Yellow
					Exit Sub
				End If
			End If
			e.Cancel = False
			txtFlowRateMin.BackColor = System.Drawing.Color.White
			Call UpdateCalculatedData()
		Catch ex As Exception
			MsgBox("Flow Rate Minimum Value Error", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Value Error")
			e.Cancel = True
			txtFlowRateMin.BackColor = System.Drawing.Color.Yellow
		End Try
	End Sub

	''' <summary>
	''' Nominal must lie between minimum and maximum. A value below minimum is replaced by the
	''' minimum before raising, so the Catch serves both that case and unparseable input. A blank
	''' minimum makes the comparison throw, which keeps nominal invalid until minimum is filled.
	''' </summary>
	Private Sub txtFlowRateNom_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFlowRateNom.Validating
		Dim dNum As Double
		Try
			dNum = CDbl(txtFlowRateNom.Text)
			' Example: min 10 and nom 5 set nom to "10", then Err.Raise sends control to the Catch
			' message.
			If CDbl(txtFlowRateNom.Text) < CDbl(txtFlowRateMin.Text) Then
				txtFlowRateNom.Text = txtFlowRateMin.Text
				Err.Raise(1001)
			ElseIf Trim(txtFlowRateMax.Text) <> "" Then
				' The maximum check is skipped while the maximum box is blank, so nominal can be
				' entered before maximum.
				If CDbl(txtFlowRateNom.Text) > CDbl(txtFlowRateMax.Text) Then
					txtFlowRateNom.Text = txtFlowRateMax.Text
					MsgBox("Flow Rate Maximum Value Error." & vbCrLf & "Nominal Value Above Maximum Value." & vbCrLf & "Nominal Value Set to Maximum Value", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Value Error")
					e.Cancel = True
					txtFlowRateNom.BackColor = System.Drawing.Color.Yellow
					Exit Sub
				End If
			End If
			e.Cancel = False
			txtFlowRateNom.BackColor = System.Drawing.Color.White
			Call UpdateCalculatedData()
		Catch ex As Exception
			MsgBox("Flow Rate Nominal Value Error." & vbCrLf & "Nominal Flow Rate Set To Minimum Flow Rate", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Value Error")
			e.Cancel = True
			txtFlowRateNom.BackColor = System.Drawing.Color.Yellow
		End Try
	End Sub

	''' <summary>
	''' Maximum is compared with nominal with no blank check, so a blank nominal makes CDbl throw
	''' and the maximum is flagged. Example: nom 80 and max 60 set max to "80" and then report the
	''' error.
	''' </summary>
	Private Sub txtFlowRateMax_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFlowRateMax.Validating
		Dim dNum As Double
		Try
			dNum = CDbl(txtFlowRateMax.Text)
			If CDbl(txtFlowRateMax.Text) < CDbl(txtFlowRateNom.Text) Then
				txtFlowRateMax.Text = txtFlowRateNom.Text
				Err.Raise(1001)
			End If
			e.Cancel = False
			txtFlowRateMax.BackColor = System.Drawing.Color.White
			Call UpdateCalculatedData()
		Catch ex As Exception
			MsgBox("Flow Rate Maximum Value Error", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Value Error")
			e.Cancel = True
			txtFlowRateMax.BackColor = System.Drawing.Color.Yellow
		End Try
	End Sub

	''' <summary>
	''' Temperature and pressure handlers check only that the text parses; they apply no sign or
	''' min/nom/max ordering rule.
	''' </summary>
	Private Sub txtTemperatureMin_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTemperatureMin.Validating
		Dim dNum As Double
		Try
			dNum = CDbl(txtTemperatureMin.Text)
			e.Cancel = False
			txtTemperatureMin.BackColor = System.Drawing.Color.White
			Call UpdateCalculatedData()
		Catch ex As Exception
			MsgBox("Temperature Minimum Value Error", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Value Error")
			e.Cancel = True
			txtTemperatureMin.BackColor = System.Drawing.Color.Yellow
		End Try
	End Sub

	Private Sub txtTemperatureNom_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTemperatureNom.Validating
		Dim dNum As Double
		Try
			dNum = CDbl(txtTemperatureNom.Text)
			e.Cancel = False
			txtTemperatureNom.BackColor = System.Drawing.Color.White
			Call UpdateCalculatedData()
		Catch ex As Exception
			MsgBox("Temperature Nominal Value Error", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Value Error")
			e.Cancel = True
			txtTemperatureNom.BackColor = System.Drawing.Color.Yellow
		End Try
	End Sub

	Private Sub txtTemperatureMax_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTemperatureMax.Validating
		Dim dNum As Double
		Try
			dNum = CDbl(txtTemperatureMax.Text)
			e.Cancel = False
			txtTemperatureMax.BackColor = System.Drawing.Color.White
			Call UpdateCalculatedData()
		Catch ex As Exception
			MsgBox("Temperature Maximum Value Error", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Value Error")
			e.Cancel = True
			txtTemperatureMax.BackColor = System.Drawing.Color.Yellow
		End Try
	End Sub

	Private Sub txtPressureMin_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPressureMin.Validating
		Dim dNum As Double
		Try
			dNum = CDbl(txtPressureMin.Text)
			e.Cancel = False
			txtPressureMin.BackColor = System.Drawing.Color.White
			Call UpdateCalculatedData()
		Catch ex As Exception
			MsgBox("Pressure Minimum Value Error", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Value Error")
			e.Cancel = True
			txtPressureMin.BackColor = System.Drawing.Color.Yellow
		End Try
	End Sub

	Private Sub txtPressureNom_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPressureNom.Validating
		Dim dNum As Double
		Try
			dNum = CDbl(txtPressureNom.Text)
			e.Cancel = False
			txtPressureNom.BackColor = System.Drawing.Color.White
			Call UpdateCalculatedData()
		Catch ex As Exception
			MsgBox("Pressure Nominal Value Error", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Value Error")
			e.Cancel = True
			txtPressureNom.BackColor = System.Drawing.Color.Yellow
		End Try
	End Sub

	Private Sub txtPressureMax_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPressureMax.Validating
		Dim dNum As Double
		Try
			dNum = CDbl(txtPressureMax.Text)
			e.Cancel = False
			txtPressureMax.BackColor = System.Drawing.Color.White
			Call UpdateCalculatedData()
		Catch ex As Exception
			MsgBox("Pressure Maximum Value Error", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Value Error")
			e.Cancel = True
			txtPressureMax.BackColor = System.Drawing.Color.Yellow
		End Try
	End Sub

	''' <summary>
	''' The click delegates entirely to ResetForm, whose action depends on the current caption.
	''' </summary>
	Private Sub btnAddEditFluid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEditFluid.Click
		Call ResetForm()

	End Sub
	''' <summary>
	''' With the caption "Add/Edit Fluid", opens the modal editor for the selected fluid type. With
	''' "Application", it restores the caption and layout. Any other caption or fluid type does
	''' nothing.
	''' </summary>
	Private Sub ResetForm()
		Dim frmGas As frmOtherGas
		Dim frmLiquid As frmOtherLiquid
		Dim frmLiqGas As frmLiquifiedGas
		Dim sFluidType As String

		Select Case btnAddEditFluid.Text
			Case "Add/Edit Fluid"
				sFluidType = cboFluidType.Text
				Select Case sFluidType
					Case "Other Gas"
						frmGas = New frmOtherGas
						' ShowDialog blocks until the dialog closes, and the setup call after it
						' runs whatever button closed the dialog.
						frmGas.ShowDialog()
						Call SetupIdealGas()
						If frmGas.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK Then _
							cboFluid.Text = frmGas.txtName.Text
						' A form shown with ShowDialog is not disposed when closed, so it is
						' disposed here after its name has been read.
						frmGas.Dispose()
					Case "Other Liquid"
						frmLiquid = New frmOtherLiquid
						frmLiquid.ShowDialog()
						Call SetupOtherLiquid()
						If frmLiquid.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK Then _
							cboFluid.Text = frmLiquid.txtName.Text
						frmLiquid.Dispose()
					Case "Liquified Gas"
						frmLiqGas = New frmLiquifiedGas
						frmLiqGas.ShowDialog()
						Call SetupLiquifiedGas()
						If frmLiqGas.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK Then _
							cboFluid.Text = frmLiqGas.txtName.Text
						frmLiqGas.Dispose()
				End Select
			Case "Application"
				btnAddEditFluid.Text = "Add/Edit Fluid"
				' Image.FromFile throws if fluid.ico is missing from the startup folder, so the
				' layout changes below would not run.
				btnAddEditFluid.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/fluid.ico")
				'Enable or disable the Add/Edit Fluid dependent on Fluid
				If cboFluidType.Text = "Other Gas" Or cboFluidType.Text = "Other Liquid" Then
					btnAddEditFluid.Enabled = True
				Else : btnAddEditFluid.Enabled = False
				End If

				gbSizedMeters.Visible = False

				' Fixed pixel geometry places the process-conditions group where the hidden
				' sized-meters group was.
				With gbProcessConditions
					.Left = 8
					.Top = 184
					.Width = 536
					.Height = 208
					.Visible = True
				End With
				lblApplicationName.Visible = True
				txtApplicationName.Visible = True
				btnCustomer.Visible = True
				' Specify Meter stays disabled after this reset; nothing in this method enables it
				' again.
				btnSpecifyMeter.Enabled = False
		End Select
	End Sub

End Class
