''' <summary>
''' Lets the user pick a serial port from a checked list, saves it and connects to the device to
''' read its identity. On load and on each Timer1 tick, haePortit rebuilds the list from the
''' system's port names and re-ticks the saved port, while SelectedIndexChanged leaves only the
''' clicked item ticked. Button1 runs tilaOnlineLueversio, which saves the choice through TALLENNA,
''' configures frmMain.Comm1, sends a "v" query and parses fixed character positions of the reply
''' into version, hardware, serial number and date fields on cs. Button2 saves the port and marks
''' the state offline. All state is shared through cs and frmMain.
''' </summary>
Public Class frmAsetusSarjaportti

    ''' <summary>
    ''' Indexes 0-2 label the group box and buttons, 3 is shown when no port is ticked, and 4 is
    ''' shown when the reply's identity prefix does not match.
    ''' </summary>
    Dim nimetTaul() As String = frmMain.kielitiedot.frmAsetusSarjaporttiLang()

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        tilaOnlineLueversio()
    End Sub
    Private Sub tilaOnlineLueversio()
        ' The flag is set before TALLENNA runs, so it is saved together with the port.
        If Me.CheckBox1.Checked = True Then
            cs.bluetooth = 1
        Else
            cs.bluetooth = 0
        End If

        ' The port is closed first so that Settings and CommPort can be changed below.
        If frmMain.Comm1.PortOpen = True Then
            frmMain.Comm1.PortOpen = False
        End If
        Dim portti As String = ""

        Dim i As Integer
        ' If several items are ticked, the last one wins. Characters 4-5 give the port number:
        ' "COM3" gives "3" and "COM12" gives "12".
        For i = 0 To Me.CheckedListBox1.Items.Count - 1
            If Me.CheckedListBox1.GetItemCheckState(i) = CheckState.Checked Then

                portti = Me.CheckedListBox1.Items(i).ToString()
                portti = Mid(portti, 4, 2)
            End If
        Next
        portti = Trim(portti)
        If portti = "" Then
            MsgBox(nimetTaul(3))
            Exit Sub
        End If

        ' TALLENNA copies the ticked port into cs.sarjaPortti, which CommPort reads a few lines
        ' below.
        TALLENNA()

        ' 115200 baud, no parity, 8 data bits, 1 stop bit.
        frmMain.Comm1.Settings = "115200,n,8,1"
        frmMain.Comm1.Handshaking = 0 'Comm64.FLOWTYPES.None
        frmMain.Comm1.OutBufferSize = 1024
        frmMain.Comm1.sThreshold = 1
        frmMain.Comm1.InBufferSize = 4096
        frmMain.Comm1.rThreshold = 1
        frmMain.Comm1.InputLen = 0

        frmMain.Comm1.CommPort = cs.sarjaPortti


        Try

            ' In Bluetooth mode the port is not opened here. Instead, the connecting form is shown
            ' for three seconds.
            If cs.bluetooth = 1 Then

            Else
                If frmMain.Comm1.PortOpen = False Then
                    frmMain.Comm1.PortOpen = True
                End If
            End If
            Dim fconnect As New frmConnecting
            If cs.bluetooth = 1 Then

                fconnect.Show()
                ' Update paints the form now, because the Sleep that follows blocks the UI thread.
                fconnect.Update()


                System.Threading.Thread.Sleep(3000)

                fconnect.Dispose()
            End If

            cs.tilaOnline_valinta = True

            TALLENNA()


            ' The same guard as above, applied to the value just stored by the second TALLENNA.
            If cs.sarjaPortti = "" Then
                MsgBox(nimetTaul(3))
                Exit Sub
            End If
            frmMain.Comm1.CommPort = cs.sarjaPortti

            ' Reply layout by position: 1-11 identity, 12-13 software version, 14-15 hardware
            ' version, 16-19 serial number, 20-23 manufacture date.
            Dim vastaus As String = frmMain.lahetaData(23, "v")


            If Mid(vastaus, 1, 11) = "AlvatraARM3" Then

            Else
                MsgBox(nimetTaul(4))
                Exit Sub
            End If

            Dim merkki As String

            Dim tavuluku As Integer
            merkki = Mid(vastaus, 12, 1)  ' 1 alin versio

            ' The two software version bytes are also written to the memory stream at offsets 100
            ' and 101. A missing byte is written as 0.
            cs.muistiStream.Position = 100
            If merkki = "" Then
                cs.swVersio = "?"

                cs.muistiStream.WriteByte(0)

            Else
                cs.muistiStream.WriteByte(Asc(merkki))
                tavuluku = Asc(merkki)
                cs.swVersio = Str(tavuluku)

            End If
            ' If character 12 is missing, tavuluku still holds its initial 0.
            cs.MyCal.EcuVersioByte1 = tavuluku
            merkki = Mid(vastaus, 13, 1)  ' 1 rev

            cs.muistiStream.Position = 101
            If merkki = "" Then
                cs.swVersio = cs.swVersio & "?"
                cs.muistiStream.WriteByte(0)
                tavuluku = 0
            Else
                cs.muistiStream.WriteByte(Asc(merkki))
                tavuluku = Asc(merkki)
                cs.swVersio = cs.swVersio & "." & Str(tavuluku)

            End If
            cs.MyCal.EcuVersioByte2 = tavuluku

            ' A revision above 100 counts as thousandths, otherwise as hundredths: major 2 with
            ' rev 5 gives 2.05, and rev 150 gives 2.15.
            If cs.MyCal.EcuVersioByte2 > 100 Then
                cs.MyCal.EcuVersioDouble = cs.MyCal.EcuVersioByte1 + cs.MyCal.EcuVersioByte2 * 0.001
            Else

                cs.MyCal.EcuVersioDouble = cs.MyCal.EcuVersioByte1 + cs.MyCal.EcuVersioByte2 * 0.01

            End If

            merkki = Mid(vastaus, 14, 1)  ' 1 hw versio
            If merkki = "" Then
                cs.hwVersio = "?"

            Else

                tavuluku = Asc(merkki)
                cs.hwVersio = Str(tavuluku)
            End If
            merkki = Mid(vastaus, 15, 1)  ' 1 hw versio
            If merkki = "" Then

                cs.hwVersio = cs.hwVersio & "?"
            Else

                tavuluku = Asc(merkki)
                cs.hwVersio = cs.hwVersio & "." & Str(tavuluku)

            End If
            cs.swVersio = Trim(cs.swVersio)

            ' Only the first character of the text is tested, so any version string starting with
            ' "9" selects False.
            If Mid(cs.swVersio, 1, 1) = "9" Then
                cs.KeruuModedefault = False
            Else
                cs.KeruuModedefault = True
            End If

            ' The serial number is assembled big-endian from characters 16-19. Bytes 0,1,2,3 give
            ' ((0<<8+1)<<8+2)<<8+3 = 66051.
            cs.sarjanumero = 0
            merkki = Mid(vastaus, 16, 1)

            If merkki = "" Then
                cs.sarjanumero = "0"
            Else

                cs.sarjanumero = cs.sarjanumero + Asc(merkki)

            End If


            merkki = Mid(vastaus, 17, 1)
            ' Each shift moves the bytes gathered so far up one byte before the next one is added.
            cs.sarjanumero = cs.sarjanumero << 8

            If merkki = "" Then
                cs.sarjanumero = cs.sarjanumero + "0"
            Else

                cs.sarjanumero = cs.sarjanumero + Asc(merkki)

            End If


            merkki = Mid(vastaus, 18, 1)

            cs.sarjanumero = cs.sarjanumero << 8

            If merkki = "" Then
                cs.sarjanumero = cs.sarjanumero + "0"
            Else

                cs.sarjanumero = cs.sarjanumero + Asc(merkki)

            End If
            merkki = Mid(vastaus, 19, 1)
            cs.sarjanumero = cs.sarjanumero << 8

            If merkki = "" Then
                cs.sarjanumero = cs.sarjanumero + "0"
            Else

                cs.sarjanumero = cs.sarjanumero + Asc(merkki)

            End If

            ' The message chosen depends only on KeruuModedefault, as set from the version text
            ' above.
            If cs.KeruuModedefault = True Then
                MsgBox("Connected ALVATRA X32/32")

            Else

                MsgBox("Connected ALVATRA PRO 32")
            End If

            ' Day and month are single bytes. The year is two bytes, high*256+low, so bytes 1 and
            ' 10 give 266.
            merkki = Mid(vastaus, 20, 1)
            If merkki = "" Then
                cs.valmistusPaiva = "?"
            Else

                cs.valmistusPaiva = Asc(merkki)

            End If
            merkki = Mid(vastaus, 21, 1)
            If merkki = "" Then
                cs.valmistusKK = "?"
            Else

                cs.valmistusKK = Asc(merkki)

            End If
            merkki = Mid(vastaus, 22, 1)
            If merkki = "" Then
                cs.valmistusVuosi = "?"
            Else

                cs.valmistusVuosi = Asc(merkki) * 256

            End If
            merkki = Mid(vastaus, 23, 1)
            If merkki = "" Then
                cs.valmistusVuosi = cs.valmistusVuosi + "?"
            Else

                cs.valmistusVuosi = cs.valmistusVuosi + Asc(merkki)

            End If
            Debug.WriteLine(vastaus)

            ' Success path: the main window shows ONLINE, Timer9 starts, this form closes and its
            ' open flag from Load is cleared.
            frmMain.ToolStripStatusLabel1.Text = "ONLINE"
            frmMain.ToolStripStatusLabel1.BackColor = Color.Green
            frmMain.Timer9.Enabled = True
            Me.Close()
            cs.lomakeTaulukko(1) = False

            frmMain.naytaValikko = True
            frmMain.Timer4.Enabled = True
        Catch
            ' Any exception, such as a failed port open, is shown and the form stays open.
            MsgBox(ErrorToString)
        End Try

    End Sub

    Private Sub frmAsetusSarjaportti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Marks this form as open. Button2 and a successful connect clear the flag.
        cs.lomakeTaulukko(1) = True

        haePortit()
        AsetaKielitiedot()
        Me.Timer1.Enabled = True

    End Sub
    Sub haePortit()
        Dim ix As Integer

        If cs.bluetooth = 1 Then
            Me.CheckBox1.Checked = True
        End If

        frmMain.ports = System.IO.Ports.SerialPort.GetPortNames().Select(Function(p) p.Replace("/dev/ttyS", "COM")).ToArray()  ' /dev/ttySn (Mono) listed as COMn
        Try
            Me.CheckedListBox1.Items.Clear()


            For Each port As String In frmMain.ports

                ' A name whose fifth character is "i" is cut to four characters, so "COM3i"
                ' becomes "COM3".
                If Mid(port, 5, 1) = "i" Then
                    port = Mid(port, 1, 4)
                End If
                Me.CheckedListBox1.Items.Add(port)

            Next


        Catch
            MsgBox(ErrorToString)
        End Try

        Try
            Dim portti As String
            For ix = 0 To Me.CheckedListBox1.Items.Count - 1


                portti = Me.CheckedListBox1.Items(ix).ToString()
                portti = Mid(portti, 4, 2)
                portti = Trim(portti)

                ' A lone port is ticked even if it is not the saved one.
                If Me.CheckedListBox1.Items.Count = 1 Then
                    Me.CheckedListBox1.SetItemChecked(0, True)
                End If
                ' The saved port is matched by the trimmed characters 4-5 of each item, the same
                ' extraction TALLENNA uses.
                If portti = cs.sarjaPortti Then
                    Me.CheckedListBox1.SetItemChecked(ix, True)

                Else

                End If

            Next
        Catch ex As Exception
            MsgBox(ErrorToString)
        End Try

    End Sub
    ''' <summary>
    ''' A double-click only saves the ticked port. It does not connect.
    ''' </summary>
    Private Sub CheckedListBox1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckedListBox1.MouseDoubleClick

        Dim i As Integer
        Dim portti As String = ""

        For i = 0 To Me.CheckedListBox1.Items.Count - 1
            If Me.CheckedListBox1.GetItemCheckState(i) = CheckState.Checked Then


                portti = Me.CheckedListBox1.Items(i).ToString()
                portti = Mid(portti, 4, 2)
            End If
        Next

        portti = Trim(portti)
        If portti = "" Then
            MsgBox(nimetTaul(3))
            Exit Sub
        End If
        TALLENNA()

    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        Dim ix As Integer


        ' Only the clicked port keeps its tick.
        For ix = 0 To Me.CheckedListBox1.Items.Count - 1
            If ix <> Me.CheckedListBox1.SelectedIndex Then Me.CheckedListBox1.SetItemChecked(ix, False)

        Next


    End Sub

    ''' <summary>
    ''' Saves the number of the last ticked port, or an empty string if none is ticked, along with
    ''' the Bluetooth flag. It also sets frmMain.avaaPortti. Any exception is ignored without a
    ''' message.
    ''' </summary>
    Sub TALLENNA()
        Dim portti As String = ""
        Dim ok As Boolean
        Try

            Dim i As Integer
            For i = 0 To Me.CheckedListBox1.Items.Count - 1
                If Me.CheckedListBox1.GetItemCheckState(i) = CheckState.Checked Then

                    portti = Me.CheckedListBox1.Items(i).ToString()
                    portti = Mid(portti, 4, 2)
                End If
            Next

            portti = Trim(portti)
            cs.sarjaPortti = portti
            ok = asetus.tallennaComPortti(portti, cs.bluetooth)

            frmMain.avaaPortti = True



        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Goes offline: it saves the port choice, closes the form and clears both online flags in cs.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Try

            frmMain.ToolStripStatusLabel1.Text = "OFFLINE"
            frmMain.ToolStripStatusLabel1.BackColor = Color.Red
            TALLENNA()
            cs.lomakeTaulukko(1) = False
            Me.Close()

            frmMain.naytaValikko = True
            cs.tilaOnline_valinta = False
            cs.tilaOnline = False

        Catch
            MsgBox(ErrorToString)

        End Try

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub
    ''' <summary>
    ''' Fills the control captions from nimetTaul and always returns 0.
    ''' </summary>
    Private Function AsetaKielitiedot()
        Try
            Me.GroupBox1.Text = nimetTaul(0)
            Me.Button1.Text = nimetTaul(1)
            Me.Button2.Text = nimetTaul(2)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return 0
    End Function


    ''' <summary>
    ''' This runs every 2000 ms. The rebuild checks the saved port, or the only port, unless the
    ''' user has ticked ports: those stay the ones ticked.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The ticked items are captured before haePortit clears and refills the list, since the
        ' refill would lose them.
        Dim valitut = Me.CheckedListBox1.CheckedItems.Cast(Of Object).Select(Function(p) p.ToString()).ToList()
        Dim ix As Integer
        haePortit()
        If valitut.Count = 0 Then Exit Sub
        For ix = 0 To Me.CheckedListBox1.Items.Count - 1
            ' Items are matched by their text, so a ticked port that no longer appears in the list
            ' simply drops out.
            Me.CheckedListBox1.SetItemChecked(ix, valitut.Contains(Me.CheckedListBox1.Items(ix).ToString()))
        Next
    End Sub
End Class
