''' <summary>
''' Checks that both credential name pairs hold the values UseTestDatabase sets.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub GlobalsReadTheSameCredentialsUnderBothNames()
        UseTestDatabase()
        Assert.Equal(UserDordaBexRoot, UserD3xDRoot)
        Assert.Equal(PassDordaBexRoot, PassD3xDRoot)
    End Sub
End Class
