Imports Xunit
Imports VortexSizer

Public Class ConversionTests
    <Fact>
    Public Sub Placeholder()
        Assert.True(True)
    End Sub
End Class
