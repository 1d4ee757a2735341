Public Class LoadTests
    <Fact>
    Public Sub CommandValuesRoundTripThroughTheFileEncoding()
        Dim sUrl As String = "http://www.example.com/search?q=daltavo & more"
        Dim sHex As String = Load.EncryptXML(sUrl)
        Assert.DoesNotContain("http", sHex)
        Assert.Equal(sUrl, Load.decryptXML(sHex))
    End Sub
End Class
