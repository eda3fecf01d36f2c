Partial Public Class frmEmailMessage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtSenderEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEmailMessage As System.Windows.Forms.TextBox
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtEmailTo As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEmailMessage))
        Me.txtSenderEmail = New System.Windows.Forms.TextBox()
        Me.txtEmailMessage = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtEmailTo = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtSenderEmail
        '
        Me.txtSenderEmail.Location = New System.Drawing.Point(136, 32)
        Me.txtSenderEmail.Name = "txtSenderEmail"
        Me.txtSenderEmail.Size = New System.Drawing.Size(248, 20)
        Me.txtSenderEmail.TabIndex = 0
        Me.txtSenderEmail.Text = ""
        '
        'txtEmailMessage
        '
        Me.txtEmailMessage.Location = New System.Drawing.Point(8, 80)
        Me.txtEmailMessage.Multiline = True
        Me.txtEmailMessage.Name = "txtEmailMessage"
        Me.txtEmailMessage.Size = New System.Drawing.Size(608, 288)
        Me.txtEmailMessage.TabIndex = 1
        Me.txtEmailMessage.Text = "Please quote the attached specified meters."
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 32)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Sender Email Address"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Message"
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(440, 32)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.TabIndex = 4
        Me.btnSend.Text = "Send"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(536, 32)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 24)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "To"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmailTo
        '
        Me.txtEmailTo.Location = New System.Drawing.Point(136, 8)
        Me.txtEmailTo.Name = "txtEmailTo"
        Me.txtEmailTo.ReadOnly = True
        Me.txtEmailTo.Size = New System.Drawing.Size(248, 20)
        Me.txtEmailTo.TabIndex = 6
        Me.txtEmailTo.Text = "info@gaugeworks.example"
        '
        'frmEmailMessage
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(624, 374)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtEmailTo)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtEmailMessage)
        Me.Controls.Add(Me.txtSenderEmail)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEmailMessage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email Message Entry"
        Me.ResumeLayout(False)

    End Sub

End Class
