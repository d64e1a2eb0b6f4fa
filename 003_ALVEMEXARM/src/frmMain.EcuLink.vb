' Runs the form's serial conversation with the ECU through Comm1. Comm1_OnComm handles each event:
' a receive event goes to whichever transfer is active (online queue send, memory write, datalog
' read or memory read), and otherwise waiting bytes are taken as an analog frame. Each transfer
' branch checks the reply, advances a shared address such as cs.nykyinenSiirtoOsoitin only when
' the reply is valid, then calls the function that sends the next request. So the transfer
' advances one reply at a time until a limit is passed, and a bad reply causes the same request to
' be sent again. Timers give timeouts, retries and delayed checksum checks, with
' cs.tiedonsiirtoValinta as the shared mode value: 4 while sending online, 0 when idle, and 1
' makes several timers stand aside. The remaining handlers open map editors through kartat or
' other forms.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    Public Sub Comm1_OnComm() Handles Comm1.OnComm

        Dim cData As String

        ' Only a receive event runs the transfer branches. They are checked in order: online send,
        ' write, datalog read, ECU read; the first flag set wins and exits. Every other event, or a
        ' receive event with no flag set, falls through to the analog block below.
        If Comm1.CommEvent = Comm64.COMMEVENTS.comEvReceive Then
            ' Starts as 65 NUL characters; only the ECU read branch replaces it, with the 64
            ' verified data characters written to temp.txt.
            Dim indat64 As String = New String(Chr(0), 65)

            ' Choosing online mode takes effect only when a receive event arrives; this handler
            ' sets cs.tilaOnline but never clears it.
            If cs.tilaOnline_valinta = True Then
                cs.tilaOnline = True
            End If


            ' Cleared so that a branch which reads nothing sees an empty cData; in the ECU read
            ' branch an empty cData fails the 66-character test.
            cData = ""
            luettuData = ""

            ' Any receive event stops the Timer6 and Timer7 no-connection timeouts.
            Timer7.Enabled = False
            Timer6.Enabled = False

            ' More than two waiting bytes turns the status label green; Timer6 and Timer7 turn it
            ' red again on timeout.
            If Comm1.InBufferCount > 2 Then
                ToolStripStatusLabel1.BackColor = Color.Green
            End If

            If cs.tiedonsiirto_online_lahetys = True Then

                ' Mode 4 marks online sending; Timer6 and Timer12 test it, and Timer5 later sets
                ' it back to 0.
                cs.tiedonsiirtoValinta = 4

                ' The pause lets the rest of the four-byte reply arrive before the count is
                ' tested; the Bluetooth link gets twice as long.
                If cs.bluetooth = 1 Then
                    System.Threading.Thread.Sleep(20)
                Else
                    System.Threading.Thread.Sleep(10)
                End If

                ' Timer10 pumps the send queue, so it is restarted here if it has stopped.
                If Timer10.Enabled = False Then
                    Timer10.Enabled = True
                End If

                ' Only a reply of exactly four bytes is examined. Any other count resends the
                ' current queue entry and stops Timer5, so the mode is not reset to 0 during the
                ' retry.
                If Comm1.InBufferCount = 4 Then

                    Dim indata64() As Byte

                    indata64 = Comm1.readBytes(4)


                    ' The fourth reply byte must equal the first character of the queued entry; an
                    ' acknowledgment for an entry already cleared matches nothing.
                    If cs.lahetysCircularBuffer(cs.lahetysLukuOsoitin) <> "" AndAlso Asc(Mid(cs.lahetysCircularBuffer(cs.lahetysLukuOsoitin), 1, 1)) = indata64(3) Then

                        ListBox1.Items.Add("cs oikein:")

                        Dim vastaanotettavienMaara As Integer
                        vastaanotettavienMaara = Asc(Mid(cs.lahetysCircularBuffer(cs.lahetysLukuOsoitin), 2, 1))

                        ' The title cycles from one to five dots; at five dots it falls to Case
                        ' Else and starts again at one.
                        Select Case Me.Text
                            Case "Sending online."
                                Me.Text = "Sending online.."
                            Case "Sending online.."
                                Me.Text = "Sending online..."
                            Case "Sending online..."
                                Me.Text = "Sending online...."
                            Case "Sending online...."
                                Me.Text = "Sending online....."
                            Case Else
                                Me.Text = "Sending online."

                        End Select


                        ' An empty slot counts as sent; lahetaMuistiinSiirtotaulukko64 returns at
                        ' once when it finds one.
                        cs.lahetysCircularBuffer(cs.lahetysLukuOsoitin) = ""

                        ' The read pointer wraps before reaching 255, so slots 0 to 254 are used;
                        ' for example 254 + 1 = 255 becomes 0.
                        cs.lahetysLukuOsoitin = cs.lahetysLukuOsoitin + 1
                        If cs.lahetysLukuOsoitin >= 255 Then
                            cs.lahetysLukuOsoitin = 0
                        End If

                        ' Once enabled, Timer5 sets cs.tiedonsiirtoValinta back to 0 on its first
                        ' tick.
                        Timer5.Enabled = True

                    End If
                Else
                    ListBox1.Items.Add("cs väärin, uudelleen:")
                    lahetaMuistiinSiirtotaulukko64()
                    Timer5.Enabled = False

                End If

                ' Leaving here keeps a reply already consumed by this branch from reaching the
                ' analog block.
                Exit Sub

            ElseIf tiedonsiirto_lahetys = True Then

                ListBox1.Items.Add("write" & Str(cs.lahetysX))

                ' The address is shown as a share of 206 × 64 = 13184; for example address 3296
                ' shows 25%.
                Me.Text = "ECU WRITE: " & Str(Math.Round(cs.nykyinenSiirtoOsoitin / (206 * 64) * 100, 1)) & "%"

                If cs.bluetooth = 1 Then
                    System.Threading.Thread.Sleep(10)
                End If

                ' A reply of four or more bytes is checked by its fourth byte against the checksum
                ' that lahetaArvotMuistiin64 stored for this packet. A match moves the address on
                ' by 32 bytes (16 Int16 values) and both packet counters on by one. Without a
                ' match, or with too few bytes, nothing advances.
                If Comm1.InBufferCount > 3 Then
                    Dim indata64() As Byte

                    indata64 = Comm1.readBytes(4)

                    If cs.csTaulukko(cs.csOsoitin) = indata64(3) Then
                        cs.nykyinenSiirtoOsoitin = cs.nykyinenSiirtoOsoitin + 32
                        cs.csOsoitin = cs.csOsoitin + 1
                        cs.lahetysX = cs.lahetysX + 1
                    Else

                    End If
                Else

                End If

                ' Called on every reply. After a match it sends the next packet, otherwise the
                ' same one again, and it ends the write once lahetysX exceeds
                ' lahetysPakettienMaara.
                lahetaArvotMuistiin64()

                Exit Sub

            ElseIf tiedonkeruu_luku = True Then

                Me.Text = "DATALOG READ:" & Str(cs.tiedonkeruuOsoite)
                ' The 400 ms pause gives a full 1032-byte block time to arrive, because the whole
                ' buffer is read in one call.
                System.Threading.Thread.Sleep(400)


                If Comm1.InBufferCount > 0 Then
                    Dim bytesteina2() As Byte
                    Dim bufferBytes2 As Integer

                    bufferBytes2 = Comm1.InBufferCount
                    bytesteina2 = Comm1.readBytes(bufferBytes2)
                    cData = ""

                    For X = 0 To bufferBytes2 - 1
                        cData = cData & Chr(bytesteina2(X))
                    Next

                    ' The first byte selects the reply type: 'd' ends the datalog read and 'c'
                    ' carries data. Any other first byte is ignored, and the same address is
                    ' requested again.
                    Select Case bytesteina2(0)

                        Case Asc("d")

                            ' Clearing the flag makes the tiedonkeruuluku64 call below open
                            ' frmTkeruu instead of sending another request.
                            tiedonkeruu_luku = False

                            Timer4.Enabled = True
                            Timer2.Enabled = True

                            Timer5.Enabled = True


                        Case Asc("c")

                            ' Only a complete 1032-byte 'c' block is stored; a shorter one leaves
                            ' both addresses unchanged, so it is requested again.
                            If bufferBytes2 = 1032 Then

                                Dim indatat As String

                                ' Byte 1 is 'c', then eight 128-byte segments start at 2, 131, 260
                                ' … 905, each 129 apart. The one byte after each of the first
                                ' seven (130, 259 … 904) is dropped, leaving 8 × 128 = 1024
                                ' characters.
                                indatat = Mid(cData, 2, 128) & Mid(cData, 131, 128) & Mid(cData, 260, 128) & Mid(cData, 389, 128) & Mid(cData, 518, 128) & Mid(cData, 647, 128) & Mid(cData, 776, 128) & Mid(cData, 905, 128)

                                ' In binary mode FilePut writes at byte position 1000 + the
                                ' address, so the third block (address 2048) starts at byte 3048.
                                FileOpen(3, Application.StartupPath & "\keruu.txt", OpenMode.Binary, OpenAccess.Write)
                                FilePut(3, indatat, 1000 + cs.nykyinenSiirtoOsoitin)
                                FileClose(3)

                                ' tiedonkeruuOsoite grows by 8 per block while
                                ' nykyinenSiirtoOsoitin grows by 1024, so three stored blocks add
                                ' 24 and 3072.
                                cs.tiedonkeruuOsoite = cs.tiedonkeruuOsoite + 8
                                cs.nykyinenSiirtoOsoitin = cs.nykyinenSiirtoOsoitin + 1024

                            Else


                            End If


                    End Select

                End If
                tiedonkeruuluku64()

                Exit Sub

            ElseIf tiedonsiirto_luku = True Then

                ' Progress is measured against 209 × 64 = 13376; address 6688 shows 50%.
                Me.Text = "ECU READ: " & Str(Math.Round(cs.nykyinenSiirtoOsoitin / (209 * 64) * 100, 1)) & "%"
                System.Threading.Thread.Sleep(10)

                Dim bytesteina() As Byte
                Dim bufferBytes As Integer

                ' The count is kept because it also gives the position of the checksum byte, the
                ' last character received.
                bufferBytes = Comm1.InBufferCount

                If Comm1.InBufferCount > 0 Then

                    bytesteina = Comm1.readBytes(bufferBytes)
                    cData = ""

                    For X = 0 To bufferBytes - 1
                        cData = cData & Chr(bytesteina(X))
                    Next

                End If

                ' A block needs at least 66 characters: a leading byte, 64 data characters at
                ' positions 2 to 65, and a checksum taken from the last received byte. Shorter
                ' replies are dropped.
                If Len(cData) >= 66 Then

                    ' The menu stays disabled for the whole read; lueArvotMuistista64 enables it
                    ' again when the read ends.
                    Me.C1MainMenu1.Enabled = False

                    ' Only on a checksum match is the block written and the address moved on by
                    ' 64. On a mismatch the address stays, so the call below requests the same
                    ' block.
                    If cs.laskeCS(Mid(cData, 2, 64)) = Asc(Mid(cData, bufferBytes, 1)) Then

                        indat64 = Mid(cData, 2, 64)
                        Debug.WriteLine(Application.StartupPath)
                        FileOpen(3, Application.StartupPath & "\temp.txt", OpenMode.Binary, OpenAccess.Write)
                        FilePut(3, indat64, 1000 + cs.nykyinenSiirtoOsoitin)
                        cs.nykyinenSiirtoOsoitin = cs.nykyinenSiirtoOsoitin + 64
                        FileClose(3)

                    Else

                    End If

                Else


                End If

                ' Called after every reply, good or bad. It sends the next request and also ends
                ' the read once the address passes its limit.
                lueArvotMuistista64(cs.nykyinenSiirtoOsoitin, cs.lukuPakettienMaara, cs.lukuPakettienKoko)

                Exit Sub

            End If

        Else

        End If



        ' Reached by non-receive events and by receive events with no transfer flag set; more than
        ' 66 waiting bytes is treated as an analog frame.
        If Comm1.InBufferCount > 66 Then




            ' The title cycles from one to four dots; any other title, including one left by a
            ' transfer, restarts at one dot.
            Select Case Me.Text

                Case "Read analog.     |   ECU firmware:v" & cs.swVersio
                    Me.Text = "Read analog..     |   ECU firmware:v" & cs.swVersio
                Case "Read analog..     |   ECU firmware:v" & cs.swVersio
                    Me.Text = "Read analog...     |   ECU firmware:v" & cs.swVersio
                Case "Read analog...     |   ECU firmware:v" & cs.swVersio
                    Me.Text = "Read analog....     |   ECU firmware:v" & cs.swVersio
                Case "Read analog....     |   ECU firmware:v" & cs.swVersio
                    Me.Text = "Read analog.     |   ECU firmware:v" & cs.swVersio
                Case Else
                    Me.Text = "Read analog.     |   ECU firmware:v" & cs.swVersio
            End Select

            If cs.tilaOnline_valinta = True Then

                ' Only the text OFFLINE is replaced; any other status text is left alone.
                If ToolStripStatusLabel1.Text = "OFFLINE" Then
                    ToolStripStatusLabel1.Text = "ONLINE \"
                End If
            End If

            ListBox1.Items.Add("Päivitä analogia")

            If Comm1.InBufferCount > 0 Then

                ' analogiaOK ends up true only for even counts from 68 to 88. For example, 69 or
                ' 90 bytes are still read below but flagged false.
                cs.analogiaOK = False

                If Comm1.InBufferCount = 68 Then
                    cs.analogiaOK = True
                End If

                If Comm1.InBufferCount = 70 Then
                    cs.analogiaOK = True
                End If
                If Comm1.InBufferCount = 72 Then
                    cs.analogiaOK = True
                End If
                If Comm1.InBufferCount = 74 Then
                    cs.analogiaOK = True
                End If
                If Comm1.InBufferCount = 76 Then
                    cs.analogiaOK = True
                End If
                If Comm1.InBufferCount = 78 Then
                    cs.analogiaOK = True
                End If
                If Comm1.InBufferCount = 80 Then
                    cs.analogiaOK = True
                End If
                If Comm1.InBufferCount = 82 Then
                    cs.analogiaOK = True
                End If
                If Comm1.InBufferCount = 84 Then
                    cs.analogiaOK = True
                End If
                If Comm1.InBufferCount = 86 Then
                    cs.analogiaOK = True
                End If
                If Comm1.InBufferCount = 88 Then
                    cs.analogiaOK = True
                End If

                If Comm1.InBufferCount >= 68 Then
                    ' Reading the whole count empties the buffer, so the next frame starts clean.
                    cs.analogiaTavuina = Comm1.readBytes(Comm1.InBufferCount)
                End If


            Else

            End If

        End If


    End Sub


    ''' <summary>
    ''' Requests one read block and detects the end of the read. On the ending call it copies the
    ''' result through kopioiTempTiedostoMuistiin, clears tiedonsiirto_luku, restarts Timer4 and
    ''' Timer2, runs lue_cs, resets the mode and menu, and starts Timer13 for a checksum check.
    ''' </summary>
    Private Function lueArvotMuistista64(ByVal nykyinenLukuOsoitin As Integer, ByVal kokoY As Integer, ByVal kokoX As Integer)



        ' Discarding leftover input means the next receive event sees only the reply to this
        ' request.
        Comm1.InBufferCount = 0

        ' The request goes out even on the call that then ends the read.
        lahetaData64(4, "r" & int16string.int16toString(cs.nykyinenSiirtoOsoitin))

        ' The limit is kokoX·(kokoY+1)+kokoX. For example, kokoX 64 and kokoY 3 give 320, so with
        ' 64-byte steps the read ends on the call made at address 384.
        If cs.nykyinenSiirtoOsoitin > (kokoX * (kokoY + 1) + kokoX) Then
            kopioiTempTiedostoMuistiin()

            Me.Text = Me.Text & ":OK"
            tilaTeksti = "ECU READ READY!"

            cs.paivitaKartat = True

            tiedonsiirto_luku = False

            Timer4.Enabled = True
            Timer2.Enabled = True

            lue_cs()


            cs.tiedonsiirtoValinta = 0
            Me.C1MainMenu1.Enabled = True


            Timer13.Enabled = True

        End If

        Return 0

    End Function


    ''' <summary>
    ''' Sends the queue slot at cs.lahetysLukuOsoitin without removing it. The slot is cleared only
    ''' when OnComm sees a matching acknowledgment, so calling this again resends the same entry.
    ''' </summary>
    Public Function lahetaMuistiinSiirtotaulukko64()


        If cs.lahetysCircularBuffer(cs.lahetysLukuOsoitin) = "" Then
            Return 0
        End If

        Dim lahetysStr As String
        Dim vastaanotettavienMaara As Integer
        Dim lahetettaviaMaara As Integer

        vastaanotettavienMaara = Asc(Mid(cs.lahetysCircularBuffer(cs.lahetysLukuOsoitin), 1, 1))
        lahetettaviaMaara = Asc(Mid(cs.lahetysCircularBuffer(cs.lahetysLukuOsoitin), 2, 1))

        ' The first two characters are a header, and everything from the third onward is sent; a
        ' 10-character entry sends 8.
        lahetettaviaMaara = Len(cs.lahetysCircularBuffer(cs.lahetysLukuOsoitin))
        lahetettaviaMaara = lahetettaviaMaara - 2

        lahetysStr = Mid(cs.lahetysCircularBuffer(cs.lahetysLukuOsoitin), 3, lahetettaviaMaara)


        cs.tiedonsiirtoValinta = 4
        lahetaData64(56 + 1, lahetysStr)

        ' Timer12 compares checksums 60 seconds after it is started here.
        Timer12.Interval = 60000
        Timer12.Enabled = True

        Return 0

    End Function




    ''' <summary>
    ''' Builds and sends one write packet from the memory stream, and ends the write when lahetysX
    ''' passes lahetysPakettienMaara. OnComm calls it again after each reply and advances the
    ''' address only on a matching acknowledgment.
    ''' </summary>
    Public Function lahetaArvotMuistiin64()
        ' Setting this flag routes the following replies to the write branch of Comm1_OnComm.
        tiedonsiirto_lahetys = True



        Dim nykyinen As Integer
        Dim cs16 As Integer
        Dim tempStr As String

        tempStr = ""
        For nykyinen = 0 To 15

            Dim tempVal As Integer
            Dim tempOsoite As Integer
            ' Sixteen Int16 reads, two bytes apart; at address 64 they read positions 1064, 1066 …
            ' 1094.
            tempOsoite = 1000 + cs.nykyinenSiirtoOsoitin + (nykyinen * 2)

            tempVal = CInt(memory.readInt16MemoryStream(tempOsoite))
            tempStr = tempStr & int16string.int16toString(tempVal)

        Next


        ' The checksum of the bare data is kept at csTaulukko(csOsoitin) for OnComm to compare
        ' with the fourth acknowledgment byte.
        cs16 = cs.laskeCS(tempStr)
        cs.csTaulukko(cs.csOsoitin) = cs16

        ' The sent packet is 'a' followed by the laskePakettiinCS result over Chr(16), the address
        ' and the data, while the kept checksum covers the data only.
        tempStr = Chr(16) & int16string.int16toString(cs.nykyinenSiirtoOsoitin) & tempStr
        tempStr = cs.laskePakettiinCS(tempStr)
        tempStr = "a" & tempStr

        ' This packet is sent even on the call that ends the write.
        lahetaData64(4, tempStr)

        ' Ending the write: two 'x' commands 500 ms apart, mode reset to 0, cs.poltaFlash and
        ' cs.uudelleenLahetys set, and Timer9 started to compare checksums after 12 s, or 20 s
        ' over Bluetooth.
        If (cs.lahetysX > cs.lahetysPakettienMaara) Then
            tiedonsiirto_lahetys = False
            tiedonsiirto_luku = False
            Me.Text = Me.Text & ":ODOTA!"
            System.Threading.Thread.Sleep(500)
            lahetaData64(0, "x")
            System.Threading.Thread.Sleep(500)
            lahetaData64(0, "x")
            Me.Text = "ECU WRITE: OK"

            cs.tiedonsiirtoValinta = 0

            cs.poltaFlash = True
            cs.uudelleenLahetys = True

            Timer9.Interval = 12000


            If cs.bluetooth = 1 Then
                Timer9.Interval = 20000
            End If

            Timer9.Enabled = True
            Timer4.Enabled = True

            Me.C1MainMenu1.Enabled = True
        End If

        Return 0

    End Function

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' While tiedonkeruu_luku is set, requests the datalog block at cs.tiedonkeruuOsoite with 'm'
    ''' or 't' depending on cs.keruuluku_tapa. Once OnComm clears the flag on a 'd' reply, it opens
    ''' frmTkeruu, restarts Timer4 and resets the mode to 0.
    ''' </summary>
    Public Function tiedonkeruuluku64()
        If tiedonkeruu_luku = True Then
            If cs.keruuluku_tapa = True Then
                lahetaData64(1028, "m" & int16string.int16toString(cs.tiedonkeruuOsoite))
            Else
                lahetaData64(1028, "t" & int16string.int16toString(cs.tiedonkeruuOsoite))
            End If

        Else

            Dim nayta As New frmTkeruu
            nayta.Show()
            Timer4.Enabled = True
            cs.tiedonsiirtoValinta = 0

        End If

        Return 0

    End Function

    ''' <summary>
    ''' Button1's caption also shows queue progress written by Timer10.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        lueVersio()
    End Sub

    ''' <summary>
    ''' One-shot timer: returns the link to idle mode after online sending or a no-connection
    ''' timeout.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick

        cs.tiedonsiirtoValinta = 0


        Timer5.Enabled = False
    End Sub

    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick

        ' With Resume Next, a failing port operation is skipped and the handler continues, so a
        ' failed reopen leaves the port closed.
        On Error Resume Next

        Timer6.Enabled = False

        If cs.kieliValinta = 1 Then
            Me.Text = "Ei yhteyttä Ecuun... !"

        Else
            Me.Text = "No connection to Ecu... !"
        End If

        ToolStripStatusLabel1.BackColor = Color.Red

        ' In online-send mode the serial port is closed, its buffers and timeouts set, and then
        ' reopened. Over Bluetooth the port stays open while the settings are applied.
        If cs.tiedonsiirtoValinta = 4 Then

            If cs.bluetooth = 0 Then
                Comm1.PortOpen = False
            End If

            Comm1.OutBufferSize = 1024
            Comm1.InBufferSize = 4096
            Comm1.InputLen = 0
            Comm1.TxTimeout = 50
            Comm1.RxTimeout = 50
            Comm1.rThreshold = 1

            If cs.bluetooth = 0 Then
                Comm1.PortOpen = True
            End If
        Else
            ' Outside mode 4, an open serial port is just closed and reopened with its settings
            ' unchanged.
            If cs.bluetooth = 0 Then
                If Comm1.PortOpen = True Then
                    Comm1.PortOpen = False
                    Comm1.PortOpen = True
                End If
            End If

        End If

        ' Timer5 then returns the mode to 0, and Timer4 restarts.
        Timer4.Enabled = True
        Timer5.Enabled = True

    End Sub

    Public Sub Timer7_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer7.Tick
        'jos ei saada yhteyttä tarkistetaan taas.

        On Error Resume Next

        Timer7.Enabled = False

        Me.Text = "No connection to Ecu... !"


        ToolStripStatusLabel1.BackColor = Color.Red

        ' Only an ECU read is retried; the block at the unchanged address is requested again.
        If cs.tiedonsiirtoValinta = 1 Then

            If tiedonsiirto_luku Then
                lueArvotMuistista64(cs.nykyinenSiirtoOsoitin, cs.lukuPakettienMaara, cs.lukuPakettienKoko)
            End If
        End If


    End Sub

    Private Sub Timer9_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer9.Tick
        On Error Resume Next


        ' The interval goes back to 3000 ms for later starts; the write ending sets 12000 or 20000
        ' before starting it.
        Timer9.Interval = 3000

        Timer9.Enabled = False

        If cs.tilaOnline_valinta Then

            If cs.checksum16stream = cs.ecuSramCS16 Then

                ' Right after a write uudelleenLahetys is set, so a match passes silently and only
                ' clears the flag.
                If cs.uudelleenLahetys Then
                Else
                    MsgBox("File and ecu memory are same!")
                End If
                cs.uudelleenLahetys = False
            Else

                ' A file opened since the last check prompts the user once; tiedostoAvattu is
                ' cleared first so the prompt is not repeated.
                If cs.tiedostoAvattu Then
                    cs.tiedostoAvattu = False
                    If MsgBox("There is difference in ecu memory, send file?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        lahetaTiedosto()
                    End If

                Else

                    ' A mismatch with uudelleenLahetys set resends the file once, clearing the
                    ' flag first; with the flag clear, the ECU contents are read instead.
                    If cs.uudelleenLahetys Then
                        cs.uudelleenLahetys = False
                        lahetaTiedosto()
                    Else
                        lueTiedostoEcusta()
                    End If

                End If

            End If

        End If


    End Sub

    ''' <summary>
    ''' Menu commands like this one open map settings through kartat.
    ''' </summary>
    Private Sub C1Command121_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command121.Click
        kartat.nokka1asetukset()
    End Sub

    Private Sub C1Command122_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command122.Click
        kartat.nokka2asetukset()
    End Sub


    Private Sub C1Command124_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command124.Click
        kartat.nokka1asetusarvo()
    End Sub


    Private Sub C1Command126_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command126.Click
        kartat.nokka1saadonVahvistus()
    End Sub


    ''' <summary>
    ''' Pumps the online send queue on a 100 ms interval. While the read pointer is behind the write
    ''' pointer it resends the entry at the read pointer, which OnComm clears and advances on
    ''' acknowledgment. When the pointers meet, both go to 0 and online sending stops.
    ''' </summary>
    Private Sub Timer10_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer10.Tick
        Timer10.Interval = 100
        If cs.tiedonsiirtoValinta = 1 Then
            Exit Sub
        End If


        If cs.lahetysLukuOsoitin < cs.lahetysKirjoitusOsoitin Then


            Timer4.Enabled = False

            ' Resets the write counters so that a later write does not reuse stale values.
            cs.csOsoitin = 0
            cs.nykyinenSiirtoOsoitin = 0

            cs.lahetysX = 0
            ' Each send starts a one-second Timer6 timeout, which any received reply cancels.
            Timer6.Interval = 1000
            Timer6.Enabled = True
            ' Str puts a leading space before positive numbers, so read 3 and write 7 show as " 3/
            ' 7".
            Button1.Text = Str(cs.lahetysLukuOsoitin) & "/" & Str(cs.lahetysKirjoitusOsoitin)
            cs.tiedonsiirtoValinta = 4


            cs.tiedonsiirto_online_lahetys = True

            lahetaMuistiinSiirtotaulukko64()

        Else


            cs.tiedonsiirtoValinta = 0

            Timer4.Enabled = True

            cs.tiedonsiirto_online_lahetys = False
            Button1.Text = "ok"
            ' Both pointers return to 0 so new entries fill the queue from slot 0.
            cs.lahetysKirjoitusOsoitin = 0
            cs.lahetysLukuOsoitin = cs.lahetysKirjoitusOsoitin

        End If


    End Sub

    Private Sub Timer11_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer11.Tick

        ' Keeps ticking while the two texts match; the first tick that sees them differ stops the
        ' timer and clears flashCS.
        If cs.flashCStext = cs.sramCStext Then
            Exit Sub
        Else

        End If


        Timer11.Enabled = False
        cs.flashCS = False


    End Sub

    Private Sub C1Command4_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command4.Click

    End Sub



    Private Sub C1Command128_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command128.Click
        kartat.vastaPaine1()
    End Sub

    Private Sub C1Command129_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command129.Click
        kartat.vastaPaine2()
    End Sub

    Private Sub C1Command130_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command130.Click
        kartat.vastaPaine3()
    End Sub

    Private Sub C1Command131_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command131.Click
        kartat.vastaPaine4()
    End Sub

    Private Sub Timer12_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer12.Tick
        'jos ei saada vastausta ECU lähetyksen aikana
        On Error Resume Next

        Timer12.Enabled = False

        ' Checksum checks wait while mode 1 is active.
        If cs.tiedonsiirtoValinta = 1 Then
            Exit Sub
        End If

        If cs.tilaOnline Then

            If cs.checksum16stream = cs.ecuSramCS16 Then

                ' On a match in mode 4 only the interval is set; the timer stays disabled until
                ' the next send starts it.
                If cs.tiedonsiirtoValinta = 4 Then
                    Timer12.Interval = 60000
                End If


            Else
                ' A mismatch hands over to tmrSendAll, which asks the user before sending.
                tmrSendAll.Enabled = True


            End If
        End If


    End Sub

    ''' <summary>
    ''' Started when an ECU read ends; a checksum mismatch at that point re-reads the checksum and
    ''' then the file from the ECU.
    ''' </summary>
    Private Sub Timer13_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer13.Tick

        Timer13.Enabled = False

        If cs.tilaOnline Then

            If cs.checksum16stream = cs.ecuSramCS16 Then

            Else

                lue_cs()
                lueTiedostoEcusta()

            End If


        End If


    End Sub

    Private Sub Timer14_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer14.Tick
        Timer14.Enabled = False
        ' One-shot timer: flash burning becomes allowed only after its interval has passed.
        sallipoltaFlash = True
    End Sub

    Private Sub Timer15_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer15.Tick
        ' One-shot timer: clears closeAllMaps after its interval.
        cs.closeAllMaps = False
        Timer15.Enabled = False
    End Sub

    Private Sub C1Command125_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command125.Click
        kartat.nokka2asetusarvo()
    End Sub

    ''' <summary>
    ''' One-shot prompt: while online with differing checksums, it asks in Finnish when kieliValinta
    ''' is 1 and in English otherwise. OK sends the whole file with lahetaTiedosto, and Cancel does
    ''' nothing until something starts the timer again.
    ''' </summary>
    Private Sub tmrSendAll_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSendAll.Tick
        On Error Resume Next

        tmrSendAll.Enabled = False

        ' No prompt while mode 1 is active.
        If cs.tiedonsiirtoValinta = 1 Then
            Exit Sub
        End If


        If cs.tilaOnline Then

            If cs.checksum16stream = cs.ecuSramCS16 Then
                Exit Sub
            Else
                If cs.kieliValinta = 1 Then
                    If MsgBox("Ecu muistissa eroavaisuus, lähetä tiedosto?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        lahetaTiedosto()
                        tmrSendAll.Enabled = False
                    Else

                    End If

                Else
                    If MsgBox("Difference in ecu memory, send all data to ecu?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        lahetaTiedosto()
                        tmrSendAll.Enabled = False
                    Else

                    End If

                End If



            End If


        End If


    End Sub

    Private Sub C1CommandMenu4_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1CommandMenu4.Click

    End Sub

    Private Sub ToolStripStatusLabel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel3.Click

    End Sub

    Private Sub C1Command134_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command134.Click
        kartat.kaynnistysRuiskutusPrimary()
    End Sub

    Private Sub C1Command135_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command135.Click
        ' The setup form opens as an MDI child of this form.
        Dim nayta As New frmSetup()
        nayta.MdiParent = Me
        nayta.Show()
    End Sub

    Private Sub C1Command136_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command136.Click
        kartat.seosPerus2()
    End Sub

    Private Sub C1CmdKnockBasic_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1CmdKnockBasic.Click
        kartat.nakutusPerusAsetukset()
    End Sub

    Private Sub C1CmdKnockThreshold_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1CmdKnockThreshold.Click
        kartat.nakutusJannitetaso()
    End Sub

    Private Sub C1Command149_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command149.Click
        kartat.RPMotsikot_x8()
    End Sub

    Private Sub C1Command150_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command150.Click
        kartat.TPSotsikot_x8()
    End Sub

    Private Sub C1Command151_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command151.Click
        kartat.lahtorajoitinSytytyksenMyohastys8x8()
    End Sub

    Private Sub C1Command145_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command145.Click
        kartat.seosKorjausKierrosluvunMukaan_launch()
    End Sub

    Private Sub C1Command152_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command152.Click
        kartat.RPM_otsikot_x8_2()
    End Sub

    Private Sub C1Command143_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command143.Click
        kartat.katkontaKierrosluvunMukaan_launch()
    End Sub

    Private Sub C1Command153_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command153.Click
        kartat.lahtoHukkaportinAsetukset()
    End Sub

    Private Sub C1Command159_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command159.Click
        kartat.sylinterikohtainenKorjaus3d()
    End Sub

    Private Sub C1Command160_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command160.Click

    End Sub
    Private Sub C1Command161_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command161.Click
        kartat.sytytysImuilmanLampotilakorjaus()
    End Sub

    Private Sub C1Command163_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command163.Click
        kartat.sytytysNakutusKorjaus()
    End Sub

    Private Sub C1Command164_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command164.Click
        kartat.tyhjakayntiSaadonVahvistus()
    End Sub


End Class
