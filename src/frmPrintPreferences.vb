Option Strict Off
Option Explicit On
''' <summary>
''' Settings > Print Header: the lines frmPrint prints at the top of every page. They are kept in
''' PrintHeader.txt in the user's application data folder, so they last across runs.
''' </summary>
Public Class frmPrintPreferences
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents txtHeader As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Runs after InitializeComponent has created txtHeader, and shows the saved header for
        ' editing; with no saved file the box starts empty.
        txtHeader.Text = PrintHeader()
    End Sub

    Private Sub InitializeComponent()
        Me.lblHeader = New System.Windows.Forms.Label
        Me.txtHeader = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblHeader
        '
        Me.lblHeader.Location = New System.Drawing.Point(8, 8)
        Me.lblHeader.Size = New System.Drawing.Size(360, 16)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.Text = "Header lines printed at the top of each page:"
        '
        'txtHeader
        '
        Me.txtHeader.AcceptsReturn = True
        Me.txtHeader.Location = New System.Drawing.Point(8, 28)
        Me.txtHeader.Multiline = True
        Me.txtHeader.Size = New System.Drawing.Size(360, 96)
        Me.txtHeader.TabIndex = 1
        Me.txtHeader.Text = ""
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(208, 136)
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(293, 136)
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'frmPrintPreferences
        '
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(378, 170)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblHeader, Me.txtHeader, Me.btnOK, Me.btnCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Print Header"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' PrintHeader and btnOK_Click both build the path here, so reading and saving use the same
    ''' file, kept in a VortexSizer subfolder of the user's application data folder.
    ''' </summary>
    Private Shared Function HeaderFile() As String
        Return System.IO.Path.Combine(System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "VortexSizer"), "PrintHeader.txt")
    End Function

    ''' <summary>
    ''' The saved header text, or "" while none has been saved.
    ''' </summary>
    Public Shared Function PrintHeader() As String
        If System.IO.File.Exists(HeaderFile()) Then Return System.IO.File.ReadAllText(HeaderFile())
        Return ""
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Creates the folder on the first save, because WriteAllText cannot write into a folder
        ' that does not exist yet; if the folder exists, nothing changes.
        System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(HeaderFile()))
        System.IO.File.WriteAllText(HeaderFile(), txtHeader.Text)
        btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without writing, so the file keeps its earlier text; pressing Escape also ends up
    ''' here because the form's CancelButton is btnCancel.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
