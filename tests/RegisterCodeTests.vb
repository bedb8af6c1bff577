''' <summary>
''' Checks that serial 1234ABCD yields register code 197708.
''' </summary>
Public Class RegisterCodeTests
    <Fact>
    Public Sub CodeOfASerialStarting1234()
        Assert.Equal("197708", modMain.CalculateRegisterCode("1234ABCD"))
    End Sub
End Class
