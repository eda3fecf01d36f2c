''' <summary>
''' Help > About: the product line, the two model names and the program's version.
''' </summary>
Public Class frmAbout
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Friend WithEvents lblProductLine As System.Windows.Forms.Label
    Friend WithEvents lblModels As System.Windows.Forms.Label
    ''' <summary>
    ''' The version text is read from this assembly's metadata when the form is built, not stored on
    ''' the form.
    ''' </summary>
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.lblProductLine = New System.Windows.Forms.Label
        Me.lblModels = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblProductLine
        '
        Me.lblProductLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblProductLine.Location = New System.Drawing.Point(16, 16)
        Me.lblProductLine.Size = New System.Drawing.Size(288, 24)
        Me.lblProductLine.TabIndex = 0
        Me.lblProductLine.Text = ProductLineStr
        '
        'lblModels
        '
        Me.lblModels.Location = New System.Drawing.Point(16, 48)
        Me.lblModels.Size = New System.Drawing.Size(288, 32)
        Me.lblModels.TabIndex = 1
        Me.lblModels.Text = InlineModelStr & vbCrLf & InsertionModelStr
        '
        'lblVersion
        '
        Me.lblVersion.Location = New System.Drawing.Point(16, 88)
        Me.lblVersion.Size = New System.Drawing.Size(288, 16)
        Me.lblVersion.TabIndex = 2
        Me.lblVersion.Text = "Version " & GetType(frmAbout).Assembly.GetName().Version.ToString
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(229, 112)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'frmAbout
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(320, 144)
        Me.Controls.Add(Me.lblProductLine)
        Me.Controls.Add(Me.lblModels)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About " & ProductLineStr
        Me.ResumeLayout(False)

    End Sub

End Class
