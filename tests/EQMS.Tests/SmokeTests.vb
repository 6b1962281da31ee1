Public Class SmokeTests
    <Fact>
    Public Sub ProgramAssemblyLoads()
        Assert.Equal("EQMS", GetType(EQMS.IMaster).Assembly.GetName().Name)
    End Sub
End Class
