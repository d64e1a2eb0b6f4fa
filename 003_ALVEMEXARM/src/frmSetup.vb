''' <summary>
''' Edits controller setup values held in a shared memory image: throttle-position (TPS)
''' calibration, four user datalog channels, and sensor types for engine temperature, intake air,
''' lambda and oil. Load turns stored 16-bit words into volts and builds the datalog boxes. Timers
''' then keep the screen in step with memory: Timer1 checks the TPS entries, Timer2 refreshes the
''' datalog boxes, and Timer3 fingerprints the sensor tables to preselect the combo boxes. Apply
''' buttons write tables back, record the applied choice in setupValintaIndexTaulukko and pause
''' Timer3 while they run. Timer6 compares each combo with that record to decide which buttons
''' appear.
''' </summary>
Public Class frmSetup
    Dim tpsFilling As New C1.Win.C1Gauge.CommonFilling()
    ''' <summary>
    ''' Inserted into C1RadialGauge4's decorators at Load and re-ranged on every Timer1 tick from
    ''' TextBox1 (minimum) and TextBox2 (maximum), so the gauge shows the calibrated span as a
    ''' yellow-to-green band.
    ''' </summary>
    Dim MyRange As New C1.Win.C1Gauge.C1GaugeRange()
    Dim Kalibrointi As Integer
    ''' <summary>
    ''' Load resizes these five arrays to four empty entries each and creates one text box per
    ''' entry, so the datalog boxes start blank until Timer2 fills them from memory.
    ''' </summary>
    Dim textboxNameTable() As String
    Dim textboxMinTable() As String
    Dim textboxMaxTable() As String
    Dim textboxUnitTable() As String
    Dim textboxDecTable() As String
    ''' <summary>
    ''' True from Load until the first Timer5 tick clears it.
    ''' </summary>
    Dim skaynnistys As Boolean

    ''' <summary>
    ''' Slot 0 is lambda (ComboBox1), 1 engine temperature (ComboBox2), 2 intake air (ComboBox3), 3
    ''' oil (ComboBox4). Timer3 stores the detected index here, each apply button stores the applied
    ''' one, and Timer6 shows an apply button while the combo differs from its slot.
    ''' </summary>
    Dim setupValintaIndexTaulukko(20) As Integer ' tarkastetaan jos käyttäjä on muuttanut anturityyppejä

    Dim AllTabs As List(Of TabPage) = New List(Of TabPage)() ' tarvitaan datalogin piilotuksessa

    ''' <summary>
    ''' Disposing raises the Disposed event, whose handler shows the reminder to send the settings
    ''' to the ECU.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' poistutaan ohjelmasta
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Runs repeatedly while the form is open: it enables auto-calibration only when online, shows
    ''' the live TPS voltage, and validates the two calibration boxes. The checks run in a fixed
    ''' order and each one overwrites TextInfo, so the last match wins. For example, with a minimum
    ''' of "0" and a maximum of "5", the 5 V maximum message is the one shown. With On Error Resume
    ''' Next, any statement that fails is skipped and the tick carries on.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        'TPS gauges
        On Error Resume Next
        ' Auto-calibration samples the live analog reading, so it is offered only while tilaOnline
        ' is set.
        If tilaOnline = True Then
            Button2.Visible = True
            C1Gauge6.Enabled = True
        Else
            Button2.Visible = False
            C1Gauge6.Enabled = False
        End If

        'taustavärin tekemistä varten
        C1RadialGauge4.Value = analogiaTaulukko(0)

        C1RadialGauge4.Value = analogiaTaulukko(0)

        ' analogiaTaulukko(0) is the same reading that Button2 samples as the throttle position,
        ' shown here in volts.
        textTPS.Text = Str(analogiaTaulukko(0)) + " V"

        ' Re-ranged on every tick, so edits to the minimum or maximum box move the gauge band
        ' without reloading the form.
        MyRange.From = Val(TextBox1.Text)
        MyRange.To = Val(TextBox2.Text)
        MyRange.Filling.Color = Color.Yellow
        MyRange.Filling.Color2 = Color.Green
        MyRange.Filling.BrushType = C1.Win.C1Gauge.C1GaugeBrushType.Gradient
        MyRange.Width = 6

        ' Cleared on every tick so that a warning disappears as soon as the values stop matching
        ' any check.
        TextInfo.Text = " "

        ' Both language branches run identical checks in the same order; only the message text
        ' differs.
        If kieliValinta = 1 Then
            If Val(TextBox1.Text) = Val(TextBox2.Text) Then
                TextInfo.Text = "Huom! Kaasuläpän maksimi ja minimi arvot ovat samat. Tarkasta kaasuläpän asentoanturin toiminta!"
            End If


            ' A range under 1 V is flagged only when the signal is not inverted. For example, a
            ' minimum of 0.5 and a maximum of 1.2 give a span of 0.7 and trigger the warning.
            If Val(TextBox1.Text) < Val(TextBox2.Text) Then
                If Val(TextBox2.Text) - Val(TextBox1.Text) < 1 Then
                    TextInfo.Text = "Huom! Kaasuläpän asentoanturin signaalin muutos liian pieni? . Tarkasta kaasuläpän asentoanturin toiminta!"
                End If
            End If

            If Val(TextBox1.Text) > Val(TextBox2.Text) Then
                TextInfo.Text = "Huom! Kaasuläpän asentoanturin kytkentä käänteinen. Tarkasta kaasuläpän asentoanturin kytkentä!"
            End If

            'jos väärät luku arvot onko joku sensori muuttunut kytkentä
            If Trim(TextBox1.Text) = "0" Then
                TextInfo.Text = "Huom! Kaasuläpän asentoanturin minimi 0V. Tarkasta kaasuläpän asentoanturin asento!"
            End If

            If Trim(TextBox2.Text) = "5" Then
                TextInfo.Text = "Huom! Kaasuläpän asentoanturin maksimiarvo 5V. Tarkasta kaasuläpän asentoanturin asento!"
            End If
        Else
            If Val(TextBox1.Text) = Val(TextBox2.Text) Then
                TextInfo.Text = "Note! TPS maximum and minimum are same. Check TPS sensor/connection."
            End If


            If Val(TextBox1.Text) < Val(TextBox2.Text) Then
                If Val(TextBox2.Text) - Val(TextBox1.Text) < 1 Then
                    TextInfo.Text = "Note! TPS sensor range too small (< 1V). Check TPS sensor/connection."
                End If
            End If

            If Val(TextBox1.Text) > Val(TextBox2.Text) Then
                TextInfo.Text = "Note! TPS signal is inverted. Check TPS sensor/connection."
            End If

            'jos väärät luku arvot onko joku sensori muuttunut kytkentä
            If Trim(TextBox1.Text) = "0" Then
                TextInfo.Text = "Note! TPS minimum is 0V. Check TPS sensor/connection."
            End If

            If Trim(TextBox2.Text) = "5" Then
                TextInfo.Text = "Note! TPS maximum is 5V. Check TPS sensor/connection."
            End If
        End If

    End Sub


    Private Sub frmSetup_BindingContextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.BindingContextChanged

    End Sub

    ''' <summary>
    ''' Shown on every disposal, because no record of whether anything was actually changed is
    ''' checked here.
    ''' </summary>
    Private Sub frmSetup_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' varoitetaan jos asetuksia on muutettu
        If kieliValinta = 1 Then
            MsgBox("Jos muutit asetuksia, lähetä kaikki säätöarvot arvot ECUun jotta muutokset tulevat voimaan!", MsgBoxStyle.OkOnly)
        Else
            MsgBox("If you changed settings, you must send all to ECU to confirm change!", MsgBoxStyle.OkOnly)
        End If

    End Sub

    Private Sub frmSetup_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub frmSetup_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode

            ' Escape closes the form from the keyboard.
            Case Keys.Escape : Me.Close()
        End Select

    End Sub


    Private Sub frmSetup_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Private Sub frmSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Timer5 starts here, so skaynnistys stays True only until its first tick.
        Timer5.Enabled = True
        skaynnistys = True
        ' Insert at position 5 needs the gauge to hold at least five decorators already. This line
        ' runs before On Error Resume Next takes effect.
        C1RadialGauge4.Decorators.Insert(5, MyRange)

        On Error Resume Next

        ' In default collection mode the datalog tab is removed; otherwise it is kept in AllTabs.
        ' The boxes below are still added to TabPage1 in both cases.
        If KeruuModedefault = True Then
            TabControl1.TabPages.RemoveByKey("TabPage1")
        Else
            AllTabs.Add(TabControl1.TabPages("TabPage1"))
        End If

        ' setup wizzard startup

        ' vanhojen TPSien korkeita jännitteitä/ kuluneita kaasukaapeleita  varten. Skaalataan 0-5V skaalaan, väärin skaalatut tehtaan korkeat rajat johtavat satunnaisvikoihin
        Dim tempArvo As Double
        ' Each value is a big-endian word, high byte first, scaled so that 65535 equals 5 V. For
        ' example, bytes 128 and 0 give 32768, and 5 × 32768 / 65535 rounds to 2.5. Offset 3704 is
        ' the first entry of the 26-point axis that Button3 writes, so this reads back its
        ' minimum.
        tempArvo = 5 * ((memory.readInt8MemoryStream(3704) * 256 + memory.readInt8MemoryStream(3705)) / 65535)
        tempArvo = Math.Round(tempArvo, 2)

        ' Str puts a leading space before non-negative numbers; Val and the trimmed checks in
        ' Timer1 both tolerate it.
        TextBox1.Text = Str(tempArvo)

        ' The 26-point axis starts at 3704 with a 2-byte step, so its last entry sits at 3704 + 25
        ' × 2 = 3754. That entry holds the calibrated maximum.
        tempArvo = 5 * ((memory.readInt8MemoryStream(3754) * 256 + memory.readInt8MemoryStream(3755)) / 65535)
        tempArvo = Math.Round(tempArvo, 2)
        TextBox2.Text = Str(tempArvo)

        ' Offset 7558 is where Button3 stores the TPS minimum setting when CheckBox1 is ticked.
        tempArvo = 5 * ((memory.readInt8MemoryStream(7558) * 256 + memory.readInt8MemoryStream(7559)) / 65535)
        tempArvo = Math.Round(tempArvo, 2)
        TextBox3.Text = Str(tempArvo)

        CheckBox1.ForeColor = Color.Black
        Me.WindowState = FormWindowState.Maximized

        ' The Finnish captions come from the designer; only English replaces them.
        If kieliValinta = 1 Then

        Else
            Button1.Text = "Close"
            Button2.Text = "TPS automatic calibration"
            Button3.Text = "Move values to map file"
            GroupBox2.Text = "Select settings you want to change"
            CheckBox1.Text = "S2.2 TPS minimum setting"
            CheckBox2.Text = "S7.0 TPS 26x26 map headers"
            CheckBox3.Text = "S7.3 TPS 13x13 map headers"
        End If

        ' alustetaan nimi/min/max/unit/dec  boxien taulukot.
        Dim MinMuisti As Integer
        Dim loop1 As Integer

        ' asetetaan nimien paikat ja nimet
        MinMuisti = 65
        loop1 = 0

        ' ReDim Preserve on arrays that are still unset gives four empty entries each. That fixes
        ' the datalog at four rows with indexes 0 to 3.
        ReDim Preserve textboxNameTable(3)
        ReDim Preserve textboxMinTable(3)
        ReDim Preserve textboxMaxTable(3)
        ReDim Preserve textboxUnitTable(3)
        ReDim Preserve textboxDecTable(3)

        Dim str2 As String

        ' Each of the five loops builds one column, with rows starting at y 65 and 25 pixels
        ' apart. The x positions are 100, 230, 290, 350 and 410. TabIndex doubles as the row
        ' number that Timer2 and textboxNameTable_changed use to compute memory offsets, and Name
        ' identifies the column.
        For Each str2 In textboxNameTable

            Dim nimiBox As New TextBox

            TabPage1.Controls.Add(nimiBox)
            nimiBox.TabIndex = loop1
            nimiBox.Name = "name"
            nimiBox.Location = New Point(100, MinMuisti)
            nimiBox.Text = str2
            nimiBox.Size = New Size(120, 15)
            nimiBox.Font = New System.Drawing.Font("Arial", 8, FontStyle.Bold)   ' Nimi font/tyyli

            MinMuisti += 25

            ' The 8-character limit matches the 8 bytes reserved for a name in each 16-byte
            ' datalog record.
            nimiBox.MaxLength = 8
            ' All five columns share one Leave handler, which writes every unfocused datalog box
            ' back to memory.
            AddHandler nimiBox.Leave, AddressOf textboxNameTable_changed

            loop1 += 1
        Next


        MinMuisti = 65
        loop1 = 0
        Dim str_min As String

        For Each str_min In textboxMinTable

            Dim minBox As New TextBox

            TabPage1.Controls.Add(minBox)
            minBox.TabIndex = loop1
            minBox.Name = "min"
            minBox.Location = New Point(230, MinMuisti)
            minBox.Text = str_min
            minBox.Size = New Size(50, 15)
            minBox.Font = New System.Drawing.Font("Arial", 8, FontStyle.Bold)

            MinMuisti += 25

            ' Min and max are typed as decimal text and stored as a 2-byte word.
            ' convert16bitSignedToString multiplies the value by 10 and clamps it.
            minBox.MaxLength = 6
            AddHandler minBox.Leave, AddressOf textboxNameTable_changed

            loop1 += 1
        Next


        MinMuisti = 65
        loop1 = 0

        Dim str_max As String

        For Each str_max In textboxMaxTable

            Dim maxBox As New TextBox

            TabPage1.Controls.Add(maxBox)
            maxBox.TabIndex = loop1
            maxBox.Name = "max"
            maxBox.Location = New Point(290, MinMuisti)
            maxBox.Text = str_max
            maxBox.Size = New Size(50, 15)
            maxBox.Font = New System.Drawing.Font("Arial", 8, FontStyle.Bold)   ' Nimi font/tyyli

            MinMuisti += 25

            maxBox.MaxLength = 6
            AddHandler maxBox.Leave, AddressOf textboxNameTable_changed

            loop1 += 1
        Next


        'tarkistetaan lukumäärä dec ja unit pitää olla sama määrä kuin name / min/ max

        MinMuisti = 65
        loop1 = 0

        Dim str_dec As String

        For Each str_dec In textboxDecTable

            Dim decBox As New TextBox

            TabPage1.Controls.Add(decBox)
            decBox.TabIndex = loop1
            decBox.Name = "dec"
            decBox.Location = New Point(350, MinMuisti)
            decBox.Text = str_dec
            decBox.Size = New Size(50, 15)
            decBox.Font = New System.Drawing.Font("Arial", 8, FontStyle.Bold)   ' Nimi font/tyyli

            MinMuisti += 25

            ' The dec field is a single stored character that the Leave handler clamps to "0" to
            ' "3".
            decBox.MaxLength = 1
            AddHandler decBox.Leave, AddressOf textboxNameTable_changed

            loop1 += 1
        Next

        MinMuisti = 65
        loop1 = 0

        Dim str_uni As String

        For Each str_uni In textboxUnitTable

            Dim uniBox As New TextBox

            TabPage1.Controls.Add(uniBox)
            uniBox.TabIndex = loop1
            uniBox.Name = "unit"
            uniBox.Location = New Point(410, MinMuisti)
            uniBox.Text = str_uni
            uniBox.Size = New Size(50, 15)
            uniBox.Font = New System.Drawing.Font("Arial", 8, FontStyle.Bold)   ' Nimi font/tyyli
            ' The 3-character limit matches the 3 unit bytes at offsets +13 to +15 of each record.
            uniBox.MaxLength = 3

            MinMuisti += 25

            AddHandler uniBox.Leave, AddressOf textboxNameTable_changed

            loop1 += 1
        Next

    End Sub

    ''' <summary>
    ''' Calibration is a two-step prompt. Each MsgBox blocks, so the voltage is sampled after the
    ''' user presses OK. The open-throttle reading becomes the maximum and the closed reading the
    ''' minimum. TextBox3 is set 0.1 V above the closed reading and capped at 5. For example, a
    ''' closed reading of 0.62 gives 0.72, and a closed reading of 4.95 gives "5". Nothing reaches
    ''' memory until Button3.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        'TPS Autollink
        On Error Resume Next
        If kieliValinta = 1 Then
            ' selostetaan toiminta kielellä 1 suomi 2 englanti

            MsgBox("Avaa kaasuläppä, ja paina OK", vbOKOnly)

        Else
            MsgBox("Open throttle, and press OK", vbOKOnly)

        End If

        TextBox2.Text = Str(analogiaTaulukko(0))

        If kieliValinta = 1 Then

            MsgBox("Sulje kaasuläppä, ja paina ok", vbOKOnly)
        Else
            MsgBox("Close throttle, and press OK", vbOKOnly)


        End If
        TextBox1.Text = Str(analogiaTaulukko(0))

        ' The 4.9 threshold keeps the value plus 0.1 from going above 5 V.
        If analogiaTaulukko(0) < 4.9 Then

            TextBox3.Text = Str(analogiaTaulukko(0) + 0.1)
        Else
            TextBox3.Text = "5"
        End If

    End Sub

    ''' <summary>
    ''' Only the ticked settings are written. Each one turns its checkbox green as confirmation that
    ''' it went to memory. Values are converted from the box text, so Button2 or manual edits must
    ''' be done first.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        'lisätään setup muutokset tiedostoihin
        On Error Resume Next
        Dim i As Integer

        Dim rake_Sensor_taulu(26) As Integer

        If CheckBox1.Checked = True Then
            'TPS minimi
            i = Val(TextBox3.Text) / 5 * 65535
            memory.saveInt16MemoryStream(7558, i)
            CheckBox1.ForeColor = Color.Green
        End If

        If CheckBox2.Checked = True Then

            ' asetetaa oikeille paikoille nykyinen TPS setuparvojen lukema voltteina + päivitys

            rake_Sensor_taulu(0) = Val(TextBox1.Text) / 5 * 65535
            rake_Sensor_taulu(25) = Val(TextBox2.Text) / 5 * 65535

            ' Fills 26 evenly spaced words from the minimum to the maximum starting at 3704, with
            ' a 5 V full scale. Load later reads the first and last of these as the minimum and
            ' maximum.
            teeTaulukkoMuistiin(3704, Val(TextBox1.Text), Val(TextBox2.Text), 5, 26)
            ' Marks the map data as changed.
            paivitaKartat = True

            CheckBox2.ForeColor = Color.Green

        End If

        If CheckBox3.Checked = True Then

            ' asetetaa oikeille paikoille nykyinen TPS setuparvojen lukema voltteina + päivitys
            teeTaulukkoMuistiin(7726, Val(TextBox1.Text), Val(TextBox2.Text), 5, 13)
            paivitaKartat = True

            CheckBox3.ForeColor = Color.Green

        End If

    End Sub


    ''' <summary>
    ''' Reads 26 lines from the sensors folder under installDir and stores each one as a 16-bit word
    ''' at address + 2 × index, so one file fills 52 bytes. All lines are read before anything is
    ''' written, so a read error leaves memory as it was. The reader is opened before the Try, so a
    ''' file that cannot be opened raises the error in the caller instead of reaching the message
    ''' box here.
    ''' </summary>
    Public Function lataaKarttaTiedostosta(ByVal filename As String, ByVal address As Integer)

        Dim rakeSensorTaulukko(26, 26) As Integer

        Dim parseFileName As String = installDir + "\sensors\" + filename
        Dim newfile As New System.IO.StreamReader(parseFileName)

        Dim te As Integer
        Dim r As Integer

        Try
            ' headerit kirjoitetaan 0.riville

            For te = 0 To 25
                ' r is never assigned, so every value lands in row 0 of the 27×27 array.
                rakeSensorTaulukko(r, te) = Str(newfile.ReadLine)
            Next

            For te = 0 To 25
                memory.saveInt16MemoryStream(address + te * 2, rakeSensorTaulukko(r, te))
            Next

            newfile.Close()


        Catch ex As Exception
            newfile.Close()
            MessageBox.Show("Cannot read file. Error: " & ex.Message)
        End Try

        ' The return value is always 0; callers ignore it.
        Return 0

    End Function


    ''' <summary>
    ''' Writes a linear table of pituus 16-bit words, 2 bytes apart, from minimi to maksimi, where
    ''' alue maps to 65535. For example, Button7's PLX call (5916, 10, 20, 25, 26) starts at 10 / 25
    ''' × 65535 = 26214 and ends at 52428, with a step of 26214 / 25 = 1048.56. The second entry is
    ''' 27262.56, which rounds to 27263. Entries are rounded with Math.Round, which rounds halves to
    ''' even.
    ''' </summary>
    Public Function teeTaulukkoMuistiin(osoite As Long, minimi As Double, maksimi As Double, alue As Double, pituus As Integer)
        On Error Resume Next

        'ohje: teeTaulukkoMuistiin(4720, 30, 2500, 10000, 26)
        Dim i As Int32
        Dim arvo As Double
        Dim askel As Double

        For i = 0 To pituus - 1
            ' The step is the same on every pass; it is recomputed here only because it sits
            ' inside the loop.
            askel = (maksimi / alue * 65535 - minimi / alue * 65535) / (pituus - 1) 'lasketaan askel
            arvo = minimi / alue * 65535 + askel * i
            arvo = Math.Round(arvo, 0)


            memory.saveInt16MemoryStream(osoite + i * 2, arvo)
        Next

        Return 0

    End Function


    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

    End Sub

    Private Sub TabPage2_Click(sender As Object, e As EventArgs) Handles TabPage2.Click

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Reloads every datalog box from memory except the focused one, so typing is never
    ''' overwritten. Each row is a 16-byte record starting at 13646 + 16 × row. The name takes bytes
    ''' +0 to +7, min +8 to +9, max +10 to +11, dec +12 and unit +13 to +15. For example, row 2's
    ''' name spans 13678 to 13685.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' päivitetään tieto jos joku kartta parametreistä muuttuu
        Dim checkTextBox As TextBox


        For Each checkTextBox In TabPage1.Controls.OfType(Of TextBox)()
            If checkTextBox.Focused Then
                'ei tehdä mitään
            Else

                ' tarkistetaan nimi ja jakelu muistin stringistä tab page 2n kontrollin tabindexi mukaan
                Select Case checkTextBox.Name
                    Case Is = "name"
                        checkTextBox.Text = readStringFromStream(13646 + 16 * (checkTextBox.TabIndex), 13653 + 16 * (checkTextBox.TabIndex))

                    Case "min"
                        ' tarvitaan luettu teksti, jonka jaon muutamme 10
                        'muutetaan luku fiksulla tavalla takaisin
                        checkTextBox.Text = Str(convertStringTo16bitSigned(readStringFromStream(13654 + 16 * (checkTextBox.TabIndex), 13655 + 16 * (checkTextBox.TabIndex))) / 10)

                    Case "max"
                        ' tarvitaan luettu teksti, jonka jaon muutamme 10
                        'muutetaan luku fiksulla tavalla takaisin
                        checkTextBox.Text = Str(convertStringTo16bitSigned(readStringFromStream(13656 + 16 * (checkTextBox.TabIndex), 13657 + 16 * (checkTextBox.TabIndex))) / 10)


                    Case "unit" ' yksikkö
                        checkTextBox.Text = readStringFromStream(13659 + 16 * (checkTextBox.TabIndex), 13661 + 16 * (checkTextBox.TabIndex))

                    Case "dec" ' dec
                        ' The start and end offsets are equal, so exactly one character is read
                        ' for dec.
                        checkTextBox.Text = readStringFromStream(13658 + 16 * (checkTextBox.TabIndex), 13658 + 16 * (checkTextBox.TabIndex))
                End Select

            End If

        Next checkTextBox
    End Sub

    ''' <summary>
    ''' Clamps the first character to the ASCII range 48 to 51 ("0" to "3") and ignores everything
    ''' after it. For example, "7" (55) becomes "3", "-" (45) becomes "0", and "25" becomes "2".
    ''' </summary>
    Public Function testDecInputLimits(inputString As String)

        'testaa onko alle 48 ascii dec kentässä
        Dim outputvalue As Integer
        Dim outputstringtemp As String

        ' an empty box reads as the lowest value
        outputvalue = Asc(inputString & "0")

        If outputvalue < 48 Then
            outputvalue = 48
        End If

        If outputvalue > 51 Then
            outputvalue = 51
        End If

        outputstringtemp = Chr(outputvalue)

        Return outputstringtemp

    End Function

    ''' <summary>
    ''' Decodes two characters as a big-endian word, first character high, and removes the 32768
    ''' offset. For example, characters with codes 0 and 0 give −32768, and codes 128 and 0 give 0.
    ''' The input must hold at least two characters.
    ''' </summary>
    Public Function convertStringTo16bitSigned(inputstring As String)
        'muutetaan putkesta luku 16bit signed luvuksi. + manipulointi
        Dim muistikanava As Integer
        ' ota ensimmäinen merkki
        muistikanava = Asc(Mid(inputstring, 1, 1)) * 256
        'ota toinen merkki
        muistikanava = muistikanava + Asc(Mid(inputstring, 2, 1))
        muistikanava = muistikanava - 32768
        Return muistikanava


    End Function


    ''' <summary>
    ''' The inverse of convertStringTo16bitSigned, plus the ×10 scaling that Timer2 divides back
    ''' out. For example, "-12.5" becomes −125, then 32643 after the offset, which splits into bytes
    ''' 127 and 131. Only one decimal survives: 12.34 becomes 123.4, and the fraction is rounded
    ''' away when the value is converted for the shift and mask.
    ''' </summary>
    Public Function convert16bitSignedToString(inputString As String)

        'muutetaan 16bit signed integeristä putki ECU:hun
        Dim vastaus1 As String = ""
        Dim ainakin_2merkkia As Double
        Dim tavu1 As Integer
        Dim tavu2 As Integer

        Try
            ainakin_2merkkia = Val(inputString)
            ainakin_2merkkia = ainakin_2merkkia * 10
            'jos alle -32768 niin pakota ja jos yli 32767 pakota
            If ainakin_2merkkia < -32768 Then ainakin_2merkkia = -32768
            If ainakin_2merkkia > 32767 Then ainakin_2merkkia = 32767

            ainakin_2merkkia = ainakin_2merkkia + 32768
            tavu1 = ainakin_2merkkia >> 8
            tavu2 = ainakin_2merkkia And 255

            vastaus1 = Chr(tavu1) + Chr(tavu2)

        Catch ex As Exception
            MsgBox("Invalid value")


        End Try

        Return vastaus1


    End Function


    ''' <summary>
    ''' Runs on Leave for any datalog box. Each box's column (Name) and row (TabIndex) select its
    ''' offsets, using the same 16-byte record layout that Timer2 reads.
    ''' </summary>
    Private Sub textboxNameTable_changed(sender As Object, e As EventArgs)
        Dim thisTextbox As TextBox
        Dim checkTextBox As TextBox

        thisTextbox = sender


        ' Every datalog box except a focused one is written back, not only the sender. The box
        ' just left may still report focus during its Leave, so the sender is always included.
        For Each checkTextBox In TabPage1.Controls.OfType(Of TextBox)()
            If checkTextBox.Focused And checkTextBox IsNot thisTextbox Then
                'ei tehdä mitään
            Else

                ' tarkistetaan nimi ja jakelu muistin stringistä tab page 2n kontrollin tabindexi mukaan
                Select Case checkTextBox.Name

                    ' stringit
                    Case Is = "name"
                        ' tallennetaan nimi muistiin
                        If checkTextBox.TabIndex = 0 Then
                            ' Each row's fixed pair equals 13646 + 16 × row through +7: 13646,
                            ' 13662, 13678 and 13694. A TabIndex outside 0 to 3 writes nothing.
                            saveStringToStream(13646, 13653, checkTextBox)
                        End If

                        If checkTextBox.TabIndex = 1 Then
                            saveStringToStream(13662, 13669, checkTextBox)
                        End If

                        If checkTextBox.TabIndex = 2 Then
                            saveStringToStream(13678, 13685, checkTextBox)
                        End If

                        If checkTextBox.TabIndex = 3 Then
                            saveStringToStream(13694, 13701, checkTextBox)
                        End If

                    Case "min"
                        ' Min and max compute their offsets from the row directly. For example,
                        ' row 2's min goes to 13686 and 13687.
                        saveTextToStream(13654 + (16 * checkTextBox.TabIndex), 13655 + (16 * checkTextBox.TabIndex), convert16bitSignedToString(checkTextBox.Text))

                    Case "max"
                        saveTextToStream(13656 + (16 * checkTextBox.TabIndex), 13657 + (16 * checkTextBox.TabIndex), convert16bitSignedToString(checkTextBox.Text))

                    Case "unit" ' yksikkö
                        If checkTextBox.TabIndex = 0 Then
                            saveStringToStream(13659, 13661, checkTextBox)
                        End If

                        If checkTextBox.TabIndex = 1 Then
                            saveStringToStream(13675, 13677, checkTextBox)
                        End If

                        If checkTextBox.TabIndex = 2 Then
                            saveStringToStream(13691, 13693, checkTextBox)
                        End If

                        If checkTextBox.TabIndex = 3 Then
                            saveStringToStream(13707, 13709, checkTextBox)
                        End If


                    Case "dec" ' dec
                        'rajoitetaan arvo välille 0-3
                        checkTextBox.Text = testDecInputLimits(checkTextBox.Text)
                        If checkTextBox.TabIndex = 0 Then
                            saveStringToStream(13658, 13658, checkTextBox)
                        End If

                        If checkTextBox.TabIndex = 1 Then
                            saveStringToStream(13674, 13674, checkTextBox)
                        End If

                        If checkTextBox.TabIndex = 2 Then
                            saveStringToStream(13690, 13690, checkTextBox)
                        End If

                        If checkTextBox.TabIndex = 3 Then
                            saveStringToStream(13706, 13706, checkTextBox)
                        End If


                End Select

            End If

        Next checkTextBox

    End Sub

    ''' <summary>
    ''' Fingerprints each sensor's tables to preselect its combo. The stored bytes are joined into
    ''' one string, laskeCS is applied, and the result is matched against known values. Any
    ''' unmatched value selects the last, custom entry. Engine temperature, intake air and oil join
    ''' a 52-byte linearization table with a 52-byte voltage-header table, the same blocks the apply
    ''' buttons load. Lambda uses only its single generated table. A focused combo is left alone so
    ''' that the user's pick is kept.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        ' check checksums

        Dim tavu As String = ""
        Dim Checksum As Integer = 0
        Dim stream_position As Integer = 0

        ' moottorin lämpötila-anturi
        For stream_position = 4500 To 4551
            ' Each 52-byte block holds 26 words, matching one file loaded by
            ' lataaKarttaTiedostosta.
            tavu = tavu + Chr(memory.readInt8MemoryStream(stream_position))
        Next

        For stream_position = 4616 To 4667
            tavu = tavu + Chr(memory.readInt8MemoryStream(stream_position))
        Next

        Checksum = laskeCS(tavu)

        Label15.Text = Str(Checksum)

        ' sitten katsotaan mitä sing löytyy että mitä ollut säädetty

        If ComboBox2.Focused Then
            ' ei mitään muutoksia
        Else
            Select Case Checksum
                Case Is = 57 ' alvatra
                    ComboBox2.SelectedIndex = 0
                Case Is = 22 ' bosch
                    ComboBox2.SelectedIndex = 1
                Case Is = 154 ' cosworth
                    ComboBox2.SelectedIndex = 2
                Case Is = 65 ' ford
                    ComboBox2.SelectedIndex = 3
                Case Is = 64 ' mini
                    ComboBox2.SelectedIndex = 4
                Case Else
                    ComboBox2.SelectedIndex = 5
            End Select
        End If
        ' IAT temp
        Checksum = 0
        tavu = ""

        For stream_position = 3988 To 4039
            tavu = tavu + Chr(memory.readInt8MemoryStream(stream_position))
        Next

        For stream_position = 4668 To 4719
            tavu = tavu + Chr(memory.readInt8MemoryStream(stream_position))
        Next

        Checksum = laskeCS(tavu)

        Label18.Text = Str(Checksum)
        ' sitten katsotaan mitä sing löytyy että mitä ollut säädetty

        If ComboBox3.Focused Then
            ' ei mitään muutoksia
        Else
            Select Case Checksum

                Case Is = 57 ' alvatra
                    ComboBox3.SelectedIndex = 0
                Case Is = 125 ' bosch iat
                    ComboBox3.SelectedIndex = 1
                Case Is = 49 ' audi s2
                    ComboBox3.SelectedIndex = 2
                Case Is = 65 ' ford
                    ComboBox3.SelectedIndex = 3

                Case Else
                    ComboBox3.SelectedIndex = 4
            End Select
        End If


        ' lambda wb
        Checksum = 0
        tavu = ""

        For stream_position = 5916 To 5967
            tavu = tavu + Chr(memory.readInt8MemoryStream(stream_position))
        Next

        Checksum = laskeCS(tavu)

        Label17.Text = Str(Checksum)
        ' sitten katsotaan mitä sing löytyy että mitä ollut säädetty

        If ComboBox1.Focused Then
            ' ei mitään muutoksia
        Else
            Select Case Checksum

                Case Is = 149 ' PLX lineaarisuus taulu
                    ComboBox1.SelectedIndex = 0
                Case Is = 54 ' innovate
                    ComboBox1.SelectedIndex = 1
                Case Is = 216 ' afr 9-19
                    ComboBox1.SelectedIndex = 2
                Case Else
                    ComboBox1.SelectedIndex = 3
            End Select
        End If
        ' OIL anturi
        Checksum = 0
        tavu = ""

        ' For oil the linearization table at 4772 comes first and the headers at 4720 second. That
        ' is the same lin-then-header order used for the other sensors.
        For stream_position = 4772 To 4823
            tavu = tavu + Chr(memory.readInt8MemoryStream(stream_position))
        Next

        For stream_position = 4720 To 4771
            tavu = tavu + Chr(memory.readInt8MemoryStream(stream_position))
        Next

        Checksum = laskeCS(tavu)

        Label20.Text = Str(Checksum)
        ' sitten katsotaan mitä sing löytyy että mitä ollut säädetty

        If ComboBox4.Focused Then
            ' ei mitään muutoksia
        Else
            Select Case Checksum
                Case Is = 57 ' alvatra
                    ComboBox4.SelectedIndex = 0
                Case Is = 22 ' bosch
                    ComboBox4.SelectedIndex = 1
                Case Is = 154 ' cosworth
                    ComboBox4.SelectedIndex = 2
                Case Is = 65 ' ford
                    ComboBox4.SelectedIndex = 3
                Case Is = 64 ' mini
                    ComboBox4.SelectedIndex = 4
                Case Else
                    ComboBox4.SelectedIndex = 5
            End Select
        End If


        ' katsotaan että muuttuneet anturityypit
        setupValintaIndexTaulukko(0) = ComboBox1.SelectedIndex
        setupValintaIndexTaulukko(1) = ComboBox2.SelectedIndex
        setupValintaIndexTaulukko(2) = ComboBox3.SelectedIndex
        setupValintaIndexTaulukko(3) = ComboBox4.SelectedIndex

    End Sub

    Private Sub ComboBox1_GotFocus(sender As Object, e As EventArgs) Handles ComboBox1.GotFocus
        ' Pausing Timer3 while a combo has focus stops its checksum match from replacing the
        ' user's pick. Each LostFocus handler restarts it.
        Timer3.Enabled = False
    End Sub

    Private Sub ComboBox1_LostFocus(sender As Object, e As EventArgs) Handles ComboBox1.LostFocus
        Timer3.Enabled = True
    End Sub

    Private Sub ComboBox1_MouseDown(sender As Object, e As MouseEventArgs)

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub ComboBox3_GotFocus(sender As Object, e As EventArgs) Handles ComboBox3.GotFocus
        Timer3.Enabled = False
    End Sub

    Private Sub ComboBox3_LostFocus(sender As Object, e As EventArgs) Handles ComboBox3.LostFocus
        Timer3.Enabled = True
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' One-shot: it clears paivitaKartat and stops itself. After an apply button, the flag
    ''' therefore stays up for one Timer4 interval.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        paivitaKartat = False
        Timer4.Enabled = False
    End Sub

    Private Sub ComboBox2_GotFocus(sender As Object, e As EventArgs) Handles ComboBox2.GotFocus
        Timer3.Enabled = False
    End Sub

    Private Sub ComboBox2_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedValueChanged

    End Sub

    ''' <summary>
    ''' One-shot that ends the startup period begun in Load.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        skaynnistys = False
        Timer5.Enabled = False
    End Sub

    ''' <summary>
    ''' Loads the voltage headers at 4616 and the linearization at 4500, the same blocks Timer3
    ''' fingerprints. Label15 shows the index until Timer3 next writes the checksum there. The
    ''' custom index 5 has no case, so nothing is loaded, but the flag and records still update.
    ''' </summary>
    Private Sub Button5_Click_1(sender As Object, e As EventArgs) Handles Button5.Click

        ' valitse uusi lämpötila anturi oletusarvot ALVATRA/BOSCH/COSWORTH
        Timer3.Enabled = False


        Label15.Text = Str(ComboBox2.SelectedIndex)
        Select Case ComboBox2.SelectedIndex
            Case Is = 0
                lataaKarttaTiedostosta("alvatra_voltage_headers.txt", 4616)
                lataaKarttaTiedostosta("alvatra_linearization.txt", 4500)

            Case Is = 1 ' bosch
                lataaKarttaTiedostosta("bosch_voltage_headers.txt", 4616)
                lataaKarttaTiedostosta("bosch_linearization.txt", 4500)

            Case Is = 2 ' cosworth
                lataaKarttaTiedostosta("cosworth_voltage_headers.txt", 4616)
                lataaKarttaTiedostosta("cosworth_linearization.txt", 4500)

            Case Is = 3 ' ford
                lataaKarttaTiedostosta("ford_voltage_headers.txt", 4616)
                lataaKarttaTiedostosta("ford_linearization.txt", 4500)

            Case Is = 4 ' mini
                lataaKarttaTiedostosta("mini_voltage_headers.txt", 4616)
                lataaKarttaTiedostosta("mini_linearization.txt", 4500)
        End Select

        paivitaKartat = True
        Timer4.Enabled = True
        Timer3.Enabled = True

        'asetetaan tekstin väri vihreäksi
        setupValintaIndexTaulukko(1) = ComboBox2.SelectedIndex
        Button5.Visible = False
        ComboBox2.ForeColor = Color.Green

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        ' valitse uusi imuilman lämpötila anturi
        Timer3.Enabled = False


        ' Index 0 reuses the same files as the engine-temperature case, but writes them to the
        ' intake-air offsets 4668 and 3988.
        Select Case ComboBox3.SelectedIndex
            Case Is = 0
                lataaKarttaTiedostosta("alvatra_voltage_headers.txt", 4668)
                lataaKarttaTiedostosta("alvatra_linearization.txt", 3988)

            Case Is = 1 ' bosch iat
                lataaKarttaTiedostosta("bosch_iat_voltage_headers.txt", 4668)
                lataaKarttaTiedostosta("bosch_iat_linearization.txt", 3988)

            Case Is = 2 ' audi s2
                lataaKarttaTiedostosta("audis2_voltage_headers.txt", 4668)
                lataaKarttaTiedostosta("audis2_linearization.txt", 3988)

            Case Is = 3 ' ford
                lataaKarttaTiedostosta("ford_voltage_headers.txt", 4668)
                lataaKarttaTiedostosta("ford_linearization.txt", 3988)
        End Select

        paivitaKartat = True
        Timer4.Enabled = True
        Timer3.Enabled = True

        'asetetaan tekstin väri vihreäksi
        setupValintaIndexTaulukko(2) = ComboBox3.SelectedIndex
        Button6.Visible = False
        ComboBox3.ForeColor = Color.Green

    End Sub

    Private Sub ComboBox2_LostFocus(sender As Object, e As EventArgs) Handles ComboBox2.LostFocus
        Timer3.Enabled = True
    End Sub

    ''' <summary>
    ''' Lambda tables are generated rather than loaded. Each choice spans its own range over 26
    ''' points, with 25 mapped to 65535. For example, the second choice starts at 7.35 / 25 × 65535
    ''' ≈ 19267.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Timer3.Enabled = False

        On Error Resume Next

        'ComboBox1 lambda sensor
        Select Case ComboBox1.SelectedIndex
            Case Is = 0 ' PLX
                teeTaulukkoMuistiin(5916, 10, 20, 25, 26)

            Case Is = 1 ' innovate
                teeTaulukkoMuistiin(5916, 7.35, 23.5, 25, 26)

            Case Is = 2 ' afr 9-19
                teeTaulukkoMuistiin(5916, 9, 19, 25, 26)
        End Select

        paivitaKartat = True
        Timer4.Enabled = True
        Timer3.Enabled = True


        'asetetaan tekstin väri vihreäksi
        ComboBox1.ForeColor = Color.Green

        setupValintaIndexTaulukko(0) = ComboBox1.SelectedIndex
        Button7.Visible = False

    End Sub

    Private Sub btnECTlinearization_Click(sender As Object, e As EventArgs) Handles btnECTlinearization.Click
        kartat.moottoriLampotilaSkaala()
    End Sub

    ''' <summary>
    ''' Controls which parts of the form are visible. versio1 is characters 1–2 × 1000 plus
    ''' characters 5–7, or 5–6 when swVersio is not 7 characters long. For example, if characters
    ''' 1–2 read 7 and characters 5–7 read 123, versio1 is 7123. The oil group is hidden only for
    ''' values from 7000 to 8000 inclusive.
    ''' </summary>
    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        'tarkastetaan säätötiedoston versio ja katsotaan näytetäänkö lambdaa /oil temp

        If Len(swVersio) = 7 Then
            versio1 = (Val(Mid(swVersio, 1, 2)) * 1000) + Val(Mid(swVersio, 5, 3))
        Else
            versio1 = (Val(Mid(swVersio, 1, 2)) * 1000) + Val(Mid(swVersio, 5, 2))
        End If
        ' jos versio pieni/ lambda, csv temp ja ÖLjy temp
        If versio1 < 7000 Then
            GroupBox5.Visible = 1 'olj temp
        Else
            If versio1 > 8000 Then
                GroupBox5.Visible = 1 'olj temp
            Else

                GroupBox5.Visible = 0 'olj temp
            End If
        End If


        ' katsotaan että ECT checksum vastaa uudelleen kalibrointia
        If ComboBox2.SelectedIndex = 5 Then
            btnECTlinearization.Show()
            btnECTvoltage.Show()
            Button5.Hide()
        Else
            btnECTlinearization.Hide()
            btnECTvoltage.Hide()

            'tehdään kalibrointia että datanwallissa näkyy tarvittasa nappi
            If ComboBox2.SelectedIndex <> setupValintaIndexTaulukko(1) Then
                Button5.Visible = True
            Else
                Button5.Visible = False
            End If
        End If

        'katsotaan että IAT Sensoria vastaa uudelleen kalibrointia
        If ComboBox3.SelectedIndex = 4 Then
            btnIATlinearization.Show()
            btnIatVoltage.Show()
            Button6.Hide()

        Else
            'tehdään kalibrointia että datanwallissa näkyy tarvittasa nappi
            If ComboBox3.SelectedIndex <> setupValintaIndexTaulukko(2) Then
                Button6.Visible = True
            Else
                Button6.Visible = False
            End If
            btnIATlinearization.Hide()
            btnIatVoltage.Hide()

        End If

        'katsotaan että lambda sensoria vastaa uudelleen kalibrointia
        If ComboBox1.SelectedIndex = 3 Then
            btnLambdaLinearization.Show()
            Button7.Hide()
        Else
            'tehdään kalibrointia että datanwallissa näkyy tarvittasa nappi
            If ComboBox1.SelectedIndex <> setupValintaIndexTaulukko(0) Then
                Button7.Visible = True
            Else
                Button7.Visible = False
            End If
            btnLambdaLinearization.Hide()
        End If


        'katsotaan että OIL Sensoria vastaa uudelleen kalibrointia
        If ComboBox4.SelectedIndex = 5 Then
            btnOILlinearization.Show()
            btnOILvoltage.Show()
            Button10.Hide()

        Else
            btnOILlinearization.Hide()
            btnOILvoltage.Hide()
            Button10.Visible = True
        End If
    End Sub

    Private Sub btnECTvoltage_Click(sender As Object, e As EventArgs) Handles btnECTvoltage.Click
        kartat.lampotila1janniteotsikot()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged

    End Sub


    Private Sub btnIatVoltage_Click(sender As Object, e As EventArgs) Handles btnIatVoltage.Click
        kartat.lampotila2janniteotsikot()
    End Sub
    Private Sub btnIATlinearization_Click(sender As Object, e As EventArgs) Handles btnIATlinearization.Click
        kartat.imuilmanLampotilaSkaala()
    End Sub


    Private Sub btnLambdaLinearization_Click(sender As Object, e As EventArgs) Handles btnLambdaLinearization.Click
        kartat.lambdaAnturiLaajakaista()
    End Sub


    ''' <summary>
    ''' Loads the oil sensor's headers at 4720 and linearization at 4772, the blocks Timer3 checks.
    ''' The custom index 5 has no case and loads nothing.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' valitse uusi öljylämpötila anturi oletusarvot ALVATRA/BOSCH/COSWORTH
        Timer3.Enabled = False


        Select Case ComboBox4.SelectedIndex
            Case Is = 0
                lataaKarttaTiedostosta("alvatra_voltage_headers.txt", 4720)
                lataaKarttaTiedostosta("alvatra_linearization.txt", 4772)

            Case Is = 1 ' bosch
                lataaKarttaTiedostosta("bosch_voltage_headers.txt", 4720)
                lataaKarttaTiedostosta("bosch_linearization.txt", 4772)

            Case Is = 2 ' cosworth
                lataaKarttaTiedostosta("cosworth_voltage_headers.txt", 4720)
                lataaKarttaTiedostosta("cosworth_linearization.txt", 4772)

            Case Is = 3 ' ford
                lataaKarttaTiedostosta("ford_voltage_headers.txt", 4720)
                lataaKarttaTiedostosta("ford_linearization.txt", 4772)

            Case Is = 4 ' mini
                lataaKarttaTiedostosta("mini_voltage_headers.txt", 4720)
                lataaKarttaTiedostosta("mini_linearization.txt", 4772)
        End Select

        paivitaKartat = True
        Timer4.Enabled = True
        Timer3.Enabled = True

        'asetetaan tekstin väri vihreäksi
        setupValintaIndexTaulukko(3) = ComboBox4.SelectedIndex
        Button10.Visible = False
        ComboBox4.ForeColor = Color.Green
    End Sub

    Private Sub btnOILvoltage_Click(sender As Object, e As EventArgs) Handles btnOILvoltage.Click
        kartat.lampotila3janniteotsikot()
    End Sub

    Private Sub btnOILlinearization_Click(sender As Object, e As EventArgs) Handles btnOILlinearization.Click
        kartat.lampotilaAnturi3Skaala()
    End Sub


End Class
