Partial Public Class frmOtherGas

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmOtherGas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myView As New DataView(dsgDataSetUnits.Tables("Viscosity"))
        Dim i As Integer

        myView.Sort = "keyorder ASC"
        For i = 0 To myView.Count - 1
            cboViscosityUnit.Items.Add(myView.Item(i).Item("abbrv"))
        Next
        cboViscosityUnit.Text = "cP"
        myView.Dispose()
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
        If Not (IsValueOK(txtSpecificGravity) AndAlso IsValueOK(txtCompressibility) AndAlso IsValueOK(txtViscosity)) Then Exit Sub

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
        e.Cancel = Not IsValueOK(CType(sender, System.Windows.Forms.TextBox))
    End Sub

    ' --- A property that is not a number is refused and its box turns yellow
    Private Function IsValueOK(ByVal txtValue As System.Windows.Forms.TextBox) As Boolean
        Dim dNum As Double
        Try
            dNum = CDbl(txtValue.Text)
            txtValue.BackColor = System.Drawing.Color.White
            Return True
        Catch ex As Exception
            MsgBox("Gas Property Value Error", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Value Error")
            txtValue.BackColor = System.Drawing.Color.Yellow
            Return False
        End Try
    End Function

End Class
