' Part of the analog-view form: it turns the raw sensor table adRiviTaul into coloured bar images
' and converted readings in C1FlexGridAnalogDisplay, and stores four comment text boxes into the
' memory image. paivitaPalkitJaArvot draws one bar per sensor into grpColTaul, puts the bitmaps
' bmpColTaul into column 2 and writes converted values into the same column, with grid row r
' holding sensor r-1. Comment text is copied byte by byte into the memory image when a text box
' loses focus. For three of the boxes, tallennaKommentit then reads the comment area back as
' 16-bit words and queues one packet in the shared lahetysCircularBuffer. Timer2 shows the
' transfer state and buffer pointers, and a double-click on the value column prints raw and limit
' data for the selected row.
Imports C1.Win.C1FlexGrid


Partial Public Class frmAnalog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the grid captions, Label1 and CheckBox0 to CheckBox9 from language strings 0 to 13 in
    ''' that order. If the array is shorter, the out-of-range access lands in the Catch: controls
    ''' already set keep their new text and the rest keep their old text. Always returns 0.
    ''' </summary>
    Private Function AsetaKielitiedot() As Object
        Dim kielitiedosto As String() = frmMain.kielitiedot.frmAnalogLang
        Try

            Me.C1FlexGrid1.Cols(0).Caption = kielitiedosto(0)
            Me.C1FlexGrid1.Cols(1).Caption = kielitiedosto(1)
            Me.C1FlexGrid1.Cols(2).Caption = kielitiedosto(2)

            Me.Label1.Text = kielitiedosto(3)
 
            Me.CheckBox0.Text = kielitiedosto(4)
            Me.CheckBox1.Text = kielitiedosto(5)
            Me.CheckBox2.Text = kielitiedosto(6)
            Me.CheckBox3.Text = kielitiedosto(7)
            Me.CheckBox4.Text = kielitiedosto(8)
            Me.CheckBox5.Text = kielitiedosto(9)
            Me.CheckBox6.Text = kielitiedosto(10)
            Me.CheckBox7.Text = kielitiedosto(11)
            Me.CheckBox8.Text = kielitiedosto(12)
            Me.CheckBox9.Text = kielitiedosto(13)


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return (0)

    End Function

    ''' <summary>
    ''' Redraws every bar and value cell from the current adRiviTaul contents, so the table must
    ''' already hold fresh readings; it fills both the bitmaps and the column 2 text for grid rows 1
    ''' to 30.
    ''' </summary>
    Private Function paivitaPalkitJaArvot() As Object
        Dim i, j, k As Integer
        Dim leveys As Integer
        Dim max, min As Double
        Dim arvo As Integer
        Dim arvo1 As Double

        ' All 30 bitmaps are cleared, but the drawing loop below stops at index 28, so the image
        ' for index 29 stays blank.
        For j = 0 To 29
            grpColTaul(j).Clear(Color.Transparent)
        Next


        For i = 0 To 28

            arvo = adRiviTaul(i).getMeasureValue

            max = 0
            min = 0

            ' A stored limit of zero is treated as unset and replaced by 90 or 10, so a real limit
            ' of zero cannot be expressed.
            If (adRiviTaul(i).getValueMax = 0) Then
                max = 90
            Else
                max = adRiviTaul(i).getValueMax
            End If

            If (adRiviTaul(i).getValueMin = 0) Then
                min = 10
            Else
                min = adRiviTaul(i).getValueMin
            End If

            'se varsinainen laskutoimitus
            leveys = arvo * COLWIDTH / 65535


            ' The width above scales the 16-bit reading to the bar: 65535 gives COLWIDTH and 32767
            ' about half of it. The / operator divides in floating point and the Integer
            ' assignment rounds. For indexes 4, 5 and 6 a reading above 32767 has its width
            ' mirrored, so 49151 (three quarters of full scale) draws as a quarter-width bar.
            If (i = 4) Then
                If arvo > 32767 Then ' jos suurempi kuin 5V(32767add) niin oletetaan että se on negatinen
                    leveys = COLWIDTH - leveys
                End If
            End If

            If (i = 5) Then
                If arvo > 32767 Then ' jos suurempi kuin 5V(32767add) niin oletetaan että se on negatinen
                    leveys = COLWIDTH - leveys
                End If
            End If
            If (i = 6) Then
                If arvo > 32767 Then ' jos suurempi kuin 5V(32767add) niin oletetaan että se on negatinen
                    leveys = COLWIDTH - leveys
                End If
            End If
            ' The limits are compared with the bar width in pixels, not with the raw reading. When
            ' max is above min, a bar wider than max is red, one narrower than min is blue and
            ' anything else is green. When the limits are inverted or equal, exceeding min gives
            ' blue, falling under max gives red, and only a width equal to both gives green.
            If max > min Then
                If leveys > max Then
                    grpColTaul(i).FillRectangle(Brushes.Red, 0, 0, leveys, COLHEIGHT)
                ElseIf leveys < min Then
                    grpColTaul(i).FillRectangle(Brushes.Blue, 0, 0, leveys, COLHEIGHT)
                Else
                    grpColTaul(i).FillRectangle(Brushes.Green, 0, 0, leveys, COLHEIGHT)
                End If
            Else
                If leveys > min Then
                    grpColTaul(i).FillRectangle(Brushes.Blue, 0, 0, leveys, COLHEIGHT)
                ElseIf leveys < max Then
                    grpColTaul(i).FillRectangle(Brushes.Red, 0, 0, leveys, COLHEIGHT)
                Else
                    grpColTaul(i).FillRectangle(Brushes.Green, 0, 0, leveys, COLHEIGHT)
                End If

            End If
    

        Next

        ' Each bitmap goes to grid row k+1, column 2, the same row offset the values use below.
        For k = 0 To 29

            C1FlexGridAnalogDisplay.SetCellImage(k + 1, 2, bmpColTaul(k))
        Next

        ' analogiaTaulukko and Kuorma keep converted values for use elsewhere. Index 7 takes the
        ' raw value of sensor 8, and indexes 26 and 27 always use the TPS conversion, even when a
        ' custom analog file is loaded.
        analogiaTaulukko(0) = calcTPS(adRiviTaul(0).getMeasureValue)
        Kuorma = analogiaTaulukko(0)
        analogiaTaulukko(7) = adRiviTaul(8).getMeasureValue
        analogiaTaulukko(26) = calcTPS(adRiviTaul(26).getMeasureValue)
        analogiaTaulukko(27) = calcTPS(adRiviTaul(27).getMeasureValue)

        ' Row r shows sensor r-1. Row 3 is written further down because its conversion depends on
        ' whether a custom file is loaded.
        Me.C1FlexGridAnalogDisplay.SetData(1, 2, calcTPS(adRiviTaul(0).getMeasureValue), True)
        Me.C1FlexGridAnalogDisplay.SetData(2, 2, calcMAP(adRiviTaul(1).getMeasureValue, adRiviTaul(1).getExtra2int), True)

        Me.C1FlexGridAnalogDisplay.SetData(4, 2, calcLambdaWB(adRiviTaul(3).getMeasureValue), True)
        Me.C1FlexGridAnalogDisplay.SetData(5, 2, calcIAT(adRiviTaul(4).getMeasureValue, adRiviTaul(4).getExtra1str, adRiviTaul(4).getExtra2int), True)
        Me.C1FlexGridAnalogDisplay.SetData(6, 2, calcTempMotor(adRiviTaul(5).getMeasureValue, adRiviTaul(5).getExtra1str, adRiviTaul(5).getExtra2int), True)
        Me.C1FlexGridAnalogDisplay.SetData(7, 2, calcTempOil(adRiviTaul(6).getMeasureValue), True)
        Me.C1FlexGridAnalogDisplay.SetData(8, 2, calcVoltage(adRiviTaul(7).getMeasureValue, adRiviTaul(7).getExtra1str, adRiviTaul(7).getExtra2int), True)
        ' tämä vaatii hieman laskuoperaatioita insiden: 15*8,
        Me.C1FlexGridAnalogDisplay.SetData(9, 2, calcRPM(adRiviTaul(8).getMeasureValue, adRiviTaul(8).getExtra1str, adRiviTaul(8).getExtra2int, adRiviTaul(8).getExtra3str), True)
        Me.C1FlexGridAnalogDisplay.SetData(10, 2, calcInjTot(adRiviTaul(9).getMeasureValue), True)
        Me.C1FlexGridAnalogDisplay.SetData(11, 2, calcAdvTot(adRiviTaul(10).getMeasureValue), True)
        Me.C1FlexGridAnalogDisplay.SetData(12, 2, calcIAC_fac(adRiviTaul(11).getMeasureValue), True)
        Me.C1FlexGridAnalogDisplay.SetData(13, 2, calcECT_fac(adRiviTaul(12).getMeasureValue), True)
        Me.C1FlexGridAnalogDisplay.SetData(14, 2, calcVoltage_fac(adRiviTaul(13).getMeasureValue), True)
        Me.C1FlexGridAnalogDisplay.SetData(15, 2, calcGeneral_fac(adRiviTaul(14).getMeasureValue), True)
        Me.C1FlexGridAnalogDisplay.SetData(16, 2, calcLambda_fac(adRiviTaul(15).getMeasureValue), True)
        Me.C1FlexGridAnalogDisplay.SetData(17, 2, calcCounter(adRiviTaul(16).getMeasureValue), True)
        Me.C1FlexGridAnalogDisplay.SetData(18, 2, calcPwmTK(adRiviTaul(17).getMeasureValue), True)
        Me.C1FlexGridAnalogDisplay.SetData(19, 2, calcPwmAP(adRiviTaul(18).getMeasureValue), True)
        Me.C1FlexGridAnalogDisplay.SetData(20, 2, calcTriggerPulse(adRiviTaul(19).getMeasureValue), True)
        Me.C1FlexGridAnalogDisplay.SetData(21, 2, calcDutyCycle(adRiviTaul(20).getMeasureValue, adRiviTaul(20).getExtra1str, adRiviTaul(20).getExtra2int, adRiviTaul(20).getExtra3str), True)
        Me.C1FlexGridAnalogDisplay.SetData(22, 2, calcSwitchPosition(adRiviTaul(21).getMeasureValue), True)
        Me.C1FlexGridAnalogDisplay.SetData(23, 2, calcNokka1Target(adRiviTaul(22).getMeasureValue), True)
        Me.C1FlexGridAnalogDisplay.SetData(24, 2, calcNokka1Actualized(adRiviTaul(23).getMeasureValue), True)
        ' EXHTEMP
        Me.C1FlexGridAnalogDisplay.SetData(25, 2, calcEXHTemp(adRiviTaul(24).getMeasureValue), True)
        ' Row 26 converts sensor 25 but uses the extra parameters of sensor 8, so both RPM rows
        ' share one calibration.
        Me.C1FlexGridAnalogDisplay.SetData(26, 2, calcRPM(adRiviTaul(25).getMeasureValue, adRiviTaul(8).getExtra1str, adRiviTaul(8).getExtra2int, adRiviTaul(8).getExtra3str), True)


        ' With an analog file loaded, rows 27, 28 and 3 use custom conversions 1, 2 and 0. The
        ' sensor 2 reading is multiplied by 256 first, so a reading of 3 reaches calcCustom as
        ' 768. Without the file, these rows fall back to TPS and narrowband lambda.
        If analogPreferences.analogFileLoaded = True Then
            Me.C1FlexGridAnalogDisplay.SetData(27, 2, calcCustom(adRiviTaul(26).getMeasureValue, 1), True)
            Me.C1FlexGridAnalogDisplay.SetData(28, 2, calcCustom(adRiviTaul(27).getMeasureValue, 2), True)
            arvo1 = adRiviTaul(2).getMeasureValue * 256
            Me.C1FlexGridAnalogDisplay.SetData(3, 2, calcCustom(arvo1, 0), True)

        Else
            Me.C1FlexGridAnalogDisplay.SetData(27, 2, calcTPS(adRiviTaul(26).getMeasureValue), True)
            Me.C1FlexGridAnalogDisplay.SetData(28, 2, calcTPS(adRiviTaul(27).getMeasureValue), True)
            Me.C1FlexGridAnalogDisplay.SetData(3, 2, calcLambdaNB(adRiviTaul(2).getMeasureValue), True)

        End If


        ' Rows 29 and 30 reuse the cam target and actual conversions for sensors 28 and 29.
        Me.C1FlexGridAnalogDisplay.SetData(29, 2, calcNokka1Target(adRiviTaul(28).getMeasureValue), True)
        Me.C1FlexGridAnalogDisplay.SetData(30, 2, calcNokka1Actualized(adRiviTaul(29).getMeasureValue), True)



    End Function
   

    ''' <summary>
    ''' Returns the full-scale bar width used as the 65535 end of the scaling above.
    ''' </summary>
    Public Function getColWidth() As Integer
        getColWidth = COLWIDTH
    End Function
 
    Private Sub C1FlexGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs)



    End Sub

    Private Sub C1FlexGrid1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1FlexGrid1.Click


    End Sub

    Private Sub C1FlexGridAnalogDisplay_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1FlexGridAnalogDisplay.DoubleClick
        ' Analog display kohtaan kaksi kertaa perakkäin tehty hiiren vasemman näppäimen painallus annetaan
        ' debukkauksesta infoa. laitetaan tähän nyt aluksi vain tallennusarvujen tulostus

        paivitaAnalogDisplayTextBox()

    End Sub

    Private Sub TimerTesti_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerTesti.Tick


    End Sub
    ''' <summary>
    ''' Acts only when the current column is 2, the value column. Grid row RowSel maps to
    ''' adRiviTaul(RowSel - 1), and each line is appended to the text built by the previous one.
    ''' </summary>
    Private Sub paivitaAnalogDisplayTextBox()
        If (C1FlexGridAnalogDisplay.Col = 2) Then
            Me.AnalogDisplayTextBox.Text = "MeasureValue: " + adRiviTaul(C1FlexGridAnalogDisplay.RowSel - 1).getMeasureValue.ToString + vbCrLf
            Me.AnalogDisplayTextBox.Text = Me.AnalogDisplayTextBox.Text + "DataValue: " + C1FlexGridAnalogDisplay.GetDataDisplay(C1FlexGridAnalogDisplay.RowSel, C1FlexGridAnalogDisplay.ColSel) + vbCrLf
            Me.AnalogDisplayTextBox.Text = Me.AnalogDisplayTextBox.Text + "Min: " + adRiviTaul(C1FlexGridAnalogDisplay.RowSel - 1).getValueMin.ToString + " Max: " + adRiviTaul(C1FlexGridAnalogDisplay.RowSel - 1).getValueMax.ToString
        End If

    End Sub

    ''' <summary>
    ''' Polled status display showing the transfer selection, the read, send and collect values, and
    ''' the write and read pointers of the send circular buffer. Str$ puts a leading space before
    ''' non-negative numbers.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        lblTiedonsiirtovalinta.Text = Str$(tiedonsiirtoValinta)
        lblLuku.Text = Str$(frmMain.tiedonsiirto_luku)
        lblLahetys.Text = Str$(frmMain.tiedonsiirto_lahetys)
        lblkeruu.Text = Str$(frmMain.tiedonkeruu_luku)


        lblSiirtolahetys.Text = Str$(lahetysKirjoitusOsoitin)
        lblSiirtoluku.Text = Str$(lahetysLukuOsoitin)


    End Sub

    ''' <summary>
    ''' Entering a box empties it, so when focus leaves, the whole field is rewritten from what was
    ''' typed.
    ''' </summary>
    Private Sub TextBoxA_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxA.Enter
        TextBoxA.Text = ""
    End Sub

    Private Sub TextBoxB_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxB.Enter
        TextBoxB.Text = ""
    End Sub

    Private Sub TextBoxC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxC.Enter
        TextBoxC.Text = ""
    End Sub
    Private Sub TextBoxD_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxD.Enter
        TextBoxD.Text = ""
    End Sub


    Private Sub TextBoxA_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxA.LocationChanged

    End Sub

    ''' <summary>
    ''' Stores the text into bytes 5350 to 5361, twelve characters. Each address is first set to a
    ''' space (32) and then overwritten while characters remain, so short text is padded with spaces
    ''' and longer text is cut. For example, "AB" gives 65, 66 and ten 32s. Empty text leaves the
    ''' bytes untouched, but the send below still runs. Errors are skipped by On Error Resume Next.
    ''' </summary>
    Private Sub TextBoxA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxA.LostFocus

        Dim i As Integer
        Dim adr As Integer
        On Error Resume Next
        i = 1


        adr = 5350
        Do While adr <= 5361
            If TextBoxA.Text = "" Then
            Else
                saveInt8MemoryStream(adr, Val("32"))
                If ((i) <= TextBoxA.Text.Length) Then
                    saveInt8MemoryStream(adr, Val(Asc(Mid(TextBoxA.Text, i, 1))))
                    i = i + 1
                End If
            End If
                adr = adr + 1

        Loop


        tallennaKommentit()

    End Sub

    ''' <summary>
    ''' Same padding scheme as TextBoxA, for bytes 5374 to 5389, sixteen characters.
    ''' </summary>
    Private Sub TextBoxC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxC.LostFocus

        Dim i As Integer
        Dim adr As Integer
        On Error Resume Next
        i = 1


        adr = 5374
        Do While adr <= 5389
            If TextBoxC.Text = "" Then
            Else
                saveInt8MemoryStream(adr, Val("32"))
                If ((i) <= TextBoxC.Text.Length) Then
                    saveInt8MemoryStream(adr, Val(Asc(Mid(TextBoxC.Text, i, 1))))
                    i = i + 1

                End If

            End If

            adr = adr + 1

        Loop


        tallennaKommentit()

    End Sub
    ''' <summary>
    ''' Same padding scheme for bytes 4000 to 4007, eight characters. Unlike the other boxes it does
    ''' not call tallennaKommentit, so the change stays in the memory image only.
    ''' </summary>
    Private Sub TextBoxD_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxD.LostFocus

        Dim i As Integer
        Dim adr As Integer
        On Error Resume Next
        i = 1


        adr = 4000
        Do While adr <= 4007
            If TextBoxD.Text = "" Then
            Else
                saveInt8MemoryStream(adr, Val("32"))
                If ((i) <= TextBoxD.Text.Length) Then
                    saveInt8MemoryStream(adr, Val(Asc(Mid(TextBoxD.Text, i, 1))))
                    i = i + 1

                End If

            End If

            adr = adr + 1

        Loop


    End Sub

    ''' <summary>
    ''' Same padding scheme for bytes 5362 to 5373, twelve characters.
    ''' </summary>
    Private Sub TextBoxB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxB.LostFocus
        Dim i As Integer
        Dim adr As Integer
        On Error Resume Next
        i = 1


        adr = 5362
        Do While adr <= 5373
            If TextBoxB.Text = "" Then
            Else
                saveInt8MemoryStream(adr, Val("32"))
                If ((i) <= TextBoxB.Text.Length) Then
                    saveInt8MemoryStream(adr, Val(Asc(Mid(TextBoxB.Text, i, 1))))
                    i = i + 1

                End If

            End If

            adr = adr + 1

        Loop


        tallennaKommentit()

    End Sub

    Sub tallennaKommentit()
        ' tässä yritetään päästä eroon alustamisen aikana tapahtuvasta lähetyksestä corruptoitu data 
        ' tämä tarkastelu vaatisi lisäosan cirularbufferiin

        Dim talletusTeksti, testiteksti32 As String
        Dim cspaketti As Integer
        Dim indx As Integer
        On Error Resume Next

        ' Nothing is sent while offline; the comment bytes then stay only in the memory image.
        If (tilaOnline = False) Then
        Else

            ' The header value 4350 is encoded in the same int16 string form as the payload words.
            testiteksti32 = int16string.int16toString(4350)

            talletusTeksti = ""

            ' Reads 27 words, bytes 5350 to 5403. This covers the three comment fields saved from
            ' here plus the bytes that follow them.
            For indx = 5350 To 5402 Step 2


                talletusTeksti = talletusTeksti + int16string.int16toString(memory.readInt16MemoryStream(indx))

            Next
            Debug.Write(Len(talletusTeksti))
            ' The checksum is taken over the payload alone, before the ESC and header are
            ' prepended.
            cspaketti = laskeCS(talletusTeksti)
            Debug.Write(Len(talletusTeksti))
            talletusTeksti = Chr(&H1B) + testiteksti32 + talletusTeksti
            talletusTeksti = laskePakettiinCS(talletusTeksti)

            talletusTeksti = "a" + talletusTeksti

            ' A packet is queued only if the slot at the write pointer is empty. If that slot
            ' still holds data, nothing is queued and the transfer mode, flag and Timer5 are left
            ' unchanged.
            If (lahetysCircularBuffer(lahetysKirjoitusOsoitin) = "") Then

                ' Each queued entry is the payload checksum character, then ESC, then the packet
                ' that starts with "a".
                lahetysCircularBuffer(lahetysKirjoitusOsoitin) = Chr(cspaketti) + Chr(&H1B) + talletusTeksti
                lahetysKirjoitusOsoitin = lahetysKirjoitusOsoitin + 1
                ' The buffer has 256 slots, indexes 0 to 255, so the pointer wraps to 0 after 255.
                If (lahetysKirjoitusOsoitin > 255) Then
                    lahetysKirjoitusOsoitin = 0

                End If
                tiedonsiirtoValinta = 4   ' tallennetaan muisti
                tiedonsiirto_online_lahetys = True
                frmMain.lahetaMuistiinSiirtotaulukko64()

                frmMain.Timer5.Enabled = False                  ' joskus saattaa ollakin hitaita

            Else

            End If

        End If

    End Sub

    Private Sub TextBoxC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxC.TextChanged


    End Sub

    Private Sub TextBoxA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxA.TextChanged

    End Sub

    Private Sub CheckBox0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox0.CheckedChanged


    End Sub

    Private Sub TabPage6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage6.Click


    End Sub

End Class
