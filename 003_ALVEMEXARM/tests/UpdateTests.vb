Imports Xunit
Imports ALVEMEX.ARM

' Against the update server stand-in (stubs/update-server/serve.py), reached through http_proxy.
Public Class UpdateTests
    ''' <summary>
    ''' The same port is handed to the server and used in the proxy address.
    ''' </summary>
    Const Portti As Integer = 8931

    Private Shared Function tarkista(ByVal tarjottu As String) As frmUpdate
        ' A separate temp folder for each offered version holds wy/update.txt, which contains only
        ' that version string.
        Dim kansio As String = IO.Path.Combine(IO.Path.GetTempPath(), "paivitys" & tarjottu)
        IO.Directory.CreateDirectory(IO.Path.Combine(kansio, "wy"))
        IO.File.WriteAllText(IO.Path.Combine(kansio, "wy/update.txt"), tarjottu)
        ' The script sits five directory levels above the test output folder.
        Dim palvelin As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/update-server/serve.py"))
        ' The paths are quoted in case they contain spaces.
        Dim p = Process.Start(New ProcessStartInfo("python3", """" & palvelin & """ " & Portti & " """ & kansio & """") With {.UseShellExecute = False})
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & Portti)
        Try
            ' This gives the server time to start listening before the check begins.
            Threading.Thread.Sleep(700)
            IO.File.Delete(IO.Path.Combine(My.Application.Info.DirectoryPath, "update.txt"))
            Dim ikkuna As New frmUpdate
            ikkuna.Show()
            ' The test waits up to 10 s for LinkLabel2 to appear, which it treats as the check
            ' being finished.
            StartTests.Odota(Function() ikkuna.LinkLabel2.Visible, 10)
            Return ikkuna
        Finally
            ' Finally stops the server even if opening the form throws.
            p.Kill()
        End Try
    End Function

    <Fact>
    Public Sub NewerVersionIsOfferedAndTheSameIsNot()
        Dim nykyinen As String = GetType(frmUpdate).Assembly.GetName().Version.ToString
        Dim uudempi = tarkista("9.9.9.9")
        Assert.Equal("Uusin säätöohjelma versio saatavilla:9.9.9.9", uudempi.Label3.Text)
        Assert.True(uudempi.Button1.Visible)
        uudempi.Close()
        Dim sama = tarkista(nykyinen)
        Assert.Equal("Sinulla on uusin versio: " & nykyinen, sama.Label1.Text)
        Assert.False(sama.Button1.Visible)
        sama.Close()
    End Sub
End Class
