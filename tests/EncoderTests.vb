Public Class EncoderTests
    ''' <summary>The licence key is stored encrypted; reading it back must give the same text.</summary>
    <Fact>
    Public Sub EncryptedKeyDecryptsToItsText()
        Dim encoder As New FenneRix.qsEncoder
        Dim text As String = "demo#HOST#15.01.2027"
        Assert.Equal(text, encoder.decrypt(encoder.encrypt(text)))
    End Sub
End Class
