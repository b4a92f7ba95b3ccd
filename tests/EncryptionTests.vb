Imports CommFunction

Public Class EncryptionTests
    <Fact>
    Public Sub DecryptsWithTheSameTickOnly()
        Dim pEnc As New Encryption
        Dim nTick As Long = New Date(2026, 12, 15, 10, 20, 30).Ticks
        Dim szPacket As String = "12'가입확인'SITE_GUID=abc"
        ' The tick goes to both EncryptString and DecryptString; only the same tick must restore
        ' the packet, and a tick from another date must yield something else.
        Dim szCipher As String = pEnc.EncryptString(szPacket, nTick)
        Assert.NotEqual(szPacket, szCipher)
        Assert.Equal(szPacket, pEnc.DecryptString(szCipher, nTick))
        Assert.NotEqual(szPacket, pEnc.DecryptString(szCipher, New Date(2025, 3, 4, 5, 6, 7).Ticks))
    End Sub
End Class
