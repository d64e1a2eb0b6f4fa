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
        StartTests.TiedostotOhjelmanViereen()
        StartTests.Offline()
        Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\Language", "Language", "0")
        For k = 0 To ecunMuisti.Length - 1
            ecunMuisti(k) = CByte((k * 13) Mod 251)
        Next
        IO.File.WriteAllBytes(muisti, ecunMuisti)
        Dim skripti As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/ecu/start.sh"))
        Dim kaynnistys = Process.Start(New ProcessStartInfo("bash", """" & skripti & """ " & Portti & " " & muisti) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        For Each osa In kaynnistys.StandardOutput.ReadLine().Split(" "c).Where(Function(s) s.StartsWith("socat=") Or s.StartsWith("ecu="))
            prosessit.Add(CInt(osa.Split("="c)(1)))
        Next
        Global.ALVEMEX.ARM.My.MyProject.Forms.frmMain = Nothing
        paaikkuna = Global.ALVEMEX.ARM.My.MyProject.Forms.frmMain
        paaikkuna.Show()
        cs.tiedonsiirtoValinta = 0
        cs.lahetysKirjoitusOsoitin = 0
        cs.lahetysLukuOsoitin = 0
        cs.muistiStream = New IO.MemoryStream(New Byte(1000 + 16895) {})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        kuittaus.Dispose()
        paaikkuna.Timer4.Enabled = False
        paaikkuna.Timer9.Enabled = False
        StartTests.Offline()
        paaikkuna.Comm1.PortOpen = False
        ' a fresh main window for the next test: this one's timers would use the port again
        Global.ALVEMEX.ARM.My.MyProject.Forms.frmMain = Nothing
        For Each p In prosessit
            Try
                Process.GetProcessById(p).Kill()
            Catch
            End Try
        Next
        IO.File.Delete(muisti)
    End Sub

    Private Function yhdista() As frmAsetusSarjaportti
        Dim asetus As New frmAsetusSarjaportti
        asetus.MdiParent = paaikkuna
        asetus.Show()
        asetus.CheckedListBox1.SetItemChecked(asetus.CheckedListBox1.Items.IndexOf("COM" & Portti), True)
        asetus.Button1.PerformClick()
        Return asetus
    End Function

    <Fact>
    Public Sub ConnectReadsTheVersionSerialNumberAndModelAndOfflineEndsIt()
        Dim asetus = yhdista()
        Assert.Equal(7.7, MyCal.EcuVersioDouble, 3)
        Assert.Equal("7. 70", Trim(cs.swVersio))
        Assert.True(cs.KeruuModedefault)
        Assert.Equal(12345, CInt(cs.sarjanumero))
        Assert.Equal("ONLINE", paaikkuna.ToolStripStatusLabel1.Text)
        StartTests.Odota(Function() cs.tilaOnline, 5)
        Assert.True(cs.tilaOnline)
        asetus.Button2.PerformClick()
        Assert.Equal("OFFLINE", paaikkuna.ToolStripStatusLabel1.Text)
        Assert.False(cs.tilaOnline)
    End Sub

    <Fact>
    Public Sub ReadAllFillsTheImageAndSendAllFillsTheEcu()
        yhdista()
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
    End Sub
    <Fact>
    Public Sub DatalogReadPutsTheEcusRecordsIntoKeruuAndOpensTheViewer()
        yhdista()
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
End Class
