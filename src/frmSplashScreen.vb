''' <summary>
''' The window frmApplication shows while it starts (fmSplash); its tmrSplash hides it after three
''' seconds.
''' </summary>
Public Class frmSplashScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent reads ProductLineStr, InlineModelStr and InsertionModelStr into the
    ''' labels, so they must be set before this form is constructed.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Friend WithEvents lblProductLine As System.Windows.Forms.Label
    Friend WithEvents lblModels As System.Windows.Forms.Label
    Friend WithEvents lblLoading As System.Windows.Forms.Label

    Private Sub InitializeComponent()
        Me.lblProductLine = New System.Windows.Forms.Label
        Me.lblModels = New System.Windows.Forms.Label
        Me.lblLoading = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblProductLine
        '
        Me.lblProductLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblProductLine.Location = New System.Drawing.Point(16, 24)
        Me.lblProductLine.Size = New System.Drawing.Size(368, 40)
        Me.lblProductLine.TabIndex = 0
        Me.lblProductLine.Text = ProductLineStr
        Me.lblProductLine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblModels
        '
        Me.lblModels.Location = New System.Drawing.Point(16, 80)
        Me.lblModels.Size = New System.Drawing.Size(368, 40)
        Me.lblModels.TabIndex = 1
        Me.lblModels.Text = InlineModelStr & vbCrLf & InsertionModelStr
        Me.lblModels.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLoading
        '
        Me.lblLoading.Location = New System.Drawing.Point(16, 152)
        Me.lblLoading.Size = New System.Drawing.Size(368, 24)
        Me.lblLoading.TabIndex = 2
        Me.lblLoading.Text = "Loading..."
        Me.lblLoading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSplashScreen
        '
        Me.ClientSize = New System.Drawing.Size(400, 200)
        Me.Controls.Add(Me.lblProductLine)
        Me.Controls.Add(Me.lblModels)
        Me.Controls.Add(Me.lblLoading)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ProductLineStr
        Me.ResumeLayout(False)

    End Sub

End Class
