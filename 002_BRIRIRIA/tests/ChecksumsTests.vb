Imports Xunit
Imports BRIRIRIA

''' <summary>
''' Builds one test packet, checks the appended checksum byte, then checks that laskeCS over the
''' whole packet returns 1.
''' </summary>
Public Class ChecksumsTests
    <Fact>
    Public Sub PacketChecksumMakesTheXorOfThePacketZero()
        ' &H41 Xor &H42 Xor 200 = 203 is appended, so the packet XORs to 0 and laskeCS, which
        ' starts from 1, returns 1.
        Dim paketti As String = laskePakettiinCS("AB" & Chr(200))
        Assert.Equal("AB" & Chr(200) & Chr(&H41 Xor &H42 Xor 200), paketti)
        Assert.Equal(1, laskeCS(paketti))
    End Sub

    <Fact>
    Public Sub ReplyChecksumStartsFromOne()
        Assert.Equal(2, laskeCS("AB"))
        Assert.Equal(1, laskeCS(""))
    End Sub

    <Fact>
    Public Sub Int16RoundTripsHighByteFirstAndClampsNegatives()
        ' 300 = 1 * 256 + 44, high byte first; a one-character string reads as its code times 256.
        Assert.Equal(Chr(1) & Chr(44), int16toString(300))
        Assert.Equal(300, stringTo16Num(int16toString(300)))
        Assert.Equal(65535, stringTo16Num(int16toString(65535)))
        Assert.Equal(Chr(0) & Chr(0), int16toString(-5))
        Assert.Equal(16640, stringTo16Num("A"))
    End Sub

    <Fact>
    Public Sub FileChecksumIsTheXorOfItsBytesWithZerosPastTheEnd()
        Dim nimi As String = IO.Path.GetTempFileName()
        IO.File.WriteAllBytes(nimi, New Byte() {1, 2, 200})
        ' The two bytes past the file's end count as zeros, leaving 1 Xor 2 Xor 200 = 203.
        Assert.Equal(1 Xor 2 Xor 200, lueTiedostonCS(5, nimi))
        IO.File.Delete(nimi)
    End Sub
End Class
