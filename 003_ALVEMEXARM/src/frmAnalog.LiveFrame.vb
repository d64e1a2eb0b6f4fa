' Timer1 drives a periodic refresh that copies shared module state onto this form and sets which
' frmMain commands are visible. Each tick fills the identification text boxes from fixed
' memory-stream offsets, shows version, serial and checksum labels, and picks frmMain command
' visibility from MyCal.EcuVersioDouble and configuration words read with readInt16MemoryStream.
' It then turns the bytes in analogiaTavuina into a string with one character per byte. While
' online, it decodes big-endian words and single bytes at fixed 1-based positions into adRiviTaul
' rows, marking tables, flag checkboxes and checksum labels, then calls paivitaPalkitJaArvot.
' Several values cross ticks: flashCS, ecuSramCS16 and lippuTaulukko are written late in one tick
' and read early in the next, edellinenAnalogiaPituus keeps the last frame length, and
' analogiaLaskuri counts offline ticks.
Partial Public Class frmAnalog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every Timer1 interval. Block order matters: later visibility assignments override
    ''' earlier ones, and several fields set near the end are only read on a following tick.
    ''' </summary>
    Public Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim Posi As Integer
        Dim analogiaTesti As String
        Dim tavuLuku As Integer
        ' Any runtime error in this handler, such as Asc on an empty string or an index outside an
        ' array, makes execution continue at the next statement instead of raising, so the tick
        ' never stops part-way with an exception.
        On Error Resume Next


        ' A focused box is left alone so the user's typing is not overwritten each tick. The three
        ' boxes read consecutive ranges: 12 bytes from 5350 to 5361, 12 from 5362 to 5373 and 16
        ' from 5374 to 5389, each byte turned into one character by Chr.
        If TextBoxA.Focused = False Then
            TextBoxA.Text = ""
            For Posi = 5350 To 5350 + 11
                TextBoxA.Text = TextBoxA.Text & Chr(readInt8MemoryStream(Posi))
            Next
        End If
        If TextBoxB.Focused = False Then
            TextBoxB.Text = ""
            For Posi = 5362 To 5362 + 11
                TextBoxB.Text = TextBoxB.Text & Chr(readInt8MemoryStream(Posi))
            Next
        End If
        If TextBoxC.Focused = False Then
            TextBoxC.Text = ""
            For Posi = 5374 To 5374 + 15
                TextBoxC.Text = TextBoxC.Text & Chr(readInt8MemoryStream(Posi))
            Next
        End If
        '----------------------------
        txtFilename.Text = tiedostonnimiLyhyt
        TextBox2.Text = Str(MyCal.EcuVersioDouble)

        ' The limit is inclusive: 8.95 leaves KeruuModedefault True and 9.0 sets it False.
        If MyCal.EcuVersioDouble >= 9 Then
            KeruuModedefault = False
        Else
            KeruuModedefault = True
        End If

        '-----------------------------------
        If tiedonsiirtoValinta > 0 Then Exit Sub
        Dim pituus As Integer

        ' flashCS is set further down while a frame is decoded, so these colours show the result
        ' from an earlier online tick.
        If flashCS = True Then
            Label3.ForeColor = Color.Green
            Label4.ForeColor = Color.Green
            lbl_flashcs.ForeColor = Color.Green
            lbl_sramcs.ForeColor = Color.Green

        Else
            Label3.ForeColor = Color.Red
            Label4.ForeColor = Color.Red
            lbl_flashcs.ForeColor = Color.Red
            lbl_sramcs.ForeColor = Color.Red
        End If
        lblHWversio.Text = hwVersio
        lblSWversio.Text = swVersio
        lblEcuSerial.Text = Str(sarjanumero)
        ' Str puts a leading space before each non-negative number, so each part of the date
        ' appears with a space in front of it.
        lblEcuValmPaiva.Text = Str(valmistusPaiva) & "." & Str(valmistusKK) & "." & Str(valmistusVuosi)

        pituus = Len(swVersio)

        Dim kirjaimet_str As String
        Dim numerot_str As String
        Dim ECUV As Integer
        If pituus = 7 Then
            ECUV = Val(Mid(swVersio, 1, 2)) * 1000 + Val(Mid(swVersio, 5, 3))
        Else
            kirjaimet_str = Mid(swVersio, 1, 1)
            numerot_str = Mid(swVersio, 3, 3)
            ECUV = Val(Trim(kirjaimet_str)) * 1000 + 10 * Val(Trim(numerot_str))
        End If


        ' C1Command162 is set here for every version, but the 7.x branch below sets it again with
        ' its own threshold, so this result only stands outside 7.x.
        If MyCal.EcuVersioDouble > 9.04 Then
            frmMain.C1Command162.Visible = True
            frmMain.C1Command137.Visible = True
        Else
            frmMain.C1Command162.Visible = False
            frmMain.C1Command137.Visible = False
        End If

        ' Both bounds are exclusive: exactly 7.0 or exactly 8.0 takes the Else branch, together
        ' with every version from 8.0 up and everything up to 7.0.
        If (MyCal.EcuVersioDouble > 7.0 And MyCal.EcuVersioDouble < 8.0) Then
            ' Controls are first set to a baseline, and the version tests that follow switch some
            ' back on, so the order of these tests decides the final state.
            frmMain.cmdAhtopAsetus2.Visible = False
            frmMain.cmdAhtopAsetus3.Visible = False
            frmMain.cmdAhtopAsetus4.Visible = False
            frmMain.cmdAhtopTavoite2.Visible = False
            frmMain.cmdAhtopTavoite3.Visible = False
            frmMain.cmdAhtopTavoite4.Visible = False

            frmMain.C1Command128.Visible = False
            frmMain.C1Command129.Visible = False
            frmMain.C1Command130.Visible = False
            frmMain.C1Command131.Visible = False
            frmMain.C1Command99.Visible = False
            frmMain.C1Command92.Visible = False
            frmMain.C1Command120.Visible = True
            frmMain.C1Command25.Visible = True
            frmMain.C1Command26.Visible = True
            ' Example: 7.70 hides C1Command25 and C1Command26, while 7.60 leaves them shown from
            ' the lines above.
            If MyCal.EcuVersioDouble > 7.66 Then
                frmMain.C1Command25.Visible = False
                frmMain.C1Command26.Visible = False

            End If
            If MyCal.EcuVersioDouble > 7.91 Then
                frmMain.C1Command162.Visible = True
                frmMain.C1Command163.Visible = False
            Else
                frmMain.C1Command162.Visible = False
                frmMain.C1Command163.Visible = True
            End If
            frmMain.cmdMonikartanValinta.Visible = False
            frmMain.C1Command119.Visible = False
            frmMain.cmdLambdaTavoite2.Visible = False
            ' C1Command134 is shown only when the word at 5904 equals 1 and the version is above
            ' 7.35; if either fails it is hidden.
            tavuLuku = readInt16MemoryStream(5904)
            If tavuLuku = 1 Then
                If MyCal.EcuVersioDouble > 7.35 Then
                    frmMain.C1Command134.Visible = True
                Else
                    frmMain.C1Command134.Visible = False
                End If
            Else
                frmMain.C1Command134.Visible = False
            End If
            ' When the word at 7874 is 32, the word at 4208 picks a control. Case 1 only switches
            ' C1Command99 on and case 2 only switches C1Command136 on, each leaving the other as
            ' it was; any other value hides both.
            tavuLuku = readInt16MemoryStream(7874)
            If tavuLuku = 32 Then
                frmMain.cmdMonikartanValinta.Visible = True
                tavuLuku = readInt16MemoryStream(4208)
                Select Case tavuLuku
                    Case 1
                        frmMain.C1Command99.Visible = True
                    Case 2
                        frmMain.C1Command136.Visible = True
                    Case Else
                        frmMain.C1Command136.Visible = False
                        frmMain.C1Command99.Visible = False
                End Select
            Else
                frmMain.cmdMonikartanValinta.Visible = False
            End If
            ' There is no Else: at 7.5 or below, C1Command22, C1Command72 and the commands listed
            ' here keep whatever state they had before this tick.
            If MyCal.EcuVersioDouble > 7.5 Then
                frmMain.C1Command22.Visible = False
                frmMain.C1Command72.Visible = False
                frmMain.C1Command153.Visible = True
                frmMain.C1Command151.Visible = True
                frmMain.C1Command150.Visible = True
                frmMain.C1Command149.Visible = True
                frmMain.C1Command152.Visible = True
                frmMain.C1Command143.Visible = True
                frmMain.C1Command145.Visible = True
            End If
            If MyCal.EcuVersioDouble > 7.8 Then
                frmMain.cmdAhtopAsetus2.Visible = True
                frmMain.cmdAhtopTavoite2.Visible = True
                frmMain.cmdLambdaTavoite2.Visible = True
            End If
            ' This runs after the 7874 test, so from 7.9 these three are shown even when that test
            ' hid cmdMonikartanValinta. For example, 7.95 with 0 at 7874 still ends with it
            ' visible.
            If MyCal.EcuVersioDouble >= 7.9 Then
                frmMain.cmdMonikartanValinta.Visible = True
                frmMain.C1Command92.Visible = True
                frmMain.C1Command99.Visible = True
            End If
        Else
            ' This branch starts by showing the full command set, and the tests below then hide
            ' what lower versions do not get.
            frmMain.cmdAhtopAsetus2.Visible = True
            frmMain.cmdAhtopAsetus3.Visible = True
            frmMain.cmdAhtopAsetus4.Visible = True
            frmMain.cmdAhtopTavoite2.Visible = True
            frmMain.cmdAhtopTavoite3.Visible = True
            frmMain.cmdAhtopTavoite4.Visible = True

            frmMain.C1Command128.Visible = True
            frmMain.C1Command129.Visible = True
            frmMain.C1Command130.Visible = True
            frmMain.C1Command131.Visible = True
            frmMain.C1Command92.Visible = True
            frmMain.C1Command120.Visible = True
            frmMain.cmdMonikartanValinta.Visible = True
            frmMain.C1Command119.Visible = True
            frmMain.cmdLambdaTavoite2.Visible = True
            frmMain.C1Command25.Visible = True
            frmMain.C1Command26.Visible = True
            ' Every version from 8.0 up also passes this test and hides these two; a version such
            ' as 6.05 keeps them shown.
            If MyCal.EcuVersioDouble > 6.117 Then
                frmMain.C1Command25.Visible = False
                frmMain.C1Command26.Visible = False
            End If
            ' Same rule for the word at 5904 as in the 7.x branch, with 6.92 as the version limit.
            tavuLuku = readInt16MemoryStream(5904)
            If tavuLuku = 1 Then
                If MyCal.EcuVersioDouble > 6.92 Then
                    frmMain.C1Command134.Visible = True
                Else
                    frmMain.C1Command134.Visible = False
                End If
            Else
                frmMain.C1Command134.Visible = False
            End If

            ' Unlike the 7.x branch, this test has an Else, so the two command groups are always
            ' set opposite to each other. Above 6.11 the listed group shows and C1Command22 and
            ' C1Command72 hide.
            If MyCal.EcuVersioDouble > 6.11 Then
                frmMain.C1Command22.Visible = False
                frmMain.C1Command72.Visible = False
                frmMain.C1Command153.Visible = True
                frmMain.C1Command151.Visible = True
                frmMain.C1Command150.Visible = True
                frmMain.C1Command149.Visible = True
                frmMain.C1Command152.Visible = True
                frmMain.C1Command143.Visible = True
                frmMain.C1Command145.Visible = True
            Else
                frmMain.C1Command22.Visible = True
                frmMain.C1Command72.Visible = True
                frmMain.C1Command153.Visible = False
                frmMain.C1Command151.Visible = False
                frmMain.C1Command150.Visible = False
                frmMain.C1Command149.Visible = False
                frmMain.C1Command152.Visible = False
                frmMain.C1Command143.Visible = False
                frmMain.C1Command145.Visible = False
            End If

            ' Here the 4208 selection runs without the 7874 condition that guards it in the 7.x
            ' branch.
            tavuLuku = readInt16MemoryStream(4208)
            Select Case tavuLuku
                Case 1
                    frmMain.C1Command99.Visible = True
                Case 2
                    frmMain.C1Command136.Visible = True
                Case Else
                    frmMain.C1Command136.Visible = False
                    frmMain.C1Command99.Visible = False
            End Select
        End If


        ' A zero word at 7554 hides both commands; any other value shows them.
        tavuLuku = readInt16MemoryStream(7554)
        If tavuLuku = 0 Then
            frmMain.C1Command66.Visible = False
            frmMain.C1Command74.Visible = False
        Else
            frmMain.C1Command66.Visible = True
            frmMain.C1Command74.Visible = True
        End If


        ' Convert.ToString with base 16 gives lowercase hex without padding, so 171 shows as 0xab.
        lbl_filecs.Text = "0x" & Convert.ToString(file_cs, 16)
        lblFileCS16.Text = "0x" & Convert.ToString(checksum16stream, 16)

        valinta_an1 = 0
        analogiaTesti = New String(Chr(0), 200)
        Dim buffer As Integer
        ' The string is rebuilt from analogiaTavuina on every tick with one character per byte.
        ' Its length always equals the byte count, and Mid position p maps to analogiaTavuina(p -
        ' 1).
        analogiaTulot = ""
        For buffer = 0 To analogiaTavuina.Length - 1
            analogiaTulot = analogiaTulot & Chr(analogiaTavuina(buffer))
        Next
        ' A red status label replaces every character with Chr(0) but keeps the length, so the
        ' frame still passes the length checks below and every field decodes as zero.
        If frmMain.ToolStripStatusLabel1.BackColor = Color.Red Then
            analogiaTulot = ""
            For buffer = 0 To analogiaTavuina.Length - 1
                analogiaTulot = analogiaTulot & Chr(0)
            Next

        End If

        analogiaTesti = analogiaTulot

        ' Offline ticks count up to a ceiling of 40. Once the count passes 20 the status reads
        ' OFFLINE, but while any of frmMain's tiedonsiirto_luku, tiedonkeruu_luku or
        ' tiedonsiirto_lahetys flags is set, the tick returns first and leaves the status text
        ' alone.
        If tilaOnline = False Then
            If analogiaLaskuri < 40 Then
                analogiaLaskuri = analogiaLaskuri + 1
            End If

            If frmMain.tiedonsiirto_luku = True Then Exit Sub
            If frmMain.tiedonkeruu_luku = True Then Exit Sub
            If frmMain.tiedonsiirto_lahetys = True Then Exit Sub


            ' Starting from 0, the 21st consecutive offline tick is the first to write OFFLINE.
            If analogiaLaskuri > 20 Then
                frmMain.ToolStripStatusLabel1.Text = "OFFLINE"
            End If

        Else
            ' Going online resets the offline count, so a later drop again needs 21 offline ticks
            ' before OFFLINE appears.
            analogiaLaskuri = 0

            ' A frame whose length differs from the previous tick's is only recorded, not decoded,
            ' so decoding resumes on the next tick that sees the same length again.
            If edellinenAnalogiaPituus <> Len(analogiaTesti) Then
                edellinenAnalogiaPituus = Len(analogiaTesti)
                Exit Sub
            End If
            edellinenAnalogiaPituus = Len(analogiaTesti)
            If analogiaOK = True Then
                ' More than 68 characters guarantees every position up to 69, which covers every
                ' unguarded read below; the highest of them is position 68. Reads from 74 upward
                ' check analogiaTavuina.Length themselves.
                If Len(analogiaTesti) > 68 Then
                    ' laskuri stays within 0 to 255: the step from 255 to 256 is reset to 0.
                    laskuri = laskuri + 1
                    If laskuri > 255 Then
                        laskuri = 0
                    End If
                    Me.Text = "Analog display:" & Str(checksum16stream) & ":" & Str(ecuSramCS16)
                    lbl_ign.Visible = True
                    ' Equal checksums show green text and hide pic_ign; any difference shows red
                    ' text and the pic_ign picture.
                    If checksum16stream = ecuSramCS16 Then
                        lbl_ign.Text = "ECU vs FILE: OK"
                        lbl_ign.ForeColor = Color.Green
                        pic_ign.Visible = False
                    Else
                        lbl_ign.ForeColor = Color.Red
                        lbl_ign.Text = "ECU vs FILE: !"
                        pic_ign.Visible = True
                    End If

                    ' Any status text already starting with ONLINE is left untouched; anything
                    ' else becomes ONLINE /.
                    If Mid(frmMain.ToolStripStatusLabel1.Text, 1, 6) = "ONLINE" Then
                    Else
                        frmMain.ToolStripStatusLabel1.Text = "ONLINE /"
                    End If

                    Dim x12 As Integer
                    Dim x13 As Integer
                    Dim x17 As Integer
                    Dim x24 As Integer
                    Dim x30 As Integer
                    Dim x31 As Integer
                    Dim x18 As Integer
                    Dim x19 As Integer
                    Dim x15 As Integer
                    Dim x21 As Integer
                    Dim x22 As Integer
                    Dim x27 As Integer
                    Dim x3 As Integer
                    Dim x6 As Integer
                    Dim x7 As Integer
                    Dim x8 As Integer
                    Dim x9 As Integer
                    Dim x10 As Integer
                    Dim x33ilampo As Integer


                    ' Positions are 1-based Mid indexes into analogiaTesti. A word at position p
                    ' is the byte at p times 256 plus the byte at p + 1, so bytes 0x12 and 0x34
                    ' give 18 * 256 + 52 = 4660. cs1 and cs2 briefly hold positions 35 and 36
                    ' before the bytes found there replace them.
                    x3 = 2
                    x6 = 4
                    x9 = 6
                    x30 = 8
                    x24 = 10
                    x13 = 12
                    x31 = 14
                    x12 = 16
                    x17 = 17
                    x10 = 18
                    x19 = 20
                    x18 = 22
                    x7 = 24
                    x8 = 26
                    cs1 = 35
                    cs2 = 36
                    x33ilampo = 37
                    x27 = 38
                    cs1 = Asc(Mid(analogiaTesti, cs1, 1))
                    cs2 = Asc(Mid(analogiaTesti, cs2, 1))
                    lbl_flashcs.Text = "0x" & Convert.ToString(cs2, 16)
                    lbl_sramcs.Text = "0x" & Convert.ToString(cs1, 16)
                    flashCStext = lbl_flashcs.Text

                    sramCStext = lbl_sramcs.Text

                    ' Matching single-byte checksums set flashCS, which colours the four checksum
                    ' labels at the start of the next tick that gets that far.
                    If cs1 = cs2 Then
                        flashCS = True
                    Else
                        flashCS = False
                    End If

                    Dim ad1Arvo As Double

                    ad1Arvo = Asc(Mid(analogiaTesti, x3, 1))
                    ad1Arvo = ad1Arvo * 256
                    ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x3 + 1, 1))
                    ' Row indexes do not follow field positions in order: each position feeds a
                    ' fixed adRiviTaul row, for example position 2 feeds row 0 and position 20
                    ' feeds row 26.
                    adRiviTaul(0).setMeasureValue(ad1Arvo)

                    ad1Arvo = Asc(Mid(analogiaTesti, x19, 1))
                    ad1Arvo = ad1Arvo * 256
                    ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x19 + 1, 1))
                    adRiviTaul(26).setMeasureValue(ad1Arvo)

                    ad1Arvo = Asc(Mid(analogiaTesti, x18, 1))
                    ad1Arvo = ad1Arvo * 256
                    ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x18 + 1, 1))
                    adRiviTaul(27).setMeasureValue(ad1Arvo)

                    ad1Arvo = Asc(Mid(analogiaTesti, x6, 1))
                    ad1Arvo = ad1Arvo * 256
                    ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x6 + 1, 1))
                    adRiviTaul(1).setMeasureValue(ad1Arvo)
                    analogiaTaulukko(1) = ad1Arvo

                    ' When the word at 7560 is 1, the raw word is mapped linearly across 0 to
                    ' 65535 between lrpmin, from the word at 7562, and lrpmax, from the word at
                    ' 7564, each divided by 1000 and reduced by 1. Words of 1000 and 3000 give 0
                    ' and 2, so raw 32768 becomes 1.0. Otherwise a fixed factor applies: raw 32768
                    ' gives about 2.075, minus 1, which rounds to 1.08.
                    Dim Min, max As Integer
                    Dim lrpmin, lrpmax As Double
                    If readInt16MemoryStream(7560) = 1 Then
                        max = readInt16MemoryStream(7562)
                        Min = readInt16MemoryStream(7564)
                        lrpmin = (max / 1000) - 1
                        lrpmax = (Min / 1000) - 1

                        ad1Arvo = (lrpmax - lrpmin) / 65535 * ad1Arvo
                        ad1Arvo = ad1Arvo + lrpmin
                        ad1Arvo = Math.Round(ad1Arvo, 2)
                    Else
                        ad1Arvo = 0.00006332494087129016 * ad1Arvo
                        ad1Arvo = ad1Arvo - 1
                        ad1Arvo = Math.Round(ad1Arvo, 2)
                    End If
                    ' analogiaTaulukko(1) first got the raw word above and is replaced here by the
                    ' scaled value. setExtra2int then receives 1 for the configured-limits branch
                    ' and 0 for the fixed factor.
                    analogiaTaulukko(1) = ad1Arvo
                    If readInt16MemoryStream(7560) = 1 Then
                        adRiviTaul(1).setExtra2int(1)
                    Else
                        adRiviTaul(1).setExtra2int(0)
                    End If

                    ' Besides the raw word, adRiviTaul(4) receives the whole frame text and the
                    ' field's position, as do rows 5, 7, 8, 20 and 24 below.
                    ad1Arvo = Asc(Mid(analogiaTesti, x9, 1))
                    ad1Arvo = ad1Arvo * 256
                    ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x9 + 1, 1))
                    adRiviTaul(4).setMeasureValue(ad1Arvo)
                    adRiviTaul(4).setExtra1str(analogiaTesti)
                    adRiviTaul(4).setExtra2int(x9)

                    ' These are single bytes, not words. Position 16 scaled by 0.09765625 gives
                    ' KAPEAKAISTA, so raw 128 becomes 12.5. Position 17 gets the same scaling into
                    ' analogiaTaulukko(4), while LAAJAKAISTA comes from calcLambdaWB applied to
                    ' the value read back from adRiviTaul(3).
                    ad1Arvo = Asc(Mid(analogiaTesti, x12, 1))
                    adRiviTaul(2).setMeasureValue(ad1Arvo)
                    ad1Arvo = 0.09765625 * ad1Arvo
                    ad1Arvo = Math.Round(ad1Arvo, 2)
                    KAPEAKAISTA = ad1Arvo
                    ad1Arvo = Asc(Mid(analogiaTesti, x17, 1))
                    adRiviTaul(3).setMeasureValue(ad1Arvo)
                    ad1Arvo = 0.09765625 * ad1Arvo
                    ad1Arvo = Math.Round(ad1Arvo, 2)
                    analogiaTaulukko(4) = ad1Arvo
                    ad1Arvo = AnalogDisplayCalculation.calcLambdaWB(adRiviTaul(3).getMeasureValue)
                    LAAJAKAISTA = ad1Arvo

                    ' The byte is stored plus one, so a raw 0 gives switch position 1.
                    ad1Arvo = Asc(Mid(analogiaTesti, x10, 1))

                    ad1Arvo = ad1Arvo + 1
                    adRiviTaul(21).setMeasureValue(ad1Arvo)
                    kartanValintaKytkimenAsento = ad1Arvo
                    ad1Arvo = Asc(Mid(analogiaTesti, x13, 1))
                    ad1Arvo = ad1Arvo * 256
                    ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x13 + 1, 1))
                    adRiviTaul(6).setMeasureValue(ad1Arvo)
                    ' Rows 5, 24 and 7 take only the high byte times 256, so their values are
                    ' multiples of 256; raw 3 gives 768.
                    ad1Arvo = Asc(Mid(analogiaTesti, x30, 1))
                    ad1Arvo = ad1Arvo * 256
                    adRiviTaul(5).setMeasureValue(ad1Arvo)
                    adRiviTaul(5).setExtra1str(analogiaTesti)

                    adRiviTaul(5).setExtra2int(x30)


                    ad1Arvo = Asc(Mid(analogiaTesti, x24, 1))
                    ad1Arvo = ad1Arvo * 256
                    adRiviTaul(24).setMeasureValue(ad1Arvo)
                    adRiviTaul(24).setExtra1str(analogiaTesti)

                    adRiviTaul(24).setExtra2int(x24)

                    ad1Arvo = Asc(Mid(analogiaTesti, x31, 1))
                    ad1Arvo = ad1Arvo * 256

                    adRiviTaul(7).setMeasureValue(ad1Arvo)
                    adRiviTaul(7).setExtra1str(analogiaTesti)
                    adRiviTaul(7).setExtra2int(x31)

                    ad1Arvo = ad1Arvo / 1000
                    ad1Arvo = Math.Round(ad1Arvo, 2)

                    ' Bytes 33, 37 and 38 are used directly as indexes into marking arrays, so
                    ' each raw value from 0 to 255 marks one slot.
                    ad1Arvo = Asc(Mid(analogiaTesti, 33, 1))
                    x_jannite26 = ad1Arvo
                    merkkausTaulukko_jannite(ad1Arvo) = True

                    ' Mid returns an empty string when the position lies past the end; this check
                    ' turns that case into 0 for rows 20 and 8 instead of calling Asc.
                    If Mid(analogiaTesti, x7, 1) = "" Then
                        ad1Arvo = 0
                    Else
                        ad1Arvo = Asc(Mid(analogiaTesti, x7, 1))
                        ad1Arvo = ad1Arvo * 256
                        ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x7 + 1, 1))
                    End If

                    adRiviTaul(20).setMeasureValue(ad1Arvo)
                    adRiviTaul(20).setExtra1str(analogiaTesti)
                    adRiviTaul(20).setExtra2int(x7)
                    adRiviTaul(20).setExtra3str(analogiaTulot)

                    If Mid(analogiaTesti, x8, 1) = "" Then
                        ad1Arvo = 0
                    Else
                        ad1Arvo = Asc(Mid(analogiaTesti, x8, 1))
                        ad1Arvo = ad1Arvo * 256
                        ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x8 + 1, 1))
                    End If
                    adRiviTaul(8).setMeasureValue(ad1Arvo)
                    adRiviTaul(8).setExtra1str(analogiaTesti)
                    adRiviTaul(8).setExtra2int(x8)
                    adRiviTaul(8).setExtra3str(analogiaTulot)




                    '-----------------------
                    ad1Arvo = Asc(Mid(analogiaTesti, 32, 1))
                    ' Bytes 32 and 31 become the cell coordinates x1 and y1 for the marking tables
                    ' below.
                    x1 = ad1Arvo
                    ad1Arvo = Asc(Mid(analogiaTesti, 31, 1))
                    y1 = ad1Arvo
                    x_mlampo26 = Asc(Mid(analogiaTesti, x33ilampo, 1))
                    x_ilampo26 = Asc(Mid(analogiaTesti, x27, 1))
                    merkkausTaulukko_ilampo26(x_ilampo26) = True
                    merkkausTaulukko_mlampo26(x_mlampo26) = True


                    ' The word at 7376 picks the lambda value written into marked cells: 0 uses
                    ' KAPEAKAISTA and anything else uses LAAJAKAISTA. Marking is skipped while
                    ' lippuTaulukko(1) is set, and that flag is only refreshed further down, so
                    ' the decision uses the value left by the previous decoded frame.
                    tavuLuku = readInt16MemoryStream(7376)
                    If tavuLuku = 0 Then

                        ' Each hit marks a 2 by 2 block: the cell, its right and lower neighbours
                        ' and the diagonal, each only while the coordinate is below 26. With x1 =
                        ' 26 only the one column is marked; with x1 = 25 columns 25 and 26 are
                        ' marked.
                        If lippuTaulukko(1) = False Then
                            merkkausTaulukko(x1, y1) = True
                            merkkausTaulukko_lambda(x1, y1) = KAPEAKAISTA
                            If x1 < 26 Then
                                merkkausTaulukko(x1 + 1, y1) = True
                                merkkausTaulukko_lambda(x1 + 1, y1) = KAPEAKAISTA
                            End If
                            If y1 < 26 Then
                                merkkausTaulukko(x1, y1 + 1) = True
                                merkkausTaulukko_lambda(x1, y1 + 1) = KAPEAKAISTA
                            End If
                            If x1 < 26 Then
                                If y1 < 26 Then
                                    merkkausTaulukko(x1 + 1, y1 + 1) = True
                                    merkkausTaulukko_lambda(x1 + 1, y1 + 1) = KAPEAKAISTA
                                End If
                            End If
                        Else
                        End If
                    Else

                        If lippuTaulukko(1) = False Then
                            merkkausTaulukko(x1, y1) = True
                            merkkausTaulukko_lambda(x1, y1) = LAAJAKAISTA
                            If x1 < 26 Then
                                merkkausTaulukko(x1 + 1, y1) = True
                                merkkausTaulukko_lambda(x1 + 1, y1) = LAAJAKAISTA
                            End If
                            If y1 < 26 Then
                                merkkausTaulukko(x1, y1 + 1) = True
                                merkkausTaulukko_lambda(x1, y1 + 1) = LAAJAKAISTA
                            End If
                            If x1 < 26 Then
                                If y1 < 26 Then
                                    merkkausTaulukko(x1 + 1, y1 + 1) = True
                                    merkkausTaulukko_lambda(x1 + 1, y1 + 1) = LAAJAKAISTA
                                End If
                            End If
                        Else
                        End If
                    End If

                    Dim x1a As Integer
                    Dim x1b As Integer
                    Dim x1c As Integer
                    Dim x2a As Integer
                    Dim x2b As Integer
                    Dim x2c As Integer
                    Dim x2d As Integer
                    Dim x3a As Integer
                    Dim x3b As Integer
                    Dim x4a As Integer
                    Dim x4b As Integer
                    Dim x4c As Integer


                    ' These are positions for the frame's later bytes. x24, x17 and x10 are reused
                    ' here with new values, so the reads below use 68, 72 and 28 instead of the
                    ' earlier 10, 17 and 18.
                    x1a = 42
                    x2a = 48
                    x2c = 50
                    x1c = 54
                    x2b = 56
                    x1b = 52
                    x4b = 58

                    x15 = 60

                    x21 = 64
                    x22 = 66
                    x24 = 68
                    x3b = 70
                    x17 = 72
                    x3a = 74
                    x4a = 76
                    x2d = 78
                    x4c = 80

                    x10 = 28

                    ' Reading a word at p needs p + 1 characters, so position 74 requires at least
                    ' 75 bytes. Shorter frames skip the updates of rows 22, 23, 28, 29 and 25 and
                    ' the SRAM checksum.
                    If analogiaTavuina.Length >= (x3a + 1) Then
                        ad1Arvo = Asc(Mid(analogiaTesti, x3a, 1))
                        ad1Arvo = ad1Arvo * 256
                        ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x3a + 1, 1))
                        adRiviTaul(22).setMeasureValue(ad1Arvo)
                    End If

                    If analogiaTavuina.Length >= (x4a + 1) Then
                        ad1Arvo = Asc(Mid(analogiaTesti, x4a, 1))
                        ad1Arvo = ad1Arvo * 256
                        ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x4a + 1, 1))
                        adRiviTaul(23).setMeasureValue(ad1Arvo)
                    End If

                    If analogiaTavuina.Length >= (x2d + 1) Then
                        ad1Arvo = Asc(Mid(analogiaTesti, x2d, 1))
                        ad1Arvo = ad1Arvo * 256
                        ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x2d + 1, 1))
                        adRiviTaul(28).setMeasureValue(ad1Arvo)

                    End If

                    If analogiaTavuina.Length >= (x4c + 1) Then
                        ad1Arvo = Asc(Mid(analogiaTesti, x4c, 1))
                        ad1Arvo = ad1Arvo * 256
                        ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x4c + 1, 1))
                        adRiviTaul(29).setMeasureValue(ad1Arvo)
                    End If

                    ad1Arvo = Asc(Mid(analogiaTesti, x10, 1))
                    ad1Arvo = ad1Arvo * 256
                    ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x10 + 1, 1))
                    adRiviTaul(9).setMeasureValue(ad1Arvo)

                    ' Only the high byte at 41 is used, so row 10 receives a multiple of 256.
                    ad1Arvo = Asc(Mid(analogiaTesti, 41, 1))
                    ad1Arvo = ad1Arvo * 256
                    adRiviTaul(10).setMeasureValue(ad1Arvo)


                    ad1Arvo = Asc(Mid(analogiaTesti, x2a, 1))
                    ad1Arvo = ad1Arvo * 256
                    ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x2a + 1, 1))
                    adRiviTaul(11).setMeasureValue(ad1Arvo)


                    ' The word at 42 goes into analogiaTaulukko(8) as text through Str instead of
                    ' into an adRiviTaul row.
                    ad1Arvo = Asc(Mid(analogiaTesti, x1a, 1))
                    ad1Arvo = ad1Arvo * 256
                    ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x1a + 1, 1))
                    analogiaTaulukko(8) = Str(ad1Arvo)


                    ad1Arvo = Asc(Mid(analogiaTesti, x2c, 1))
                    ad1Arvo = ad1Arvo * 256
                    ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x2c + 1, 1))
                    adRiviTaul(12).setMeasureValue(ad1Arvo)


                    ad1Arvo = Asc(Mid(analogiaTesti, x1b, 1))
                    ad1Arvo = ad1Arvo * 256
                    ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x1b + 1, 1))
                    adRiviTaul(13).setMeasureValue(ad1Arvo)

                    ad1Arvo = Asc(Mid(analogiaTesti, x1c, 1))
                    ad1Arvo = ad1Arvo * 256
                    ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x1c + 1, 1))
                    adRiviTaul(14).setMeasureValue(ad1Arvo)


                    ad1Arvo = Asc(Mid(analogiaTesti, x2b, 1))
                    ad1Arvo = ad1Arvo * 256
                    ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x2b + 1, 1))
                    adRiviTaul(15).setMeasureValue(ad1Arvo)


                    ad1Arvo = Asc(Mid(analogiaTesti, x4b, 1))
                    ad1Arvo = ad1Arvo * 256
                    ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x4b + 1, 1))
                    adRiviTaul(16).setMeasureValue(ad1Arvo)

                    ' Bytes 70–71 are the ECU's 16-bit SRAM checksum, compared on the next tick. A
                    ' frame too short for them keeps the last checksum.
                    If analogiaTavuina.Length >= (x3b + 1) Then
                        ad1Arvo = Asc(Mid(analogiaTesti, x3b, 1))
                        ad1Arvo = ad1Arvo * 256
                        ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x3b + 1, 1))
                        ' x10 can be overwritten with the checksum here because its last use as a
                        ' position, the row 9 read at 28, has already happened.
                        x10 = ad1Arvo
                        lbl_sramcs16.Text = "0x" & Convert.ToString(x10, 16)
                        ecuSramCS16 = x10
                    End If

                    If analogiaTavuina.Length >= (x17 + 1) Then
                        ad1Arvo = Asc(Mid(analogiaTesti, x17, 1))
                        ad1Arvo = ad1Arvo * 256
                        ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x17 + 1, 1))
                        adRiviTaul(25).setMeasureValue(ad1Arvo)
                    End If

                    ' The word at 60 and 61 is a bit field: bits 0 to 9 drive CheckBox0 to
                    ' CheckBox9 and lippuTaulukko(0) to lippuTaulukko(9). For example, 517 = 512 +
                    ' 4 + 1 sets bits 9, 2 and 0 and clears all the others.
                    ad1Arvo = Asc(Mid(analogiaTesti, x15, 1))
                    ad1Arvo = ad1Arvo * 256
                    ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x15 + 1, 1))


                    Dim bitit As Integer
                    bitit = ad1Arvo And 1
                    If bitit = 1 Then
                        CheckBox0.Checked = True
                        lippuTaulukko(0) = True
                    Else
                        CheckBox0.Checked = False
                        lippuTaulukko(0) = False
                    End If
                    bitit = ad1Arvo And 2
                    If bitit = 2 Then
                        CheckBox1.Checked = True
                        lippuTaulukko(1) = True
                    Else
                        CheckBox1.Checked = False
                        lippuTaulukko(1) = False
                    End If

                    bitit = ad1Arvo And 4
                    If bitit = 4 Then
                        CheckBox2.Checked = True
                        lippuTaulukko(2) = True
                    Else
                        CheckBox2.Checked = False
                        lippuTaulukko(2) = False
                    End If

                    bitit = ad1Arvo And 8
                    If bitit = 8 Then
                        CheckBox3.Checked = True
                        lippuTaulukko(3) = True
                    Else
                        CheckBox3.Checked = False
                        lippuTaulukko(3) = False
                    End If

                    bitit = ad1Arvo And 16
                    If bitit = 16 Then
                        CheckBox4.Checked = True
                        lippuTaulukko(4) = True
                    Else
                        CheckBox4.Checked = False
                        lippuTaulukko(4) = False
                    End If
                    bitit = ad1Arvo And 32
                    If bitit = 32 Then
                        CheckBox5.Checked = True
                        lippuTaulukko(5) = True
                    Else
                        CheckBox5.Checked = False
                        lippuTaulukko(5) = False
                    End If

                    bitit = ad1Arvo And 64
                    If bitit = 64 Then
                        CheckBox6.Checked = True
                        lippuTaulukko(6) = True
                    Else
                        CheckBox6.Checked = False
                        lippuTaulukko(6) = False
                    End If

                    bitit = ad1Arvo And 128
                    If bitit = 128 Then
                        CheckBox7.Checked = True
                        lippuTaulukko(7) = True
                    Else
                        CheckBox7.Checked = False
                        lippuTaulukko(7) = False
                    End If

                    bitit = ad1Arvo And 256
                    If bitit = 256 Then
                        CheckBox8.Checked = True
                        lippuTaulukko(8) = True
                    Else
                        CheckBox8.Checked = False
                        lippuTaulukko(8) = False
                    End If

                    bitit = ad1Arvo And 512
                    If bitit = 512 Then
                        CheckBox9.Checked = True
                        lippuTaulukko(9) = True
                    Else
                        CheckBox9.Checked = False
                        lippuTaulukko(9) = False
                    End If
                    ' The word at 62 and 63 is divided by 100 for CheckBox0's caption, so raw 1234
                    ' shows as 12.34.
                    ad1Arvo = Asc(Mid(analogiaTesti, x15 + 2, 1))


                    ad1Arvo = ad1Arvo * 256
                    ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x15 + 3, 1))
                    ad1Arvo = ad1Arvo / 100
                    ad1Arvo = Math.Round(ad1Arvo, 2)
                    CheckBox0.Text = "kaasuläpänEro%:" & Str(ad1Arvo)

                    '------------------------------------------------------------------------------------
                    ad1Arvo = Asc(Mid(analogiaTesti, x21, 1))
                    ad1Arvo = ad1Arvo * 256
                    ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x21 + 1, 1))
                    adRiviTaul(17).setMeasureValue(ad1Arvo)

                    ad1Arvo = Asc(Mid(analogiaTesti, x22, 1))
                    ad1Arvo = ad1Arvo * 256
                    ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, x22 + 1, 1))
                    adRiviTaul(18).setMeasureValue(ad1Arvo)

                    ' x24 now holds 68, so this single byte comes from position 68, not from the
                    ' word at 10 read earlier.
                    ad1Arvo = Asc(Mid(analogiaTesti, x24, 1))
                    adRiviTaul(19).setMeasureValue(ad1Arvo)

                    ' Positions 58 and 59 are the same bytes read through x4b for row 16; here the
                    ' word is shown as text in Label2.
                    ad1Arvo = Asc(Mid(analogiaTesti, 58, 1))
                    ad1Arvo = ad1Arvo * 256
                    ad1Arvo = ad1Arvo + Asc(Mid(analogiaTesti, 59, 1))

                    Label2.Text = Str(ad1Arvo)


                    ' Called last, so it runs after every row, table and flag for this frame has
                    ' been updated.
                    paivitaPalkitJaArvot()

                End If
            Else
            End If
        End If

    End Sub

End Class
