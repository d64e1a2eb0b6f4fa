' Main window of the tuning tool: it talks to the ECU over the serial control Comm1, holds the
' memory image in cs.muistiStream (a 1000-byte header followed by 16896 ECU bytes), loads and
' saves that image as .alv files and shows the connection state. lahetaData64 only sends, while
' lahetaData sends and then polls Comm1's input buffer for a reply of a given length. Loading or
' saving raises a cs flag and starts Timer2, which clears the flag on its single tick and calls
' lue_cs. Timer1 repaints the status bar and carries out the requests that other code leaves in
' the public fields avaaPortti, naytaValikko and tilaTeksti. frmMain_Load must create the blank
' image before lataaTiedosto runs, because lataaTiedosto pads to that image's length.
Imports ALVEMEX.ARM.ProcessNamespace
Imports C1.Win.C1FlexGrid
Imports System.IO.Ports
Imports System.Threading
Imports System.Net


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list: its timers stop with the form.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal sits in Finally, so it still runs when disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Friend WithEvents C1Command133 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink157 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command134 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandMenu9 As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink159 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink158 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink160 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command135 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink161 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command136 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink162 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command138 As C1.Win.C1Command.C1Command
    Friend WithEvents C1Command139 As C1.Win.C1Command.C1Command
    Friend WithEvents C1Command140 As C1.Win.C1Command.C1CommandControl
    Friend WithEvents C1Command137 As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink164 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CmdKnockThreshold As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink163 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CmdKnockBasic As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink165 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command141 As C1.Win.C1Command.C1Command
    Friend WithEvents C1Command142 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink169 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command145 As C1.Win.C1Command.C1Command
    Friend WithEvents C1Command144 As C1.Win.C1Command.C1Command
    Friend WithEvents C1Command147 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink167 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command143 As C1.Win.C1Command.C1Command
    Friend WithEvents C1Command146 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink173 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command149 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink174 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command150 As C1.Win.C1Command.C1Command
    Friend WithEvents C1Command148 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink175 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command151 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink176 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command152 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink166 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command153 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandMenu10 As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink171 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command155 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink177 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command157 As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink178 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command158 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink170 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command154 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink172 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command156 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink168 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command159 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink180 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command161 As C1.Win.C1Command.C1Command
    Friend WithEvents C1Command160 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink181 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command162 As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink179 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command163 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink182 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command164 As C1.Win.C1Command.C1Command

    Private sallipoltaFlash As Boolean
    Dim i As Long
    ''' <summary>
    ''' Timer1_Tick reads avaaPortti and naytaValikko, acts on each one once, and resets it to
    ''' False.
    ''' </summary>
    Public avaaPortti, tiedonsiirto_luku, tiedonkeruu_luku, tiedonsiirto_lahetys, naytaValikko As Boolean
    Public analogiaKysely As Boolean
    Public workerTila As String
    Dim instance As WebClient
    'asetetaan komentovalikon teksti
    Public tilaTeksti As String
    ''' <summary>
    ''' Timer1_Tick paints the status text in this colour only when it is not Color.Empty; otherwise
    ''' the label keeps its earlier colour.
    ''' </summary>
    Dim tilaVari As System.Drawing.Color

    Public laskuri, laskuri_cs As Integer
    Public tiedonsiirtoVirhe As Boolean

    Dim background_worker_busy As Boolean
    Dim background_worker2_busy As Boolean
    Dim luettuversio_ok As Integer
    Public msgClosing As String

    Public nimetTaul() As String
    Dim timer12_laskuri As Integer
    Private analogiNaytto As frmAnalog
    Public ports As String()
    Public kielitiedot As ProcessNamespace.AppProcess
    Public analogFileLoad As AnalogProcess
    Private luettuData As String
    Private Shared _serialPort As SerialPort
    ''' <summary>
    ''' Sends data and waits at most a second for vastauksenPituus bytes. Returns what came, "" when
    ''' nothing came; with vastauksenPituus 0 it returns "" at once.
    ''' </summary>
    Public Function lahetaData(ByVal vastauksenPituus As Integer, ByVal data As String) As String
        Dim vastaus As String = ""
        ' The data is sent before the zero check, so a call with length 0 still transmits and
        ' simply does not wait.
        lahetaData64(vastauksenPituus, data)
        If vastauksenPituus = 0 Then Return ""
        Dim alku As Date = Now
        ' Polls every 10 ms until the buffer holds the requested count or 1000 ms have passed,
        ' which is at most about a hundred sleeps.
        Do While Comm1.InBufferCount < vastauksenPituus And (Now - alku).TotalMilliseconds < 1000
            Thread.Sleep(10)
        Loop
        ' Each byte becomes one character through Chr, so a 23-byte reply gives a 23-character
        ' string.
        For Each tavu As Byte In Comm1.readBytes(vastauksenPituus)
            vastaus = vastaus & Chr(tavu)
        Next
        Return vastaus
    End Function

    ''' <summary>
    ''' Sends data, each character as the byte Asc gives, without waiting: the reply is handled in
    ''' Comm1_OnComm.
    ''' </summary>
    Public Sub lahetaData64(ByVal vastauksenPituus As Integer, ByVal data As String)
        ' An empty string gives an upper bound of -1, which makes a zero-length array, and the
        ' loop below does not run.
        Dim tavut(Len(data) - 1) As Byte
        For k = 1 To Len(data)
            ' And 255 keeps only the low byte of Asc, so a character whose code is above 255 goes
            ' out as its low 8 bits; "v" goes out as 118.
            tavut(k - 1) = Asc(Mid(data, k, 1)) And 255
        Next
        ' the Bluetooth connect leaves the port for the first send to open
        If Comm1.PortOpen = False Then Comm1.PortOpen = True
        ' a reply left from an earlier request is not this one's: the handlers count the bytes
        Comm1.InBufferCount = 0
        Comm1.writeBytes(tavut)
    End Sub

    ''' <summary>
    ''' Reads the ECU version into the hidden trace list.
    ''' </summary>
    Sub lueVersio()
        ' The reply string is added whatever its length, including "" after the one-second limit.
        ListBox1.Items.Add(lahetaData(23, "v"))
    End Sub

    ''' <summary>
    ''' After a full read: the bytes that Comm1_OnComm wrote into temp.txt at 1000 + ECU address go
    ''' to the same addresses of the memory image.
    ''' </summary>
    Sub kopioiTempTiedostoMuistiin()
        Dim tavut() As Byte = IO.File.ReadAllBytes(Application.StartupPath & "\temp.txt")
        ' The bound is the smaller of the file and image lengths, so a short temp file copies only
        ' what it holds and a long one cannot grow the image; a 5000-byte file fills positions 999
        ' to 4999.
        For k As Integer = 999 To Math.Min(tavut.Length, cs.muistiStream.Length) - 1
            cs.muistiStream.Position = k
            cs.muistiStream.WriteByte(tavut(k))
        Next
    End Sub

    ''' <summary>
    ''' Opens a tuning file (the memory image as it is) into cs.muistiStream.
    ''' </summary>
    Public Sub avaaTiedosto()
        OpenFileDialog1.Filter = "Alvatra (*.alv)|*.alv"
        OpenFileDialog1.FileName = ""
        ' Cancelling leaves the image and the labels untouched.
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        lataaTiedosto(OpenFileDialog1.FileName)
    End Sub

    Public Sub lataaTiedosto(ByVal tiedostonNimi As String)
        ' When nothing comes back, the current image, file name and flags all stay as they were.
        Dim uusi As IO.MemoryStream = memory.StreamToMemory(tiedostonNimi)
        If uusi Is Nothing Then Exit Sub
        ' A shorter file is padded with zero bytes up to the current image length; a longer file
        ' keeps its own length.
        If uusi.Length < cs.muistiStream.Length Then uusi.SetLength(cs.muistiStream.Length)
        ' The stream object is replaced rather than copied into, so any code still holding the old
        ' stream reference keeps the old image.
        cs.muistiStream = uusi
        cs.tiedostoAvattu = True
        cs.tiedostonnimiLyhyt = IO.Path.GetFileName(tiedostonNimi)
        lblFileName.Text = cs.tiedostonnimiLyhyt
        lbldate.Text = IO.File.GetLastWriteTime(tiedostonNimi).ToString
        ' the connect code keeps the version bytes at image offsets 100 and 101
        MyCal.EcuVersioByte1 = readInt8MemoryStream(101)
        MyCal.EcuVersioByte2 = readInt8MemoryStream(102)
        ' With byte1 2, a second byte of 150 gives 2.15 and a second byte of 5 gives 2.05.
        If MyCal.EcuVersioByte2 > 100 Then
            MyCal.EcuVersioDouble = MyCal.EcuVersioByte1 + MyCal.EcuVersioByte2 * 0.001
        Else
            MyCal.EcuVersioDouble = MyCal.EcuVersioByte1 + MyCal.EcuVersioByte2 * 0.01
        End If
        lue_cs()
        ' paivitaKartat stays True until Timer2's tick clears it.
        cs.paivitaKartat = True
        Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' Open editors store what they hold into the image, then the image is written as it is.
    ''' </summary>
    Public Sub tallennaTiedosto()
        ' The flag is raised before the dialog opens so editors can write their contents back
        ' first; DoEvents lets queued messages run before the modal dialog. If the user cancels,
        ' Timer2 still clears the flag.
        cs.tallennaKartat = True
        Timer2.Enabled = True
        Application.DoEvents()
        SaveFileDialog1.Filter = "Alvatra (*.alv)|*.alv"
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        kirjoitaTiedosto(SaveFileDialog1.FileName)
    End Sub

    Public Sub kirjoitaTiedosto(ByVal tiedostonNimi As String)
        ' ToArray copies the whole stream regardless of Position, and an existing file is
        ' overwritten; unlike lataaTiedosto, this leaves cs.tiedostoAvattu and lbldate unchanged.
        IO.File.WriteAllBytes(tiedostonNimi, cs.muistiStream.ToArray())
        cs.tiedostonnimiLyhyt = IO.Path.GetFileName(tiedostonNimi)
        lblFileName.Text = cs.tiedostonnimiLyhyt
    End Sub

    ''' <summary>
    ''' Start: the language and serial port choices back from the registry, the language texts, the
    ''' analog channels, a blank memory image and the analog panel inside Splitter1.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' GetValue gives Nothing when the key or value is absent, and the two-argument If then
        ' keeps the value already in cs.
        cs.kieliValinta = If(Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\Language", "Language", Nothing), cs.kieliValinta)
        ' Any value other than "1" checks the other item, so exactly one of the two items is
        ' checked.
        C1Command116.Checked = (cs.kieliValinta = "1")
        C1Command118.Checked = Not C1Command116.Checked
        cs.sarjaPortti = If(Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\communication", "comPort", Nothing), cs.sarjaPortti)
        ' Val turns a non-numeric stored value into 0.
        cs.bluetooth = Val(If(Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\communication", "bluetooth", Nothing), cs.bluetooth))

        kielitiedot = New AppProcess
        kielitiedot.LoadXml()
        kielitiedot.frmMainLang()
        ReDim nimetTaul(15)
        kielitiedot.frmMainCodeLang()
        kartat.kNimetTaul = kielitiedot.kartatLang
        kartat.kNimetTaulSettings = kielitiedot.kartatLangSettings

        analogFileLoad = New AnalogProcess
        analogFileLoad.LoadAnalogXml()
        kartat.analogChannelNames = analogFileLoad.channelNames
        kartat.analogChannelUnits = analogFileLoad.channelUnits
        kartat.analogChannelMin = analogFileLoad.channelMin
        kartat.analogChannelMax = analogFileLoad.channelMax
        kartat.analogChannelDes = analogFileLoad.channelDes

        ' tyhjä muistikuva: otsikko 0..998 ja ECU:n osoitteet 0..16895
        cs.muistiStream = New IO.MemoryStream
        ' 1000 + 16896 = 17896 bytes, all zero until a file or an ECU read fills them.
        cs.muistiStream.SetLength(1000 + 16896)
        cs.installDir = Application.StartupPath
        cs.paaikkunanKoko = Me.Width

        analogiNaytto = New frmAnalog
        ' A form must stop being top-level before it can be added to another control's Controls.
        analogiNaytto.TopLevel = False
        analogiNaytto.FormBorderStyle = FormBorderStyle.None
        analogiNaytto.Dock = DockStyle.Fill
        Splitter1.Controls.Add(analogiNaytto)
        analogiNaytto.Show()
        AddHandler Me.Disposed, AddressOf frmMain_Disposed
    End Sub

    ''' <summary>
    ''' The status bar: port, connection, file and ECU checksums and the text the transfers leave.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ToolStripStatusLabel4.Text = "ComPort: " & cs.sarjaPortti
        If cs.tilaOnline Then
            ToolStripStatusLabel3.Text = "Connection: OK"
            ToolStripStatusLabel3.BackColor = Color.LightGreen
            ' Online, both checksums show in hex side by side, so a value of 6699 appears as 1A2B;
            ' offline, only the file checksum shows.
            ToolStripStatusLabel2.Text = "ƒ(" & Hex(cs.checksum16stream) & " / " & Hex(cs.ecuSramCS16) & ")"
        Else
            ToolStripStatusLabel3.Text = "Connection: No connection"
            ToolStripStatusLabel3.BackColor = Color.Red
            ToolStripStatusLabel2.Text = "ƒ(" & Hex(cs.file_cs) & ")"
        End If
        If tilaTeksti <> "" Then
            ToolStripStatusLabel1.Text = tilaTeksti
            If tilaVari <> Color.Empty Then ToolStripStatusLabel1.BackColor = tilaVari
            ' Clearing the text makes each status text appear once; a later text replaces it on a
            ' following tick.
            tilaTeksti = ""
        End If
        If avaaPortti Then
            avaaPortti = False
            ' Only the port number is set, and only while the port is closed; Val("3") gives 3.
            If Not Comm1.PortOpen Then Comm1.CommPort = Val(cs.sarjaPortti)
        End If
        If naytaValikko Then
            naytaValikko = False
            C1MainMenu1.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' One shot after a bulk change of the image: the open editors have seen the flags by now.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Disabling the timer first makes this a single tick per Enabled = True, and lue_cs runs
        ' after both flags are already False.
        Timer2.Enabled = False
        cs.tallennaKartat = False
        cs.paivitaKartat = False
        lue_cs()
    End Sub

    Private Sub ToolStripStatusLabel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel1.Click
        ' This passes Nothing as the event args, so that handler cannot rely on e.
        C1Command53_Click(sender, Nothing)
    End Sub
End Class
