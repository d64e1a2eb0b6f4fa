Imports Xunit
Imports ALVEMEX.ARM

' Against the ECU stand-in (stubs/ecu/start.sh) on /dev/ttyS42; needs socat and the modem-line shim.
Public Class EcuLinkTests
    Implements IDisposable
    Const Portti As Integer = 42
    Private ReadOnly paaikkuna As frmMain
    Private ReadOnly muisti As String = IO.Path.GetTempFileName()
    Private ReadOnly prosessit As New List(Of Integer)
    Private ReadOnly ecunMuisti(16895) As Byte
    Private ReadOnly kuittaus As Windows.Forms.Timer = StartTests.ViestitKuitataan()

    Public Sub New()
        Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\Language", "Language", "0")
        For k = 0 To ecunMuisti.Length - 1
            ecunMuisti(k) = CByte((k * 13) Mod 251)
        Next
        IO.File.WriteAllBytes(muisti, ecunMuisti)
        kaynnista("ecu/start.sh", Portti & " " & muisti)
        StartTests.PaaikkunaPois()
        paaikkuna = StartTests.Kaynnissa()
        paaikkuna.lue_cs()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        kuittaus.Dispose()
        paaikkuna.Timer4.Enabled = False
        paaikkuna.Timer9.Enabled = False
        StartTests.Offline()
        paaikkuna.Comm1.PortOpen = False
        ' a fresh main window for the next test: this one's timers would use the port again
        StartTests.PaaikkunaPois()
        For Each p In prosessit
            Try
                Process.GetProcessById(p).Kill()
            Catch
            End Try
        Next
        IO.File.Delete(muisti)
    End Sub

    ''' <summary>
    ''' Runs a stubs/ script with these arguments and keeps the processes its first line names
    ''' (socat=, ecu=), for Dispose to end.
    ''' </summary>
    Private Sub kaynnista(ByVal skripti As String, ByVal argumentit As String)
        Dim polku As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/" & skripti))
        Dim kaynnistys = Process.Start(New ProcessStartInfo("bash", """" & polku & """ " & argumentit) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        For Each osa In kaynnistys.StandardOutput.ReadLine().Split(" "c).Where(Function(s) s.StartsWith("socat=") Or s.StartsWith("ecu="))
            prosessit.Add(CInt(osa.Split("="c)(1)))
        Next
    End Sub

    Private Function yhdista() As frmAsetusSarjaportti
        ' no port saved yet
        cs.sarjaPortti = ""
        Dim asetus As New frmAsetusSarjaportti
        asetus.MdiParent = paaikkuna
        asetus.Show()
        ' a click ticks the port's row and then selects it, which clears the other ticks; the list
        ' is built again every 2 s
        Dim rivi As Integer = asetus.CheckedListBox1.Items.IndexOf("COM" & Portti)
        asetus.CheckedListBox1.SetItemChecked(rivi, True)
        asetus.CheckedListBox1.SelectedIndex = rivi
        StartTests.Kasittelija(asetus, "Timer1_Tick", Nothing, EventArgs.Empty)
        asetus.Button1.PerformClick()
        Return asetus
    End Function

    ''' <summary>
    ''' Timer9 compares the checksums 3 s after connecting; the blank image differs, so it reads the ECU.
    ''' </summary>
    Private Sub tarkistusOhi()
        StartTests.Odota(Function() Not paaikkuna.Timer9.Enabled And Not paaikkuna.tiedonsiirto_luku, 40)
    End Sub

    <Fact>
    Public Sub ConnectReadsTheVersionSerialNumberAndModelAndOfflineEndsIt()
        ' a file opened before connecting, and the ECU's memory differs from it
        cs.tiedostoAvattu = True
        Dim asetus = yhdista()
        Assert.Equal(7.7, MyCal.EcuVersioDouble, 3)
        Assert.Equal("7. 70", Trim(cs.swVersio))
        Assert.True(cs.KeruuModedefault)
        Assert.Equal(12345, CInt(cs.sarjanumero))
        Assert.Equal("ONLINE", paaikkuna.ToolStripStatusLabel1.Text)
        StartTests.Odota(Function() cs.tilaOnline, 5)
        Assert.True(cs.tilaOnline)
        ' asked whether to send the file, the user does not answer Yes: nothing is sent
        StartTests.Odota(Function() Not paaikkuna.Timer9.Enabled, 10)
        Assert.False(cs.tiedostoAvattu)
        Assert.False(paaikkuna.tiedonsiirto_lahetys)
        asetus.Button2.PerformClick()
        Assert.Equal("OFFLINE", paaikkuna.ToolStripStatusLabel1.Text)
        Assert.False(cs.tilaOnline)
    End Sub

    <Fact>
    Public Sub ReadAllFillsTheImageAndSendAllFillsTheEcu()
        yhdista()
        tarkistusOhi()
        paaikkuna.C1Command111.PerformClick()
        StartTests.Odota(Function() memory.readInt8MemoryStream(1000 + 13631) = ecunMuisti(13631), 60)
        ' after a read Timer13 compares the checksums once more (and Timer9 once after connecting)
        StartTests.Odota(Function() False, 7)
        For k = 0 To 13631
            Assert.Equal(ecunMuisti(k), CByte(memory.readInt8MemoryStream(1000 + k)))
        Next

        memory.saveInt16MemoryStream(1000 + 5866, 6100)
        Dim alkuaika As Date = IO.File.GetLastWriteTime(muisti)
        paaikkuna.C1Command110.PerformClick()
        StartTests.Odota(Function() IO.File.GetLastWriteTime(muisti) <> alkuaika, 90)
        Threading.Thread.Sleep(300)
        Dim tallennettu() As Byte = IO.File.ReadAllBytes(muisti)
        Assert.Equal(6100, tallennettu(5866) * 256 + tallennettu(5867))
        For k = 0 To 16639
            Assert.Equal(CByte(memory.readInt8MemoryStream(1000 + k)), tallennettu(k))
        Next
        ' after the write the live frames come again and carry the checksum of what was written
        cs.analogiaTaulukko(7) = 0
        StartTests.Odota(Function() cs.analogiaTaulukko(7) > 0 And cs.ecuSramCS16 = cs.checksum16stream, 10)
        Assert.True(cs.analogiaTaulukko(7) > 0)
        Assert.Equal(cs.checksum16stream, cs.ecuSramCS16)
    End Sub
    <Fact>
    Public Sub DatalogReadPutsTheEcusRecordsIntoKeruuAndOpensTheViewer()
        yhdista()
        tarkistusOhi()
        Dim keruu As String = IO.Path.Combine(Windows.Forms.Application.StartupPath, "keruu.txt")
        paaikkuna.C1Command106.PerformClick()
        StartTests.Odota(Function() Windows.Forms.Application.OpenForms.OfType(Of frmTkeruu).Any(), 30)
        Assert.True(Windows.Forms.Application.OpenForms.OfType(Of frmTkeruu).Any())
        Dim loki() As Byte = IO.File.ReadAllBytes(keruu)
        Assert.Equal(999 + 256 * 16, loki.Length)
        For tietue = 0 To 255
            Assert.Equal(99, CInt(loki(999 + 16 * tietue)))     ' VCC
        Next
        For Each katselu In Windows.Forms.Application.OpenForms.OfType(Of frmTkeruu).ToArray()
            katselu.Close()
        Next
    End Sub
    <Fact>
    Public Sub LiveFramesDecodeIntoThePanelAndTheGauges()
        yhdista()
        Array.Clear(cs.analogiaTaulukko, 0, cs.analogiaTaulukko.Length)
        StartTests.Odota(Function() cs.analogiaTaulukko(7) > 0 And cs.analogiaTaulukko(2) <> 0, 15)
        Assert.InRange(cs.analogiaTaulukko(7), 1000, 4000)     ' rpm
        Assert.InRange(cs.analogiaTaulukko(0), 0.5, 4.5)       ' throttle, V
        Assert.Equal(25.0, cs.analogiaTaulukko(2))             ' intake air
        Assert.InRange(cs.analogiaTaulukko(5), 20, 90)         ' engine
        paaikkuna.C1Command113.PerformClick()
        Dim mittarit = Windows.Forms.Application.OpenForms.OfType(Of frmMittarit).Single()
        StartTests.Odota(Function() mittarit.txtRpm.Text = Str(cs.analogiaTaulukko(7)) And mittarit.C1LinearGauge2.Value = 25, 3)
        Assert.Equal(Str(cs.analogiaTaulukko(7)), mittarit.txtRpm.Text)
        Assert.Equal(25.0, mittarit.C1LinearGauge2.Value)
        mittarit.Close()
    End Sub

    <Fact>
    Public Sub ShortFrameStrayAcknowledgmentAndAPortThatFailsLeaveTheTransfersAsTheyWere()
        ' a live frame that ends before the ECU's checksum keeps the last checksum
        Dim paneeli = CType(paaikkuna.Splitter1.Controls(0), frmAnalog)
        cs.tilaOnline = True
        cs.analogiaOK = True
        cs.ecuSramCS16 = 1234
        cs.analogiaTavuina = Enumerable.Repeat(CByte(7), 70).ToArray()
        paneeli.Timer1_Tick(Nothing, EventArgs.Empty)
        paneeli.Timer1_Tick(Nothing, EventArgs.Empty)
        Assert.Equal(1234, cs.ecuSramCS16)

        ' an acknowledgment that comes again after its entry was cleared matches no entry
        kaynnista("serial/pty-pair.sh", "46 /tmp/alvemex-46")
        paaikkuna.Comm1.CommPort = 46
        paaikkuna.Comm1.PortOpen = True
        cs.tiedonsiirto_online_lahetys = True
        IO.File.WriteAllBytes("/tmp/alvemex-46", {CByte(0), CByte(0), CByte(0), CByte(Asc("a"))})
        ' no message is pumped meanwhile: the handler is run here, once, as the event would run it
        For k = 1 To 200
            If paaikkuna.Comm1.InBufferCount = 4 Then Exit For
            Threading.Thread.Sleep(10)
        Next
        paaikkuna.Comm1.CommEvent = Comm64.COMMEVENTS.comEvReceive
        paaikkuna.Comm1_OnComm()
        Assert.Equal(0, cs.lahetysLukuOsoitin)
        cs.tiedonsiirto_online_lahetys = False
        paaikkuna.Comm1.PortOpen = False

        ' a port that does not open stops the write before it starts, with its error shown
        paaikkuna.Comm1.CommPort = 59
        paaikkuna.lahetaTiedosto()
        Assert.False(paaikkuna.tiedonsiirto_lahetys)
        Assert.Equal(0, cs.tiedonsiirtoValinta)
    End Sub

    <Fact>
    Public Sub ChecksumsCompareAndMapAndCommentEditsReachTheEcuOnline()
        yhdista()
        tarkistusOhi()
        Dim paneeli = CType(paaikkuna.Splitter1.Controls(0), frmAnalog)
        Assert.Equal(ecunMuisti(13631), CByte(memory.readInt8MemoryStream(1000 + 13631)))
        StartTests.Odota(Function() paneeli.lbl_ign.Text = "ECU vs FILE: OK", 20)
        Assert.Equal("ECU vs FILE: OK", paneeli.lbl_ign.Text)
        memory.saveInt16MemoryStream(1000 + 300, 4321)
        StartTests.Odota(Function() paneeli.lbl_ign.Text = "ECU vs FILE: !", 20)
        Assert.Equal("ECU vs FILE: !", paneeli.lbl_ign.Text)

        kartat.seosPerus()
        Dim kartta = paaikkuna.MdiChildren.OfType(Of chartForm).Single()
        kartta.DataGridView1(4, 1).Value = "3.2"
        StartTests.Kasittelija(kartta, "DataGridView1_CellEndEdit", Nothing, New Windows.Forms.DataGridViewCellEventArgs(4, 1))
        StartTests.Odota(Function() cs.lahetysLukuOsoitin = cs.lahetysKirjoitusOsoitin And Not cs.tiedonsiirto_online_lahetys, 10)
        paneeli.TextBoxA.Text = "TESTCAR"
        StartTests.Kasittelija(paneeli, "TextBoxA_LostFocus", Nothing, EventArgs.Empty)
        StartTests.Odota(Function() cs.lahetysLukuOsoitin = cs.lahetysKirjoitusOsoitin And Not cs.tiedonsiirto_online_lahetys, 10)
        kartta.Close()
        ' a second read copies in at its end what the ECU holds: the edits, and not the local word at 300
        paaikkuna.C1Command111.PerformClick()
        StartTests.Odota(Function() memory.readInt16MemoryStream(1000 + 300) <> 4321, 60)
        Assert.Equal(ecunMuisti(300) * 256 + ecunMuisti(301), memory.readInt16MemoryStream(1000 + 300))
        Assert.Equal(3200, memory.readInt16MemoryStream(1000 + (26 * 4 + 1) * 2))
        Assert.Equal("TESTCAR     ", String.Concat(Enumerable.Range(5350, 12).Select(Function(k) Chr(memory.readInt8MemoryStream(k)))))
    End Sub
End Class
