Public Class SmokeTests
    <Fact>
    Public Sub ProgramAssemblyLoads()
        Assert.NotNull(GetType(eSPT._1111.My.MyProject).Assembly)
    End Sub
End Class
