''' <summary>
''' The flash loader's main window: the serial settings dialog makes the handshake and puts the ECU
''' into its bootloader, then avaaTiedosto sends the chosen firmware file in 64-byte blocks.
''' Bootloader commands after "gobl" (each packet closed with laskePakettiinCS):
'''   "w" + block number (int16toString) + 64 data bytes; reply 1 byte = laskeCS(data)
'''   "c" + block count (int16toString) + file checksum (lueTiedostonCS); reply 2 bytes = blocks
'''   written (stringTo16Num), the same as the count when the flash is done.
''' </summary>
Public Class frmMain

    Public ports As String()

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' /dev/ttySn (Mono) is listed as COMn, the form the settings dialog reads
        ports = System.IO.Ports.SerialPort.GetPortNames().Select(Function(p) p.Replace("/dev/ttyS", "COM")).ToArray()
        Comm1.Settings = "115200,n,8,1"
        Comm1.rThreshold = 0
    End Sub

    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        frmAsetusSarjaportti.ShowDialog()
        If sulje Then Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmAsetusSarjaportti.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sends data and waits at most a second for vastauksenPituus bytes; returns what came, "" for none.
    ''' </summary>
    Public Function lahetaData(ByVal vastauksenPituus As Integer, ByVal data As String) As String
        Dim tavut(Len(data) - 1) As Byte
        For k = 1 To Len(data)
            tavut(k - 1) = Asc(Mid(data, k, 1)) And 255
        Next
        ' a reply left from an earlier request is not this one's
        Comm1.InBufferCount = 0
        Comm1.writeBytes(tavut)
        Dim vastaus As String = ""
        If vastauksenPituus = 0 Then Return ""
        Dim alku As Date = Now
        Do While Comm1.InBufferCount < vastauksenPituus And (Now - alku).TotalMilliseconds < 1000
            System.Threading.Thread.Sleep(10)
        Loop
        For Each tavu As Byte In Comm1.readBytes(vastauksenPituus)
            vastaus = vastaus & Chr(tavu)
        Next
        Return vastaus
    End Function

    ''' <summary>
    ''' Chooses a firmware file and flashes it through the bootloader.
    ''' </summary>
    Public Sub avaaTiedosto()
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ohjelmoi(OpenFileDialog1.FileName)
    End Sub

    Public Sub ohjelmoi(ByVal nimi As String)
        Dim tiedosto() As Byte = IO.File.ReadAllBytes(nimi)
        Dim lohkoja As Integer = (tiedosto.Length + 63) \ 64
        Label1.Text = IO.Path.GetFileName(nimi)
        ProgressBar1.Maximum = lohkoja + 1
        ProgressBar1.Value = 0
        Dim tiedostonCS As Integer = lueTiedostonCS(lohkoja * 64, nimi)
        If Comm1.PortOpen = False Then Comm1.PortOpen = True
        Comm1.InBufferCount = 0
        For lohko As Integer = 0 To lohkoja - 1
            Dim data As String = ""
            For k As Integer = lohko * 64 To lohko * 64 + 63
                If k < tiedosto.Length Then data = data & Chr(tiedosto(k)) Else data = data & Chr(0)
            Next
            Dim yritys As Integer = 0
            Do
                Dim vastaus As String = lahetaData(1, laskePakettiinCS("w" & int16toString(lohko) & data))
                If vastaus <> "" AndAlso Asc(vastaus) = laskeCS(data) Then Exit Do
                yritys = yritys + 1
                If yritys = 3 Then
                    MsgBox("Tiedonsiirtovirhe, yritä uudelleen.")
                    Comm1.PortOpen = False
                    Exit Sub
                End If
            Loop
            ProgressBar1.Value = lohko + 1
            Application.DoEvents()
        Next
        Dim valmis As String = lahetaData(2, laskePakettiinCS("c" & int16toString(lohkoja) & Chr(tiedostonCS)))
        ProgressBar1.Value = ProgressBar1.Maximum
        Comm1.PortOpen = False
        If Len(valmis) = 2 AndAlso stringTo16Num(valmis) = lohkoja Then
            MsgBox("Ohjelmointi valmis: " & Str(lohkoja * 64) & " tavua")
        Else
            MsgBox("Tiedonsiirtovirhe, yritä uudelleen.")
        End If
    End Sub
End Class
