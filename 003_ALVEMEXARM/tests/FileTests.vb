Imports Xunit
Imports ALVEMEX.ARM

''' <summary>
''' Each test builds the memory image it needs in cs.muistiStream and does not reuse the one left by
''' another test.
''' </summary>
Public Class FileTests
    Private ReadOnly paaikkuna As frmMain

    Public Sub New()
        paaikkuna = StartTests.Kaynnissa()
    End Sub

    <Fact>
    Public Sub SavedImageOpensAgainByteForByte()
        ' The image is 1000 + 16896 bytes, filled with (k * 7) Mod 256 so that neighbouring bytes
        ' differ. For example, index 37 holds 259 Mod 256 = 3.
        Dim alkuperainen(1000 + 16895) As Byte
        For k = 0 To alkuperainen.Length - 1
            alkuperainen(k) = CByte((k * 7) Mod 256)
        Next
        cs.muistiStream = New IO.MemoryStream()
        cs.muistiStream.Write(alkuperainen, 0, alkuperainen.Length)
        Dim nimi As String = IO.Path.GetTempFileName()
        paaikkuna.kirjoitaTiedosto(nimi)
        ' The load target is zero-filled and the same length as the saved image, so any byte the
        ' load leaves unwritten fails the comparison below.
        cs.muistiStream = New IO.MemoryStream(New Byte(1000 + 16895) {})
        paaikkuna.lataaTiedosto(nimi)
        Assert.Equal(alkuperainen, cs.muistiStream.ToArray())
        Assert.True(cs.tiedostoAvattu)
        Assert.Equal(IO.Path.GetFileName(nimi), cs.tiedostonnimiLyhyt)
        IO.File.Delete(nimi)
    End Sub

    <Fact>
    Public Sub OldMapFileConvertsIntoTheImageWords()
        ' The array holds 8201 bytes, enough to reach the highest offset written here (7998).
        Dim vanha(8200) As Byte
        ' FileGet positions are 1-based: byte n of the file is vanha(n - 1)
        vanha(7987 - 1) = 150   ' perusaukioloaika 1500 us
        vanha(7988 - 1) = 20    ' suutinlisä
        vanha(7998 - 1) = 255   ' TPS
        vanha(7991 - 1) = 0
        vanha(7992 - 1) = 100
        vanha(7997 - 1) = 15    ' 900 rpm
        vanha(7986 - 1) = 100   ' 6000 rpm
        vanha(4058 + 156 * 2 + 3 - 1) = 50      ' seos, rpm-rivi 2, kuormitus 3
        vanha(132 + 156 * 1 + 2 - 1) = 20       ' sytytys, rpm-rivi 1, kuormitus 2
        cs.tiedostonNimiMap = IO.Path.GetTempFileName()
        IO.File.WriteAllBytes(cs.tiedostonNimiMap, vanha)
        cs.muistiStream = New IO.MemoryStream(New Byte(1000 + 16895) {})

        Dim muunnin As New frmMapTiedostonMuuntaminen
        muunnin.Show()
        muunnin.ButtonMuunna.PerformClick()

        ' A fuel cell word sits at 1000 + (26 * column + row) * 2, so column 2, row 3 is address
        ' 1110. The expected value is the cell byte 50 times the byte 20 at file position 7988,
        ' plus the 1500 µs base: 2500.
        Assert.Equal(20 * 50 + 1500, memory.readInt16MemoryStream(1000 + (26 * 2 + 3) * 2))
        Assert.Equal(1500, memory.readInt16MemoryStream(1000))
        ' The ignition block starts at 2352, so column 1, row 2 is 2352 + 56 = 2408, expected to
        ' hold 256 * 20 = 5120.
        Assert.Equal(256 * 20, memory.readInt16MemoryStream(2352 + (26 * 1 + 2) * 2))
        ' 3756 + 50 is rpm header index 25, expected to be 900 + 300 * 25 = 8400. The load header
        ' at 3704 + 50 is checked the same way.
        Assert.Equal(900 + 300 * 25, memory.readInt16MemoryStream(3756 + 50))
        Assert.Equal(100 * 256, memory.readInt16MemoryStream(3704 + 50))
        Assert.Equal(0, memory.readInt16MemoryStream(7554))
        Assert.Equal(6000, memory.readInt16MemoryStream(5866))
        Assert.Equal(6300, memory.readInt16MemoryStream(5864))
        Assert.True(paaikkuna.Timer2.Enabled)
        muunnin.Close()

        ' a map file too short to read is reported and converts nothing
        Dim kuittaus = StartTests.ViestitKuitataan()
        ' A 100-byte file ends far before the offsets the conversion reads. The word at 1000 still
        ' holding 1500 from the first conversion shows that nothing was written.
        IO.File.WriteAllBytes(cs.tiedostonNimiMap, New Byte(99) {})
        Dim lyhyt As New frmMapTiedostonMuuntaminen
        lyhyt.Show()
        lyhyt.ButtonMuunna.PerformClick()
        Assert.Equal(1500, memory.readInt16MemoryStream(1000))
        lyhyt.Close()
        kuittaus.Dispose()
        IO.File.Delete(cs.tiedostonNimiMap)
    End Sub
End Class
