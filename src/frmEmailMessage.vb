' Collects a sender and recipient address before an email is sent and reports the outcome through
' btnSend.DialogResult rather than the form's own result. Send checks that both address boxes are
' filled and that cApplication.ApplicationName is set, asking for a name when it is blank, and
' closes with OK only when both checks pass.
Partial Public Class frmEmailMessage

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub txtSenderEmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSenderEmail.TextChanged

    End Sub

    Private Sub txtSenderEmail_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSenderEmail.Validating

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel records its outcome on the send button, where callers look, so they see Cancel
        ' here.
        btnSend.DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click

        Try

            ' If either box is empty, the form stays open and no result is set.
            If txtSenderEmail.Text = "" Or txtEmailTo.Text = "" Then
                MsgBox("Enter your email address.", MsgBoxStyle.Critical, "Email Sender Address Error")
            Else
                If Trim(cApplication.ApplicationName.ToString) = "" Then
                    cApplication.ApplicationName = InputBox("An application name is required." + vbCrLf + "Enter a name for this application.", "Enter Application Name")
                    ' Even after a name is entered, the form stays open, and a second Send click
                    ' reaches the OK branch.
                    If Trim(cApplication.ApplicationName.ToString) = "" Then MsgBox("The quotation cannot be sent without giving the application a title.", MsgBoxStyle.Critical, "Application Name Error")

                Else
                    ' Only this path gives the callers, which test btnSend.DialogResult, an OK result.
                    btnSend.DialogResult = DialogResult.OK
                    Close()
                End If
            End If

        Catch ex As Exception
            MsgBox("EMAIL error." + vbCrLf + ex.ToString, MsgBoxStyle.Critical, "EMAIL Error")
        End Try

    End Sub

    Private Sub frmEmailMessage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The recipient is prefilled on each load, and the user may change it.
        txtEmailTo.Text = "application_engineers@meterco.example"

    End Sub

End Class
