Public Class DateTests
    <Fact>
    Public Sub Build1DatePre_ExactDate()
        Dim boDa As Boolean, bPre As Integer
        Assert.Equal("1850.03.12", Build1DatePre("12 MAR 1850", boDa, bPre))
        Assert.True(boDa)
    End Sub
End Class
