' Shows a page of device settings as a grid of name, value text and unit, and writes edited values
' back. lataaAsetukset reads each row's word from the memory image at osoiteTaulukko(i) into
' dataTaulukko. naytaAsetuksenSelite turns each word into display text according to the row's unit
' string, and arvonSyotto runs that conversion backwards for a typed number. Timer1_Tick copies
' changed words into the image and queues them under RAMosoiteTaulukko(i), or reloads when the
' shared cs flags ask for it. The arrays and grid rows share one index, 1..taulukonKoko, so the
' opener must fill the public arrays before the form loads.
Option Explicit On
Imports C1.Win.C1FlexGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class asetusForm
    Inherits System.Windows.Forms.Form

    ' kartat.naytaAsetusLomake täyttää rivit 1..taulukonKoko
    Public taulukonKoko As Integer
    Public asetusLomakkeenIndeksi As Integer
    ''' <summary>
    ''' Row names for column 0. Index i matches grid row i, and index 0 is never read. With a bound
    ''' of 40, each of these arrays holds indices 0..40, so taulukonKoko may be at most 40.
    ''' </summary>
    Public asetusTaulukko(40) As String
    ''' <summary>
    ''' Offset of each row's word in the memory image. lataaAsetukset reads from it, and Timer1_Tick
    ''' compares against it and writes to it.
    ''' </summary>
    Public osoiteTaulukko(40) As Long
    ''' <summary>
    ''' Address passed to cs.lisaaLahetysjonoon together with a changed word. It is kept apart from
    ''' osoiteTaulukko, so the image offset and the queued address of the same row can differ.
    ''' </summary>
    Public RAMosoiteTaulukko(40) As Long
    Public datanTyyppi(40) As Integer
    ''' <summary>
    ''' Unit string per row, which picks the conversion branch in naytaAsetuksenSelite. A
    ''' "0,1,2,3..." row overwrites the entries of the two rows after it, and those new units stay
    ''' in this array for later reloads.
    ''' </summary>
    Public yksikkotaulukko(40) As String
    ''' <summary>
    ''' True only while lataaAsetukset is filling the grid.
    ''' </summary>
    Dim lataus As Boolean

    ''' <summary>
    ''' Fills the grid from the image: one row a setting (name, value text, unit), each setting a
    ''' word at osoiteTaulukko(i), as the pages' addresses two apart and the 65535 full scales show.
    ''' </summary>
    Private Sub asetusForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The caption is read before the language setup and written back after it. The form
        ' therefore keeps the caption its opener gave it.
        Dim otsikko As String = Text
        ' nimetTaul must be set before any value text is built, because many branches of
        ' naytaAsetuksenSelite take labels from it by index.
        nimetTaul = frmMain.kielitiedot.asetusFormLang
        AsetaKielitiedot()
        ' kartat tunnistaa avoimen sivun otsikon alusta "a:"
        Text = otsikko
        lataaAsetukset()
    End Sub

    Sub lataaAsetukset()
        lataus = True
        ' ReDim without Preserve makes a fresh dataTaulukko with indices 0..taulukonKoko and drops
        ' the values of any earlier load.
        ReDim dataTaulukko(taulukonKoko)
        ' One row more than there are settings, because settings use rows 1..taulukonKoko and row
        ' 0 stays above them.
        C1FlexGrid1.Rows.Count = taulukonKoko + 1
        ' First pass: reads every word and fills name and unit before any value text is built.
        For i As Integer = 1 To taulukonKoko
            dataTaulukko(i) = readInt16MemoryStream(osoiteTaulukko(i))
            C1FlexGrid1.SetData(i, 0, asetusTaulukko(i), True)
            C1FlexGrid1.SetData(i, 2, yksikkotaulukko(i), True)
        Next
        ' Second pass, kept separate because value text reads the unit back from grid column 2.
        ' That column must already hold every row's unit, and a selector row changes the units of
        ' later rows before the loop reaches them.
        For i As Integer = 1 To taulukonKoko
            ' "0,1,2,3..." sets the units of the two rows below the cursor row
            C1FlexGrid1.Row = i
            ' Row must be moved first. Otherwise a "0,1,2,3..." unit would relabel the two rows
            ' below whatever row held the cursor.
            C1FlexGrid1.SetData(i, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(i, 2), dataTaulukko(i)), True)
        Next
        C1FlexGrid1.Row = 1
        ' Cleared so that the next Timer1 tick finds no pending edit and writes nothing back.
        muutettu = False
        lataus = False
    End Sub

    ''' <summary>
    ''' Stores the edited values into the image and, online, queues them for the ECU; follows the
    ''' flags frmMain sets after a bulk change of the image.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Checked first, so a close request wins over both writing and reloading on the same tick.
        If cs.closeAllMaps Then
            Close()
            Exit Sub
        End If
        ' muutettu is set outside this method. When it is set, only rows whose value differs from
        ' the image are written, so untouched rows queue nothing.
        If muutettu Then
            For i As Integer = 1 To taulukonKoko
                ' Example: row 3 holds 32768 while the image word at osoiteTaulukko(3) still reads
                ' 32767. The word is saved, and 32768 is queued as text under
                ' RAMosoiteTaulukko(3).
                If dataTaulukko(i) <> readInt16MemoryStream(osoiteTaulukko(i)) Then
                    saveInt16MemoryStream(osoiteTaulukko(i), dataTaulukko(i))
                    ' Queued after the image write, so the image already holds the value that the
                    ' queue entry carries.
                    cs.lisaaLahetysjonoon(RAMosoiteTaulukko(i), int16string.int16toString(dataTaulukko(i)))
                End If
            Next
            ' Cleared after one pass; a later edit has to set it again.
            muutettu = False
        ElseIf cs.paivitaKartat Then
            lataaAsetukset()
        End If
    End Sub

    ''' <summary>
    ''' Turns a typed display value back into the stored value of the cursor row: the stored value
    ''' (a word, 0..65535) whose naytaAsetuksenSelite text is nearest to it. A number shown for a
    ''' run of stored values (2.5 V for 32702..32833) stands for the middle of the run; a text such
    ''' as OFF, which Val reads as 0, for its first value.
    ''' </summary>
    Public Function arvonSyotto(ByVal arvo As Double, ByVal tapa As Integer) As Double
        ' The unit comes from the cursor row, so Row must point at the row being edited when this
        ' is called.
        Dim rivi As Integer = C1FlexGrid1.Row
        Dim yksikko As String = C1FlexGrid1.GetData(rivi, 2)
        Dim paras As Long = 0
        Dim viimeinen As Long = 0
        Dim ero As Double = Double.MaxValue
        ' Searches every word value by brute force. Each value is rendered to text and read back
        ' with Val, so one search serves every unit without an inverse formula, at 65536
        ' conversions per call.
        For raaka As Long = 0 To 65535
            Dim teksti As String = naytaAsetuksenSelite(yksikko, raaka)
            ' Str puts a leading space before non-negative numbers, and Val skips it.
            Dim d As Double = Math.Abs(Val(teksti) - arvo)
            ' Strict less-than keeps the first raw value of a tie; a later equal value that is not
            ' adjacent never replaces it. Example with unit "1 / 2": typed 1 matches raw 0 at
            ' distance 0. Raw 1, shown as "2", is worse. Raw 2, shown as "1", ties but is not next
            ' to 0, so the result is 0.
            If d < ero Then
                ero = d
                paras = raaka
                viimeinen = raaka
            ElseIf d = ero And raaka = viimeinen + 1 And (Val(teksti) <> 0 Or Trim(teksti) = "0") Then
                viimeinen = raaka
            End If
        Next
        ' Example with unit "%": the text equals 50 for raw 32735..32800. Typing 50 therefore
        ' yields the midpoint 32767.5, which Math.Round's default round-to-even turns into 32768.
        Return Math.Round((paras + viimeinen) / 2)
    End Function

    ''' <summary>
    ''' Builds the display text of one raw word with a Select on the unit string. Most numeric
    ''' branches scale the full word range linearly and round, and Str gives the text. Fixed tables
    ''' and label lists cover the coded settings.
    ''' </summary>
    Public Function naytaAsetuksenSelite(ByVal yksikko As String, ByVal arvo As Long) As String
        Dim laskuapu As Double
        Dim value As String = ""
        Dim alaRaja1, ylaRaja1 As Integer
        Dim alaPaine1, ylaPaine1 As Double
        Dim alaRaja2, ylaRaja2 As Integer
        Dim alaPaine2, ylaPaine2 As Double
        Dim alaRaja3, ylaRaja3 As Integer
        Dim alaPaine3, i_voltage2 As Double
        Dim La As Integer
        Select Case yksikko
            Case "%"
                ' Example: 32768 gives 50.0008, shown as 50.
                laskuapu = (100 / 65535) * arvo 'ajoitukset suhteellisina
                laskuapu = Math.Round(laskuapu, 1)
                value = Str(laskuapu)
            Case "%*"
                'ajoitukset suhteellisina kes. -100 +100 merkki
                laskuapu = (200 / 65535) * arvo
                ' Example: raw 0 shows -100, raw 65535 shows 100 with a plus sign. Raw 32768
                ' rounds to 0, which gets no sign.
                laskuapu = laskuapu - 100
                laskuapu = Math.Round(laskuapu, 1)
                If (laskuapu > 0) Then
                    value = "+" & Str(laskuapu)
                Else
                    value = Str(laskuapu)
                End If
            ' These words are shown as their raw number with no scaling, as are "us", "min.s",
            ' "ms" and "k" below.
            Case "1/min"
                value = Str(arvo)
            Case "us"
                value = Str(arvo)
            Case "hz"
                ' Shows 1000 divided by the word. Outside 5..50 the suffix nimetTaul(6) is added:
                ' 20 shows 50, and 100 shows 10 followed by the suffix.
                If (arvo > 50 Or arvo < 5) Then
                    laskuapu = 1000 / arvo
                    laskuapu = Math.Round(laskuapu, 1)
                    value = Str(laskuapu) & nimetTaul(6)
                Else
                    laskuapu = 1000 / arvo
                    laskuapu = Math.Round(laskuapu, 1)
                    value = Str(laskuapu)
                End If
            Case "hz."
                ' Also 1000 divided by the word, but outside 10..1000 it keeps two decimals and
                ' appends "hz". For example, 2000 shows 0.5 with the suffix and 500 shows 2.
                If (arvo > 1000 Or arvo < 10) Then
                    laskuapu = 1000 / arvo
                    laskuapu = Math.Round(laskuapu, 2)
                    value = Str(laskuapu) & "hz"
                Else
                    laskuapu = 1000 / arvo
                    laskuapu = Math.Round(laskuapu, 1)
                    value = Str(laskuapu)
                End If
            Case "min.s"
                value = Str(arvo)
            Case "ms"
                value = Str(arvo)
            Case "k"
                value = Str(arvo)
            Case "s"
                ' Word divided by 1000, so 1500 shows 1.5.
                laskuapu = (arvo / 1000)
                laskuapu = Math.Round(laskuapu, 2)
                value = Str(laskuapu)
            Case "*"
                laskuapu = (2 / 65535) * arvo ' VVT asetus 
                ' The full word range maps to 0..2 with three decimals, so 32768 shows 1.
                laskuapu = Math.Round(laskuapu, 3)
                value = Str(laskuapu)
            Case "V"
                laskuapu = (5 / 65535) * arvo 'bitit jänniteeksi
                ' Example: 32768 shows 2.5 and 65535 shows 5.
                laskuapu = Math.Round(laskuapu, 2)
                value = Str(laskuapu)
            Case "AFR"
                laskuapu = (25 / 65535) * arvo 'bitit AFR arvoksi
                ' The full range maps to 0..25, so 32768 shows 12.5.
                laskuapu = Math.Round(laskuapu, 2)
                value = Str(laskuapu)
            Case "hz.."
                ' 1000000 divided by the word, so 20000 shows 50.
                laskuapu = 1000000 / arvo
                laskuapu = Math.Round(laskuapu, 1)
                value = Str(laskuapu)
            Case "oC"
                ' Offset 500, then tenths: 700 shows 20 and 0 shows -50.
                laskuapu = arvo - 500
                laskuapu = laskuapu / 10
                laskuapu = Math.Round(laskuapu, 1)
                value = Str(laskuapu)
            Case "bar"
                ' Word 7560 of the image picks the branch. Only the value 1 uses the limits stored
                ' in words 7562 and 7564, each read as w/1000 - 1.
                If (memory.readInt16MemoryStream(7560) = 1) Then ' jos käytetään älykästä kalibrointia jolloin memoryssä ylimääräisiä laskuarvoja
                    alaRaja1 = memory.readInt16MemoryStream(7562)
                    ylaRaja1 = memory.readInt16MemoryStream(7564)
                    alaPaine1 = (alaRaja1 / 1000 - 1)
                    ylaPaine1 = (ylaRaja1 / 1000 - 1)
                    ' Only the span between the two limits sets the scale; the offset stays at -1.
                    ' Example: limits 500 and 4000 give -0.5 and 3, a span of 3.5, so raw 65535
                    ' shows 2.5 and raw 0 shows -1.
                    laskuapu = ((ylaPaine1 - alaPaine1) / 65535) * arvo - 1 'bitit  bar paineeksi
                    laskuapu = Math.Round(laskuapu, 2)
                    value = Str(laskuapu)
                Else
                    ' Fixed scale: raw 0 shows -1 and raw 65535 shows 3.15.
                    laskuapu = (4.15 / 65535) * arvo - 1 'bitit  bar paineeksi
                    laskuapu = Math.Round(laskuapu, 2)
                    value = Str(laskuapu)
                End If
            ' Same scaling as "bar" but without the -1 offset, so raw 0 shows 0 and raw 65535
            ' shows the full span.
            Case "bar."
                If (memory.readInt16MemoryStream(7560) = 1) Then ' jos käytetään älykästä kalibrointia jolloin memoryssä ylimääräisiä laskuarvoja
                    alaRaja2 = memory.readInt16MemoryStream(7562)
                    ylaRaja2 = memory.readInt16MemoryStream(7564)
                    alaPaine2 = (alaRaja2 / 1000 - 1)
                    ylaPaine2 = (ylaRaja2 / 1000 - 1)
                    laskuapu = ((ylaPaine2 - alaPaine2) / 65535) * arvo 'bitit  bar 
                    laskuapu = Math.Round(laskuapu, 2)
                    value = Str(laskuapu)
                Else
                    laskuapu = (4.15 / 65535) * arvo 'bitit  bar 
                    laskuapu = Math.Round(laskuapu, 2)
                    value = Str(laskuapu)
                End If
            Case "bar.x" 'gauge modessa bitit  bar paineeksi
                ' Thousandths with a -1 offset, the same form the limit words take in the "bar"
                ' branch: 2000 shows 1.
                laskuapu = (arvo / 1000) - 1
                laskuapu = Math.Round(laskuapu, 2)
                value = Str(laskuapu)
            Case "o"
                ' Example: 1280 shows 1 and 32768 shows 25.6.
                laskuapu = (arvo / 256) * 0.2 '  (0 - 51 ASTETTA)"
                laskuapu = Math.Round(laskuapu, 2)
                value = Str(laskuapu)
            Case "nMode1"
                ' The raw number is set first and replaced by a name for 0..5, so any other value
                ' shows as its number.
                value = Str(arvo)
                If (arvo = 0) Then value = "OFF"
                If (arvo = 1) Then value = "BMW M3 Single Vanos"
                If (arvo = 2) Then value = "Honda Civic Type-R"
                If (arvo = 3) Then value = "Altezza Dual VVT-i"
                If (arvo = 4) Then value = "BMW Dual Vanos, single valves"
                If (arvo = 5) Then value = "Yaris VVT-i"
            Case "0=NB muu=WB"
                ' Zero selects nimetTaul(41); every other value selects nimetTaul(42).
                If (arvo = 0) Then
                    value = nimetTaul(41)
                Else
                    value = nimetTaul(42)
                End If
            Case ".5"
                ' kieliValinta 1 picks the Finnish texts and any other value the English ones. The
                ' word only matters as zero or non-zero; ".6" below follows the same pattern.
                If (kieliValinta = 1) Then
                    If (arvo = 0) Then
                        value = "Asetus F1.3 mukainen"
                    Else
                        value = "Kaikki yhtäaikaisesti"
                    End If
                Else
                    If (arvo = 0) Then
                        value = "From setting F1.3"
                    Else
                        value = "All"
                    End If
                End If

            Case ".6"
                If (kieliValinta = 1) Then
                    If (arvo = 0) Then
                        value = "Odota tahdistusta"
                    Else
                        value = "Heti"
                    End If
                Else
                    If (arvo = 0) Then
                        value = "Wait sync"
                    Else
                        value = "Don't wait sync"
                    End If
                End If
            Case "ON/OFF can"
                ' The single-line If sets OFF for every value except 1. The lines after it
                ' override that for 2..5, so 0 and values from 6 up show OFF.
                If (arvo = 1) Then value = "CAN output v1" Else value = "OFF"
                If (arvo = 2) Then value = "CAN output v2"
                If (arvo = 3) Then value = "CAN output v3"
                If (arvo = 4) Then value = "CAN output v4"
                If (arvo = 5) Then value = "CAN output v5"
            Case "ON / OFF.."
                ' Only 1 and 100 have their own texts; every other value, 0 included, shows OFF.
                Select Case arvo
                    Case 1
                        value = "ON"
                    Case 100
                        value = "Dual injectors"
                    Case Else
                        value = "OFF"
                End Select
            Case "ON / OFF"
                ' Only exactly 1 is ON, so 2 shows OFF, unlike the "0=OFF muu=ON" unit below.
                If (arvo = 1) Then
                    value = "ON"
                Else
                    value = "OFF"
                End If
            Case "d/e"
                ' Only 1 gives the custom text; every other value gives the default text.
                If (arvo = 1) Then
                    value = "Custom (S2.4 & S2.5)"
                Else
                    value = "Default -1...3.1bar"
                End If
            Case "1 / 2"
                ' The shown text is one more than the stored flag: 1 shows "2" and every other
                ' value shows "1".
                If (arvo = 1) Then
                    value = "2"
                Else
                    value = "1"
                End If
            Case "0=OFF muu=ON"
                ' Any non-zero value shows ON.
                If (arvo = 0) Then
                    value = "OFF"
                Else
                    value = "ON"
                End If
            Case "0=falling else=rising"
                ' Zero selects nimetTaul(7); any other value selects nimetTaul(8).
                If (arvo = 0) Then
                    value = nimetTaul(7)
                Else
                    value = nimetTaul(8)
                End If
            Case "0=off 3=map else=tps"
                ' 3 shows ON-MAP, and every other non-zero value shows ON-TPS.
                Select Case arvo
                    Case 0
                        value = "OFF"
                    Case 3
                        value = "ON-MAP"
                    Case Else
                        value = "ON-TPS"
                End Select
            Case "0=off / bar"
                ' Zero is kept for OFF, so raw 0 never shows the -1 that the same scale gives
                ' under "bar". Other values follow the "bar" conversion, including its check of
                ' word 7560.
                If (arvo = 0) Then
                    value = "OFF"
                Else
                    If (memory.readInt16MemoryStream(7560) = 1) Then ' jos käytetään älykästä kalibrointia jolloin memoryssä ylimääräisiä laskuarvoja
                        alaRaja3 = memory.readInt16MemoryStream(7562)
                        ylaRaja3 = memory.readInt16MemoryStream(7564)
                        alaPaine3 = (alaRaja3 / 1000 - 1)
                        i_voltage2 = (ylaRaja3 / 1000 - 1)
                        ' i_voltage2 holds the upper limit here, in the role ylaPaine1 plays in
                        ' the "bar" branch.
                        laskuapu = ((i_voltage2 - alaPaine3) / 65535) * arvo - 1 'bitit  bar paineeksi
                        laskuapu = Math.Round(laskuapu, 2)
                        value = Str(laskuapu)
                    Else
                        laskuapu = (4.15 / 65535) * arvo - 1  'bitit  bar paineeksi
                        laskuapu = Math.Round(laskuapu, 2)
                        value = Str(laskuapu)
                    End If
                End If

            Case "kHz.f"
                ' Table of 64 texts for raw 0..63, rising from 1.22 to 19.98.
                Select Case arvo
                    Case 0
                        value = "1.22"
                    Case 1
                        value = "1.26"
                    Case 2
                        value = "1.31"
                    Case 3
                        value = "1.35"
                    Case 4
                        value = "1.4"
                    Case 5
                        value = "1.45"
                    Case 6
                        value = "1.51"
                    Case 7
                        value = "1.57"
                    Case 8
                        value = "1.63"
                    Case 9
                        value = "1.71"
                    Case 10
                        value = "1.78"
                    Case 11
                        value = "1.87"
                    Case 12
                        value = "1.96"
                    Case 13
                        value = "2.07"
                    Case 14
                        value = "2.18"
                    Case 15
                        value = "2.31"
                    Case 16
                        value = "2.46"
                    Case 17
                        value = "2.54"
                    Case 18
                        value = "2.62"
                    Case 19
                        value = "2.71"
                    Case 20
                        value = "2.81"
                    Case 21
                        value = "2.92"
                    Case 22
                        value = "3.03"
                    Case 23
                        value = "3.15"
                    Case 24
                        value = "3.28"
                    Case 25
                        value = "3.43"
                    Case 26
                        value = "3.59"
                    Case 27
                        value = "3.76"
                    Case 28
                        value = "3.95"
                    Case 29
                        value = "4.16"
                    Case 30
                        value = "4.39"
                    Case 31
                        value = "4.66"
                    Case 32
                        value = "4.95"
                    Case 33
                        value = "5.12"
                    Case 34
                        value = "5.29"
                    Case 35
                        value = "5.48"
                    Case 36
                        value = "5.68"
                    Case 37
                        value = "5.9"
                    Case 38
                        value = "6.12"
                    Case 39
                        value = "6.37"
                    Case 40
                        value = "6.64"
                    Case 41
                        value = "6.94"
                    Case 42
                        value = "7.27"
                    Case 43
                        value = "7.63"
                    Case 44
                        value = "8.02"
                    Case 45
                        value = "8.46"
                    Case 46
                        value = "8.95"
                    Case 47
                        value = "9.5"
                    Case 48
                        value = "10.12"
                    Case 49
                        value = "10.46"
                    Case 50
                        value = "10.83"
                    Case 51
                        value = "11.22"
                    Case 52
                        value = "11.65"
                    Case 53
                        value = "12.1"
                    Case 54
                        value = "12.6"
                    Case 55
                        value = "13.14"
                    Case 56
                        value = "13.72"
                    Case 57
                        value = "14.36"
                    Case 58
                        value = "15.07"
                    Case 59
                        value = "15.84"
                    Case 60
                        value = "16.71"
                    Case 61
                        value = "17.67"
                    Case 62
                        value = "18.76"
                    Case 63
                        value = "19.98"
                    ' Values above 63 repeat the text of entry 63.
                    Case Else
                        value = "19.98"
                End Select
            Case "gain"
                ' Table of 64 texts for raw 0..63, falling from 2 to 0.111; values above 63 repeat
                ' the last text.
                Select Case arvo
                    Case 0
                        value = "2"
                    Case 1
                        value = "1.882"
                    Case 2
                        value = "1.778"
                    Case 3
                        value = "1.684"
                    Case 4
                        value = "1.6"
                    Case 5
                        value = "1.523"
                    Case 6
                        value = "1.455"
                    Case 7
                        value = "1.391"
                    Case 8
                        value = "1.333"
                    Case 9
                        value = "1.28"
                    Case 10
                        value = "1.231"
                    Case 11
                        value = "1.185"
                    Case 12
                        value = "1.143"
                    Case 13
                        value = "1.063"
                    Case 14
                        value = "1"
                    Case 15
                        value = "0.944"
                    Case 16
                        value = "0.895"
                    Case 17
                        value = "0.85"
                    Case 18
                        value = "0.81"
                    Case 19
                        value = "0.773"
                    Case 20
                        value = "0.739"
                    Case 21
                        value = "0.708"
                    Case 22
                        value = "0.68"
                    Case 23
                        value = "0.654"
                    Case 24
                        value = "0.63"
                    Case 25
                        value = "0.607"
                    Case 26
                        value = "0.586"
                    Case 27
                        value = "0.567"
                    Case 28
                        value = "0.548"
                    Case 29
                        value = "0.5"
                    Case 30
                        value = "0.471"
                    Case 31
                        value = "0.444"
                    Case 32
                        value = "0.421"
                    Case 33
                        value = "0.4"
                    Case 34
                        value = "0.381"
                    Case 35
                        value = "0.364"
                    Case 36
                        value = "0.348"
                    Case 37
                        value = "0.333"
                    Case 38
                        value = "0.32"
                    Case 39
                        value = "0.308"
                    Case 40
                        value = "0.296"
                    Case 41
                        value = "0.286"
                    Case 42
                        value = "0.276"
                    Case 43
                        value = "0.267"
                    Case 44
                        value = "0.258"
                    Case 45
                        value = "0.25"
                    Case 46
                        value = "0.236"
                    Case 47
                        value = "0.222"
                    Case 48
                        value = "0.211"
                    Case 49
                        value = "0.2"
                    Case 50
                        value = "0.19"
                    Case 51
                        value = "0.182"
                    Case 52
                        value = "0.174"
                    Case 53
                        value = "0.167"
                    Case 54
                        value = "0.16"
                    Case 55
                        value = "0.154"
                    Case 56
                        value = "0.148"
                    Case 57
                        value = "0.143"
                    Case 58
                        value = "0.138"
                    Case 59
                        value = "0.133"
                    Case 60
                        value = "0.129"
                    Case 61
                        value = "0.125"
                    Case 62
                        value = "0.118"
                    Case 63
                        value = "0.111"
                    Case Else
                        value = "0.111"
                End Select
            Case "us.."
                ' Table of 32 texts for raw 0..31, rising from 40 to 600; values above 31 show
                ' 600.
                Select Case arvo
                    Case 0
                        value = "40"
                    Case 1
                        value = "45"
                    Case 2
                        value = "50"
                    Case 3
                        value = "55"
                    Case 4
                        value = "60"
                    Case 5
                        value = "65"
                    Case 6
                        value = "70"
                    Case 7
                        value = "75"
                    Case 8
                        value = "80"
                    Case 9
                        value = "90"
                    Case 10
                        value = "100"
                    Case 11
                        value = "110"
                    Case 12
                        value = "120"
                    Case 13
                        value = "130"
                    Case 14
                        value = "140"
                    Case 15
                        value = "150"
                    Case 16
                        value = "160"
                    Case 17
                        value = "180"
                    Case 18
                        value = "200"
                    Case 19
                        value = "220"
                    Case 20
                        value = "240"
                    Case 21
                        value = "260"
                    Case 22
                        value = "280"
                    Case 23
                        value = "300"
                    Case 24
                        value = "320"
                    Case 25
                        value = "360"
                    Case 26
                        value = "400"
                    Case 27
                        value = "440"
                    Case 28
                        value = "480"
                    Case 29
                        value = "520"
                    Case 30
                        value = "560"
                    Case 31
                        value = "600"
                    Case Else
                        value = "600"
                End Select
            Case "s/p"
                ' 1 and 3 have their own texts, and 3 uses the same language switch as ".5"
                ' instead of nimetTaul. Every other value shows nimetTaul(10).
                If (arvo = 1) Then
                    value = nimetTaul(9)
                Else
                    If (arvo = 3) Then
                        If (kieliValinta = 1) Then
                            value = "Kaikki yhtäaikaisesti"
                        Else
                            value = "All"
                        End If
                    Else
                        value = nimetTaul(10)
                    End If
                End If
            Case "log"
                ' The text comes from haeCustomKanavanNimi for the word's value.
                value = haeCustomKanavanNimi(arvo)
            Case "t1"
                ' Each value from 0 to 29 has its own text, either literal or from nimetTaul.
                ' Every If runs, but the tests exclude each other, so at most one matches. Values
                ' above 29 show nimetTaul(23).
                If (arvo = 0) Then value = "60-1, 60-2"
                If (arvo = 1) Then value = "36-1, 36-2"
                If (arvo = 2) Then value = nimetTaul(11)
                If (arvo = 3) Then value = nimetTaul(12)
                If (arvo = 4) Then value = nimetTaul(13)
                If (arvo = 5) Then value = nimetTaul(14)
                If (arvo = 6) Then value = nimetTaul(15)
                If (arvo = 7) Then value = nimetTaul(16)
                If (arvo = 8) Then value = "Honda Civic type-r"
                If (arvo = 9) Then value = nimetTaul(18)
                If (arvo = 10) Then value = nimetTaul(19)
                If (arvo = 11) Then value = nimetTaul(20)
                If (arvo = 12) Then value = nimetTaul(21)
                If (arvo = 13) Then value = nimetTaul(22)
                If (arvo = 14) Then value = "30-1 (Marelli / Prospark)"
                If (arvo = 15) Then value = "Mitsubishi EVO 8"
                If (arvo = 16) Then value = "18-1"
                If (arvo = 17) Then value = "5cyl. 10crank+1cam"
                If (arvo = 18) Then value = "Saab 4-1"
                If (arvo = 19) Then value = "Subaru 97-98, 7+6"
                If (arvo = 20) Then value = "Subaru 36-2-2-2"
                If (arvo = 21) Then value = "Denso 8/1"
                If (arvo = 22) Then value = "Denso 24-2"
                If (arvo = 23) Then value = "Volvo 22-2"
                If (arvo = 24) Then value = "Special"
                ' 25 joins nimetTaul(14) to a fixed suffix.
                If (arvo = 25) Then value = nimetTaul(14) & "2xI2.0"
                If (arvo = 26) Then value = "Mercedes M111"
                If (arvo = 27) Then value = "34-2"
                If (arvo = 28) Then value = "12-1"
                If (arvo = 29) Then value = "Mitsubishi EVO 1-4"
                If (arvo > 29) Then value = nimetTaul(23)
            Case "(0 ruiskutus, 1 sytytys)"
                ' Zero selects nimetTaul(24) and any other value nimetTaul(25), the same labels
                ' lmode uses for 0 and 1.
                If (arvo = 0) Then
                    value = nimetTaul(24)
                Else
                    value = nimetTaul(25)
                End If
            Case "lmode"
                ' versio1 is not local, so this branch overwrites it each time it runs. It equals
                ' the first two characters times 1000 plus characters 5..7 when swVersio has seven
                ' characters, or characters 5..6 otherwise. A first part of 7 and a last part of
                ' 51 give 7051.
                La = Len(swVersio)
                If (La = 7) Then
                    versio1 = Val(Mid(swVersio, 1, 2)) * 1000 + Val(Mid(swVersio, 5, 3))
                Else
                    versio1 = Val(Mid(swVersio, 1, 2)) * 1000 + Val(Mid(swVersio, 5, 2))
                End If
                ' Both language blocks use the same version limits and differ only in text. Above
                ' 7050 and from 6033 to 7000, the values 0, 2 and 255 have their own texts and any
                ' other value gets a fourth text. From 7001 to 7050, and at 6032 or below, only 0
                ' and 1 have texts, and the rest show "-".
                If (kieliValinta = 1) Then
                    If (versio1 > 7000) Then
                        Select Case arvo
                            Case 0
                                value = nimetTaul(24)
                            Case 1
                                value = nimetTaul(25)
                            Case Else
                                value = "-"
                        End Select

                        ' For versions above 7050, this second Select replaces the text set just
                        ' above it.
                        If versio1 > 7050 Then
                            Select Case arvo
                                Case 0
                                    value = nimetTaul(24)
                                Case 2
                                    value = "Ruisku ja sytytys % rajoitin"
                                Case 255
                                    value = "Ruisku % rajoitin"
                                Case Else
                                    value = "sytytys %"
                            End Select
                        End If
                    ElseIf versio1 > 6032 Then
                        Select Case arvo
                            Case 0
                                value = nimetTaul(24)
                            Case 2
                                value = "Ruisku ja sytytys % rajoitin"
                            Case 255
                                value = "Ruisku % rajoitin"
                            Case Else
                                value = "sytytys %"
                        End Select
                    Else
                        Select Case arvo
                            Case 0
                                value = nimetTaul(24)
                            Case 1
                                value = nimetTaul(25)
                            Case Else
                                value = "-"
                        End Select

                    End If

                Else
                    If (versio1 > 7000) Then
                        Select Case arvo
                            Case 0
                                value = nimetTaul(24)
                            Case 1
                                value = nimetTaul(25)
                            Case Else
                                value = "-"
                        End Select

                        ' Same override as in the Finnish block, with English texts.
                        If versio1 > 7050 Then
                            Select Case arvo
                                Case 0
                                    value = nimetTaul(24)
                                Case 2
                                    value = "Injection and Ignition % limiter"
                                Case 255
                                    value = "Injection % limiter"
                                Case Else
                                    value = "Ignition %"
                            End Select
                        End If
                    ElseIf versio1 > 6032 Then
                        Select Case arvo
                            Case 0
                                value = nimetTaul(24)
                            Case 2
                                value = "Injection and Ignition % limiter"
                            Case 255
                                value = "Injection % limiter"
                            Case Else
                                value = "Ignition %"
                        End Select
                    Else
                        Select Case arvo
                            Case 0
                                value = nimetTaul(24)
                            Case 1
                                value = nimetTaul(25)
                            Case Else
                                value = "-"
                        End Select

                    End If

                End If
            Case "0=tps, 1=map"
                ' Zero selects nimetTaul(26); any other value selects nimetTaul(27).
                If (arvo = 0) Then
                    value = nimetTaul(26)
                Else
                    value = nimetTaul(27)
                End If
            Case "0=normal, muu=invertoitu"
                ' Zero selects nimetTaul(28); any other value selects nimetTaul(29).
                If (arvo = 0) Then
                    value = nimetTaul(28)
                Else
                    value = nimetTaul(29)
                End If
            Case "100=ulkoinen, muu=normal"
                ' Only exactly 100 selects nimetTaul(30); every other value, 0 included, selects
                ' nimetTaul(31).
                If (arvo = 100) Then
                    value = nimetTaul(30)
                Else
                    value = nimetTaul(31)
                End If
            Case "0,1,2,3..."
                ' Selector row: besides its own text, it sets the unit of the next two rows, both
                ' in yksikkotaulukko and in grid column 2, and those rows use it when their text
                ' is built. Values 0..2 give "1/min", 3..6 give "oC", and 7 and 8 give "bar".
                Select Case arvo
                    Case 0
                        value = nimetTaul(32)
                        ' The cursor row must be this setting's row, and it needs two rows below
                        ' it inside both the grid and the 0..40 arrays.
                        yksikkotaulukko(C1FlexGrid1.Row + 1) = "1/min"
                        yksikkotaulukko(C1FlexGrid1.Row + 2) = "1/min"
                        C1FlexGrid1.SetData(C1FlexGrid1.Row + 1, 2, yksikkotaulukko(C1FlexGrid1.Row + 1), True) '"1/min"
                        C1FlexGrid1.SetData(C1FlexGrid1.Row + 2, 2, yksikkotaulukko(C1FlexGrid1.Row + 2), True) '"1/min"
                    Case 1
                        value = nimetTaul(33)
                        yksikkotaulukko(C1FlexGrid1.Row + 1) = "1/min"
                        yksikkotaulukko(C1FlexGrid1.Row + 2) = "1/min"
                        C1FlexGrid1.SetData(C1FlexGrid1.Row + 1, 2, yksikkotaulukko(C1FlexGrid1.Row + 1), True) '"1/min"
                        C1FlexGrid1.SetData(C1FlexGrid1.Row + 2, 2, yksikkotaulukko(C1FlexGrid1.Row + 2), True) '"1/min"
                    Case 2
                        value = nimetTaul(34)
                        yksikkotaulukko(C1FlexGrid1.Row + 1) = "1/min"
                        yksikkotaulukko(C1FlexGrid1.Row + 2) = "1/min"
                        C1FlexGrid1.SetData(C1FlexGrid1.Row + 1, 2, yksikkotaulukko(C1FlexGrid1.Row + 1), True) '"1/min"
                        C1FlexGrid1.SetData(C1FlexGrid1.Row + 2, 2, yksikkotaulukko(C1FlexGrid1.Row + 2), True) '"1/min"
                    Case 3
                        value = nimetTaul(35)
                        yksikkotaulukko(C1FlexGrid1.Row + 1) = "oC"
                        yksikkotaulukko(C1FlexGrid1.Row + 2) = "oC"
                        C1FlexGrid1.SetData(C1FlexGrid1.Row + 1, 2, yksikkotaulukko(C1FlexGrid1.Row + 1), True) '"oC"
                        C1FlexGrid1.SetData(C1FlexGrid1.Row + 2, 2, yksikkotaulukko(C1FlexGrid1.Row + 2), True) '"oC"
                    Case 4
                        value = nimetTaul(36)
                        yksikkotaulukko(C1FlexGrid1.Row + 1) = "oC"
                        yksikkotaulukko(C1FlexGrid1.Row + 2) = "oC"
                        C1FlexGrid1.SetData(C1FlexGrid1.Row + 1, 2, yksikkotaulukko(C1FlexGrid1.Row + 1), True) '"oC"
                        C1FlexGrid1.SetData(C1FlexGrid1.Row + 2, 2, yksikkotaulukko(C1FlexGrid1.Row + 2), True) '"oC"
                    Case 5
                        value = nimetTaul(37)
                        yksikkotaulukko(C1FlexGrid1.Row + 1) = "oC"
                        yksikkotaulukko(C1FlexGrid1.Row + 2) = "oC"
                        C1FlexGrid1.SetData(C1FlexGrid1.Row + 1, 2, yksikkotaulukko(C1FlexGrid1.Row + 1), True) '"oC"
                        C1FlexGrid1.SetData(C1FlexGrid1.Row + 2, 2, yksikkotaulukko(C1FlexGrid1.Row + 2), True) '"oC"
                    Case 6
                        value = nimetTaul(38)
                        yksikkotaulukko(C1FlexGrid1.Row + 1) = "oC"
                        yksikkotaulukko(C1FlexGrid1.Row + 2) = "oC"
                        C1FlexGrid1.SetData(C1FlexGrid1.Row + 1, 2, yksikkotaulukko(C1FlexGrid1.Row + 1), True) '"oC"
                        C1FlexGrid1.SetData(C1FlexGrid1.Row + 2, 2, yksikkotaulukko(C1FlexGrid1.Row + 2), True) '"oC"
                    Case 7
                        value = nimetTaul(39)
                        yksikkotaulukko(C1FlexGrid1.Row + 1) = "bar"
                        yksikkotaulukko(C1FlexGrid1.Row + 2) = "bar"
                        C1FlexGrid1.SetData(C1FlexGrid1.Row + 1, 2, yksikkotaulukko(C1FlexGrid1.Row + 1), True) '"bar"
                        C1FlexGrid1.SetData(C1FlexGrid1.Row + 2, 2, yksikkotaulukko(C1FlexGrid1.Row + 2), True) '"bar"
                    Case 8
                        value = nimetTaul(40)
                        yksikkotaulukko(C1FlexGrid1.Row + 1) = "bar"
                        yksikkotaulukko(C1FlexGrid1.Row + 2) = "bar"
                        C1FlexGrid1.SetData(C1FlexGrid1.Row + 1, 2, yksikkotaulukko(C1FlexGrid1.Row + 1), True) '"bar"
                        C1FlexGrid1.SetData(C1FlexGrid1.Row + 2, 2, yksikkotaulukko(C1FlexGrid1.Row + 2), True) '"bar"
                    Case Else
                        ' Values outside 0..8 show the raw number and leave the units of the rows
                        ' below unchanged.
                        value = Str(arvo)
                End Select

            Case Else
                ' Unknown unit: the raw word is returned and becomes its number text through the
                ' String return type, without the leading space Str would add.
                Return arvo
        End Select
        Return value
    End Function

End Class
