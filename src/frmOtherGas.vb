Partial Public Class frmOtherGas

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmOtherGas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillUnitCombo(cboViscosityUnit, "Viscosity", "cP")
    End Sub

    ''' <summary>
    ''' The gas goes into the othergas table that the fluid list reads. SetupOtherGasProperties
    ''' reads the viscosity as cP, so it is stored converted to cP.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim cViscosity As New clsProcessCondition

        If Trim(txtName.Text) = "" Then
            MsgBox("Enter a name for the gas.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Name Error")
            txtName.BackColor = System.Drawing.Color.Yellow
            Exit Sub
        End If
        txtName.BackColor = System.Drawing.Color.White
        If Not (IsValueOK(txtSpecificGravity, "Gas") AndAlso IsValueOK(txtCompressibility, "Gas") AndAlso IsValueOK(txtViscosity, "Gas")) Then Exit Sub

        cViscosity.ViscosityValue = CDbl(txtViscosity.Text)
        cViscosity.ViscosityUnit = cboViscosityUnit.Text
        Try
            OleDbInsertCommand1.Parameters(0).Value = txtName.Text
            OleDbInsertCommand1.Parameters(1).Value = CDbl(txtSpecificGravity.Text)
            OleDbInsertCommand1.Parameters(2).Value = CDbl(txtCompressibility.Text)
            OleDbInsertCommand1.Parameters(3).Value = ConvertViscosityTo("cP", cViscosity)
            OleDbInsertCommand1.Parameters(4).Value = "cP"
            If OleDbConFluid.State = ConnectionState.Closed Then OleDbConFluid.Open()
            OleDbInsertCommand1.ExecuteNonQuery()
            btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox("Error storing the gas." + vbCrLf + ex.Message, MsgBoxStyle.Critical, "Database Error")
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

    Private Sub Values_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSpecificGravity.Validating, _
            txtCompressibility.Validating, txtViscosity.Validating
        e.Cancel = Not IsValueOK(CType(sender, System.Windows.Forms.TextBox), "Gas")
    End Sub

End Class
