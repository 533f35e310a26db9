Imports Accounts

Public Class BarcodeTests
    <Fact>
    Public Sub Ean13CheckDigitWeighsEverySecondDigitByThree()
        Dim code As New Ean13_plus("400", "6381", "33393")
        Assert.Equal("1", code.ChecksumDigit)
    End Sub
End Class
