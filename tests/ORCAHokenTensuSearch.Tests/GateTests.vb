Public Class GateTests
    <Fact>
    Public Sub Smoke()
        Assert.Equal("001XX", Convert_Tokumei("00123", 3, "X"))
    End Sub
End Class
