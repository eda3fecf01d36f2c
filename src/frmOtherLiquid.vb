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

    ' --- Lists one unit table of dsgDataSetUnits in keyorder; the first unit is the default
    Private Sub FillUnitCombo(ByVal cboUnit As System.Windows.Forms.ComboBox, ByVal sTable As String)
        Dim myView As New DataView(dsgDataSetUnits.Tables(sTable))
        Dim i As Integer

        myView.Sort = "keyorder ASC"
        For i = 0 To myView.Count - 1
            cboUnit.Items.Add(myView.Item(i).Item("abbrv"))
        Next
        If cboUnit.Items.Count > 0 Then cboUnit.SelectedIndex = 0
        myView.Dispose()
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
        If Not (IsValueOK(txtDensity) AndAlso IsValueOK(txtViscosity)) Then Exit Sub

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
            MsgBox("Liquid Property Value Error", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Value Error")
            txtValue.BackColor = System.Drawing.Color.Yellow
            Return False
        End Try
    End Function

End Class
