' While it lives, answers the boxes that a job shows, so that no test blocks: each message box's
' title is kept and the box answered (OK unless told otherwise); every other open window is handed
' to the test's action, if it gave one.
Public Class BoxAnswerer
    Implements IDisposable

    Public ReadOnly Titles As New List(Of String)
    Private ReadOnly drAnswer As DialogResult
    Private ReadOnly actOther As Action(Of Form)
    Private WithEvents tmrAnswer As New Timer With {.Interval = 100, .Enabled = True}

    Public Sub New(Optional ByVal drAnswer As DialogResult = DialogResult.OK, Optional ByVal actOther As Action(Of Form) = Nothing)
        Me.drAnswer = drAnswer
        Me.actOther = actOther
    End Sub

    Private Sub tmrAnswer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrAnswer.Tick
        For Each fm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If fm.GetType.Name.Contains("MessageBox") Then
                Titles.Add(fm.Text)
                fm.DialogResult = drAnswer
            ElseIf actOther IsNot Nothing Then
                actOther(fm)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmrAnswer.Dispose()
    End Sub
End Class
