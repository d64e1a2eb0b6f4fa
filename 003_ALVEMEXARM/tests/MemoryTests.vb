Imports Xunit
Imports ALVEMEX.ARM

''' <summary>
''' Each test starts from a fresh zero-filled 18000-byte image, independent of what other test
''' classes left in cs.muistiStream.
''' </summary>
Public Class MemoryTests
    Public Sub New()
        cs.muistiStream = New IO.MemoryStream(New Byte(17999) {})
    End Sub

    <Fact>
    Public Sub WordsAreBigEndianAtOneBasedAddresses()
        ' Address 1000 is stream position 999, and the high byte comes first, so &H12 is read
        ' there and &H34 at address 1001.
        memory.saveInt16MemoryStream(1000, &H1234)
        cs.muistiStream.Position = 999
        Assert.Equal(&H12, cs.muistiStream.ReadByte())
        Assert.Equal(&H1234, memory.readInt16MemoryStream(1000))
        Assert.Equal(&H34, memory.readInt8MemoryStream(1001))
    End Sub

    <Fact>
    Public Sub ImageChecksumSumsFromOneAndXorsOverTheModelRange()
        ' With KeruuModedefault True, the XOR covers offsets 0 to 13199 from address 1000: 200 Xor
        ' 100, without the 7 at offset 13200. The 16-bit sum starts at 1: 1 + 200 + 100 = 301, and
        ' 308 once the mode is False and the 7 is included.
        cs.KeruuModedefault = True
        memory.saveInt8MemoryStream(1000, 200)
        memory.saveInt8MemoryStream(1000 + 13199, 100)
        memory.saveInt8MemoryStream(1000 + 13200, 7)
        Assert.Equal(200 Xor 100, memory.memorystreamCS(cs.muistiStream))
        Assert.Equal(301, cs.checksum16stream)
        cs.KeruuModedefault = False
        memory.memorystreamCS(cs.muistiStream)
        Assert.Equal(308, cs.checksum16stream)
        ' a stream that ends inside the range is summed to its last byte, once
        Assert.Equal(9 Xor 200, memory.memorystreamCS(New IO.MemoryStream(New Byte(998) {}.Concat({CByte(9), CByte(200)}).ToArray())))
        ' The stream is 999 zero bytes followed by 9 at address 1000 and 200 at address 1001.
        Assert.Equal(1 + 9 + 200, cs.checksum16stream)
    End Sub

    <Fact>
    Public Sub PacketAndReplyChecksums()
        Dim paketti As String = cs.laskePakettiinCS("a" & Chr(16) & Chr(255))
        ' laskePakettiinCS appends the XOR of the packet's characters, while laskeCS returns the
        ' same XOR started from 1.
        Assert.Equal(Asc("a") Xor 16 Xor 255, Asc(Right(paketti, 1)))
        Assert.Equal(1 Xor Asc("a") Xor 16 Xor 255, cs.laskeCS("a" & Chr(16) & Chr(255)))
    End Sub

    <Fact>
    Public Sub StringsGoIntoTheImageCutAndPaddedToTheirField()
        Dim laatikko As New Windows.Forms.TextBox()
        laatikko.Text = "BOOST PRESSURE"
        ' A field runs inclusively from its first address to its last. 13646 to 13653 holds eight
        ' characters, so the text is cut to "BOOST PR". In the three-character field, "V" is
        ' padded with spaces, which also overwrites the earlier "kPa".
        cs.saveStringToStream(13646, 13653, laatikko)
        Assert.Equal("BOOST PR", cs.readStringFromStream(13646, 13653))
        laatikko.Text = "kPa"
        cs.saveStringToStream(13659, 13661, laatikko)
        laatikko.Text = "V"
        cs.saveStringToStream(13659, 13661, laatikko)
        Assert.Equal("V  ", cs.readStringFromStream(13659, 13661))
        cs.saveTextToStream(13654, 13655, Chr(128) & Chr(0))
        Assert.Equal(32768, memory.readInt16MemoryStream(13654))
    End Sub

    <Fact>
    Public Sub Int16StringsAreHighByteFirst()
        ' 300 = 1 * 256 + 44, so the high byte comes first.
        Assert.Equal(Chr(1) & Chr(44), int16string.int16toString(300))
        Assert.Equal(300, int16string.stringTo16Num(Chr(1) & Chr(44)))
    End Sub
End Class
