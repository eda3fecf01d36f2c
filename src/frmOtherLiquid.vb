Partial Public Class frmOtherLiquid

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmOtherLiquid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillUnitCombo(cboDensityUnit, "Density")
        FillUnitCombo(cboViscosityUnit, "Viscosity")
    End Sub

    ''' <summary>
    ''' The liquid goes, with its units as chosen, into the table of OleDbInsertCommand1 that the
    ''' fluid list reads (otherliquid; liquifiedgas for frmLiquifiedGas).
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Trim(txtName.Text) = "" Then
            MsgBox("Enter a name for the liquid.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Name Error")
            txtName.BackColor = System.Drawing.Color.Yellow
            Exit Sub
        End If
        txtName.BackColor = System.Drawing.Color.White
        If Not (IsValueOK(txtDensity, "Liquid") AndAlso IsValueOK(txtViscosity, "Liquid")) Then Exit Sub

        Try
            OleDbInsertCommand1.Parameters(0).Value = txtName.Text
            OleDbInsertCommand1.Parameters(1).Value = CDbl(txtDensity.Text)
            OleDbInsertCommand1.Parameters(2).Value = cboDensityUnit.Text
            OleDbInsertCommand1.Parameters(3).Value = CDbl(txtViscosity.Text)
            OleDbInsertCommand1.Parameters(4).Value = cboViscosityUnit.Text
            If OleDbConFluid.State = ConnectionState.Closed Then OleDbConFluid.Open()
            OleDbInsertCommand1.ExecuteNonQuery()
            btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox("Error storing the liquid." + vbCrLf + ex.Message, MsgBoxStyle.Critical, "Database Error")
        End Try
        OleDbConFluid.Close()
        If btnOK.DialogResult = System.Windows.Forms.DialogResult.OK Then Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ' Mono validates every box before a form closes; Cancel and the close box close it at once.
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function

    Private Sub Values_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDensity.Validating, _
            txtViscosity.Validating
        e.Cancel = Not IsValueOK(CType(sender, System.Windows.Forms.TextBox), "Liquid")
    End Sub

End Class
