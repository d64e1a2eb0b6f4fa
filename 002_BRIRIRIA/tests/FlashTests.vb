Imports Xunit
Imports BRIRIRIA

' Against the ECU stand-in (stubs/ecu/start.sh) on /dev/ttyS44; needs socat and the modem-line shim.
Public Class FlashTests
    ''' <summary>
    ''' Serial port number handed to the script and listed to the program as COM44.
    ''' </summary>
    Const Portti As Integer = 44

    <Fact>
    Public Sub HandshakeEntersTheBootloaderAndTheFirmwareArrivesWhole()
        Dim muisti As String = IO.Path.GetTempFileName()
        Dim skripti As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/ecu/start.sh"))
        Dim kaynnistys = Process.Start(New ProcessStartInfo("bash", """" & skripti & """ " & Portti & " " & muisti) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Reads the script's first output line and keeps the numbers after socat= and ecu=, in
        ' line order, as the process IDs to kill afterwards.
        Dim prosessit = kaynnistys.StandardOutput.ReadLine().Split(" "c).Where(Function(s) s.StartsWith("socat=") Or s.StartsWith("ecu=")).Select(Function(s) CInt(s.Split("="c)(1))).ToList()
        ' the program's message boxes and the file dialog are answered with their default button
        Dim kuittaus As New Windows.Forms.Timer With {.Interval = 300}
        ' Ticks run only while the message loop is pumped, as inside a ShowDialog call or
        ' Application.DoEvents, and each closes every open form whose Modal is True.
        AddHandler kuittaus.Tick, Sub()
                                      For Each ikkuna In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).ToArray()
                                          If ikkuna.Modal Then ikkuna.Close()
                                      Next
                                  End Sub
        kuittaus.Start()
        Try
            Dim lataaja = Global.BRIRIRIA.My.MyProject.Forms.frmMain
            ' The main form is never shown, so its Load handler does not run; ports and Settings
            ' are set here the way it would set them.
            lataaja.ports = {"COM" & Portti}
            lataaja.Comm1.Settings = "115200,n,8,1"
            Dim asetus As New frmAsetusSarjaportti
            asetus.Show()
            ' a click ticks the row, then selects it
            asetus.CheckedListBox1.SetItemChecked(0, True)
            asetus.CheckedListBox1.SelectedIndex = 0
            asetus.Button1.PerformClick()

            ' The upper bound 64 * 5 + 10 gives 331 bytes, so ohjelmoi sends (331 + 63) \ 64 = 6
            ' blocks.
            Dim firmware(64 * 5 + 10) As Byte
            For k = 0 To firmware.Length - 1
                firmware(k) = CByte((k * 31 + 7) Mod 256)
            Next
            Dim tiedosto As String = IO.Path.GetTempFileName()
            IO.File.WriteAllBytes(tiedosto, firmware)
            lataaja.ohjelmoi(tiedosto)

            Dim saatu() As Byte = IO.File.ReadAllBytes(muisti & ".firmware")
            ' Six blocks of 64 make 384 bytes; the last 53 are the zero padding ohjelmoi sends, so
            ' only the first 331 are compared.
            Assert.Equal(64 * 6, saatu.Length)
            Assert.Equal(firmware, saatu.Take(firmware.Length).ToArray())
            Assert.Equal(lataaja.ProgressBar1.Maximum, lataaja.ProgressBar1.Value)
            IO.File.Delete(tiedosto)
            IO.File.Delete(muisti & ".firmware")

            ' with the unit silent the try ends with the port closed, ready for the next try
            Process.GetProcessById(prosessit.Last()).Kill()
            asetus = New frmAsetusSarjaportti
            asetus.Show()
            asetus.CheckedListBox1.SetItemChecked(0, True)
            asetus.Button1.PerformClick()
            Assert.False(lataaja.Comm1.PortOpen)
        Finally
            kuittaus.Dispose()
            ' The process killed earlier is gone, so GetProcessById throws for it and the empty
            ' Catch skips it.
            For Each p In prosessit
                Try
                    Process.GetProcessById(p).Kill()
                Catch
                End Try
            Next
            IO.File.Delete(muisti)
        End Try
    End Sub
End Class
