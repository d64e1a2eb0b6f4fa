Imports Xunit
Imports ALVEMEX.ARM

' The test plays the ECU itself on a pty pair (stubs/serial/pty-pair.sh, /dev/ttyS45) to send a
' damaged reply; needs socat and the modem-line shim.
Public Class ReadRetryTests
    Const Portti As Integer = 45
    ''' <summary>
    ''' This is the far end of the pty pair, which the test opens itself to act as the ECU.
    ''' </summary>
    Const Kauka As String = "/tmp/alv-far-45"

    <Fact>
    Public Sub DamagedReadPacketIsRequestedAgain()
        Dim paaikkuna = StartTests.Kaynnissa()
        Dim skripti As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/serial/pty-pair.sh"))
        Dim kaynnistys = Process.Start(New ProcessStartInfo("bash", """" & skripti & """ " & Portti & " " & Kauka) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim rivi As String = kaynnistys.StandardOutput.ReadLine()
        ' The script's first output line ends with "=" and the socat process id. That process is
        ' killed in the Finally block.
        Dim socat = Process.GetProcessById(CInt(rivi.Substring(rivi.LastIndexOf("="c) + 1)))
        cs.bluetooth = 0
        cs.KeruuModedefault = True
        ' A buffer size of 1 lets each byte pass through at once. Separate read and write streams
        ' share the one device.
        Dim sisaan As New IO.FileStream(Kauka, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite, 1)
        Dim ulos As New IO.FileStream(Kauka, IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite, 1)
        Dim saapuneet As New Concurrent.ConcurrentQueue(Of Byte)
        ' The background thread queues every byte the program sends. It stops at end of stream or
        ' on the exception raised once socat is killed, and it does not keep the test process
        ' alive.
        Dim lukija As New Threading.Thread(Sub()
                                                Try
                                                    Do
                                                        Dim b As Integer = sisaan.ReadByte()
                                                        If b < 0 Then Exit Do
                                                        saapuneet.Enqueue(CByte(b))
                                                    Loop
                                                Catch
                                                End Try
                                            End Sub) With {.IsBackground = True}
        lukija.Start()
        ' The function waits up to 5 s for three bytes and takes exactly three, which is one read
        ' request: "r" and a two-byte address.
        Dim pyynto = Function() As String
                         StartTests.Odota(Function() saapuneet.Count >= 3, 5)
                         Dim s As String = ""
                         Dim b As Byte
                         Do While Len(s) < 3 AndAlso saapuneet.TryDequeue(b)
                             s = s & Chr(b)
                         Loop
                         Return s
                     End Function
        Dim vastaa = Sub(ByVal tarkiste As Integer)
                         ' The reply is 66 bytes: "r", the data bytes 1 to 64, and the checksum.
                         Dim data(65) As Byte
                         data(0) = Asc("r")
                         For k = 1 To 64
                             data(k) = CByte(k)
                         Next
                         data(65) = CByte(tarkiste)
                         ulos.Write(data, 0, data.Length)
                         ulos.Flush()
                     End Sub
        Try
            paaikkuna.Comm1.CommPort = Portti
            paaikkuna.lueTiedostoEcusta()
            Assert.Equal("r" & Chr(0) & Chr(0), pyynto())
            ' The correct checksum starts at 1 and XORs the data bytes. The XOR of 1 to 64 is 64,
            ' so the result is 65. The damaged checksum is 65 Xor &H55 = 20.
            Dim oikea As Integer = 1
            For k = 1 To 64
                oikea = oikea Xor k
            Next
            vastaa(oikea Xor &H55)
            ' After the damaged reply the same address 0 must be requested again. Only the correct
            ' reply moves the request on by 64 bytes.
            Assert.Equal("r" & Chr(0) & Chr(0), pyynto())
            vastaa(oikea)
            Assert.Equal("r" & Chr(0) & Chr(64), pyynto())
        Finally
            ' This cleanup runs even when an assertion fails, so the port is closed and socat
            ' ended for the next test.
            StartTests.Offline()
            paaikkuna.Comm1.PortOpen = False
            socat.Kill()
        End Try
    End Sub
End Class
