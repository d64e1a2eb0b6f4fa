Imports Xunit
Imports ALVEMEX.ARM

' The program keeps its state in modules and in frmMain's default instance, so the tests take turns.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests
    ''' <summary>
    ''' The program reads its data files beside the running exe, which for the tests is the test host.
    ''' </summary>
    ''' <summary>
    ''' Answers the program's message boxes with their default button, as a user would.
    ''' </summary>
    Public Shared Function ViestitKuitataan() As Windows.Forms.Timer
        Dim ajastin As New Windows.Forms.Timer With {.Interval = 300}
        AddHandler ajastin.Tick, Sub()
                                     For Each ikkuna In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).ToArray()
                                         If ikkuna.GetType().Name.Contains("MessageBox") Then ikkuna.Close()
                                     Next
                                 End Sub
        ajastin.Start()
        Return ajastin
    End Function

    ''' <summary>
    ''' Offline with an empty send queue, so no timer of the main window sends on a port that is gone,
    ''' and with no write, opened file, closing of the maps or transfer window pending, as after a start.
    ''' </summary>
    Public Shared Sub Offline()
        cs.uudelleenLahetys = False
        cs.tiedostoAvattu = False
        cs.tiedonsiirto_online_lahetys = False
        cs.closeAllMaps = False
        cs.tilaOnline = False
        cs.tilaOnline_valinta = False
        cs.tiedonsiirtoValinta = 0
        cs.lahetysKirjoitusOsoitin = 0
        cs.lahetysLukuOsoitin = 0
        Array.Clear(cs.lahetysCircularBuffer, 0, cs.lahetysCircularBuffer.Length)
        ' a transfer window closes itself on its next tick once no transfer is under way
        Odota(Function() Not Windows.Forms.Application.OpenForms.OfType(Of frmCommunication).Any(), 2)
    End Sub

    ''' <summary>
    ''' Pumps the program's messages until valmis holds or the seconds run out.
    ''' </summary>
    Public Shared Sub Odota(ByVal valmis As Func(Of Boolean), ByVal sekunnit As Double)
        Dim alku As Date = Now
        Do While Not valmis() And (Now - alku).TotalSeconds < sekunnit
            Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' The program started and offline, over a blank memory image: its main window.
    ''' </summary>
    Public Shared Function Kaynnissa() As frmMain
        TiedostotOhjelmanViereen()
        Offline()
        Dim paaikkuna = Global.ALVEMEX.ARM.My.MyProject.Forms.frmMain
        paaikkuna.Show()
        cs.muistiStream = New IO.MemoryStream(New Byte(1000 + 16895) {})
        Return paaikkuna
    End Function

    ''' <summary>
    ''' Runs a form's private handler with these arguments, where a click or key would not reach it.
    ''' </summary>
    Public Shared Sub Kasittelija(ByVal lomake As Object, ByVal nimi As String, ByVal ParamArray argumentit() As Object)
        lomake.GetType().GetMethod(nimi, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lomake, argumentit)
    End Sub

    ''' <summary>
    ''' A window message (a key, a mouse button) as the control gets it from the window system.
    ''' </summary>
    Public Shared Sub Viesti(ByVal ohjain As Windows.Forms.Control, ByVal viesti As Integer, ByVal wParam As Integer, ByVal lParam As Integer)
        Dim m = Windows.Forms.Message.Create(ohjain.Handle, viesti, New IntPtr(wParam), New IntPtr(lParam))
        ohjain.GetType().GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ohjain, New Object() {m})
    End Sub

    ''' <summary>
    ''' Drops the main window, so that its next use makes a new one as a start does. Its pages are
    ''' closed first: disposed with it, they would keep their page flags set and never be built again.
    ''' </summary>
    Public Shared Sub PaaikkunaPois()
        For Each sivu In Global.ALVEMEX.ARM.My.MyProject.Forms.frmMain.MdiChildren
            sivu.Close()
        Next
        Global.ALVEMEX.ARM.My.MyProject.Forms.frmMain = Nothing
    End Sub

    Public Shared Sub TiedostotOhjelmanViereen()
        For Each kansio In {"lang", "sensors"}
            IO.Directory.CreateDirectory(IO.Path.Combine(Windows.Forms.Application.StartupPath, kansio))
            For Each tiedosto In IO.Directory.GetFiles(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, kansio))
                IO.File.Copy(tiedosto, IO.Path.Combine(Windows.Forms.Application.StartupPath, kansio, IO.Path.GetFileName(tiedosto)), True)
            Next
        Next
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "analog.xml"), IO.Path.Combine(Windows.Forms.Application.StartupPath, "analog.xml"), True)
    End Sub

    <Fact>
    Public Sub StartReadsTheLanguageChoiceAndLoadsTextsChannelsImageAndPanel()
        TiedostotOhjelmanViereen()
        For Each kieli As String In {"1", "0"}
            Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\Language", "Language", kieli)
            PaaikkunaPois()
            Dim paaikkuna = Global.ALVEMEX.ARM.My.MyProject.Forms.frmMain
            paaikkuna.Show()
            Assert.Equal(If(kieli = "1", "Avaa säätötiedosto", "Open tuning file"), paaikkuna.C1CommandLink37.Text)
            Assert.Equal(kieli = "1", paaikkuna.C1Command116.Checked)
            Assert.Equal(If(kieli = "1", "Suljetaanko ohjelma?", "Close the program?"), paaikkuna.msgClosing)
            Assert.Equal(If(kieli = "1", "Seos: Peruskartta", "Fuel: Basic map"), kartat.kNimetTaul(0))
            Assert.Equal("Analog 1", kartat.analogChannelNames(0))
            Assert.True(cs.muistiStream.Length >= 999 + 16896)
            Assert.IsType(Of frmAnalog)(paaikkuna.Splitter1.Controls(0))
        Next
        ' the serial port and Bluetooth choice are saved as given, for the next start to read
        Dim portti As String = cs.sarjaPortti
        cs.sarjaPortti = "3"
        asetus.tallennaComPortti("7", 1)
        Assert.Equal("7", Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\communication", "comPort", Nothing))
        Assert.Equal(" 1", Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\communication", "bluetooth", Nothing))
        cs.sarjaPortti = portti
        asetus.tallennaComPortti(portti, 0)
    End Sub
End Class
