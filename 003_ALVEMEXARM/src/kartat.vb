' Opens the engine-tuning editor windows. Each public sub here either opens one map window through
' lataaKartasto, or stages settings rows and opens them as a page through naytaAsetusLomake. Every
' map call passes a fixed description: index, title, size, PC and RAM addresses, axis ranges and
' units, and the addresses of the tables that supply its axis headers. Some subs choose among
' variants by MyCal.EcuVersioDouble or by a word read with readInt16MemoryStream. Settings pages
' must be built in order: lataaAsetustaulukko fills rows 1..N of the module's private arrays, then
' naytaAsetusLomake copies rows 1..N into a new asetusForm. Both openers keep a per-index open
' flag and, while it is set, only raise the existing MDI child of frmMain whose title starts with
' that padded index.
Imports C1.Win.C1Chart
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Command
Module kartat

    'moottorin samaan aikaan tallennettavat tiedot (torque seuranta)
    Private nimiTaulukko(40) As String 'avainsana
    ''' <summary>
    ''' PC-side address of each staged row. In every call in this module it is exactly 1000 above
    ''' the matching RAM address; for example, 7554 pairs with 6554.
    ''' </summary>
    Private pcOsoiteTaulukko(40) As Int64 'paikka PC levyllä
    ''' <summary>
    ''' RAM address of each staged row, paired with the PC address at the same index.
    ''' </summary>
    Private ramOsoiteTaulukko(40) As Int64 'moottoriohjauksen ram muistin paikka
    ''' <summary>
    ''' Every row staged in this module passes 1 here.
    ''' </summary>
    Private datanTyyppi(40) As Integer '0=int16,1=int8
    ''' <summary>
    ''' Text shown next to each row. Many entries hold a value hint such as "0=OFF muu=ON" rather
    ''' than a unit.
    ''' </summary>
    Private yksikkotaulukko(40) As String 'yksikkö
    
    ''' <summary>
    ''' Scratch word for the latest readInt16MemoryStream result. Each method that tests it reads a
    ''' fresh value first, so no method relies on what another method left here.
    ''' </summary>
    Private dataz As Int64

    Public analogiaLaskuri As Integer

    ''' <summary>
    ''' One open flag per map index, 0..100. lataaKartasto sets it only after the window has been
    ''' shown. While it is True, a call with that index finds and raises the existing window instead
    ''' of opening a new one.
    ''' </summary>
    Public lataaKarttaTaulukko(100) As Boolean
    ''' <summary>
    ''' One open flag per settings page index, 0..50. It is set by naytaAsetusLomake and checked the
    ''' same way as the map flags.
    ''' </summary>
    Public naytaAsetusTaulukko(50) As Boolean
    ''' <summary>
    ''' Map titles indexed from 0. The methods here read indexes up to 50, so the array must hold at
    ''' least 51 entries before any of them runs; a shorter array makes that call throw
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public kNimetTaul() As String
    ''' <summary>
    ''' Settings labels and page titles. The methods here read indexes up to 189, so the array needs
    ''' 190 entries before the settings pages are opened.
    ''' </summary>
    Public kNimetTaulSettings() As String


    Public analogChannelNames() As String
    Public analogChannelUnits() As String
    Public analogChannelMin() As Double
    Public analogChannelMax() As Double
    Public analogChannelDes() As Int32

    ''' <summary>
    ''' Opens the 26x26 base fuel map as index 1, with x headers taken from 3756, the RPM list of
    ''' kartastojenRPMpisteet. Its y headers come either from 3704, the TPS list of
    ''' kartastojenKuormituspisteetTPS (V variant), or from 7502, the MAP list of
    ''' kartastojenKuormituspisteetMap (bar variant, which also passes 1 instead of 0 as xMittaus).
    ''' </summary>
    Public Sub seosPerus()

        ' &H1D82 is 7554, the PC address perusAsetukset stages as its row 1, labelled "0=tps,
        ' 1=map". A zero here forces the V variant whatever the version.
        dataz = readInt16MemoryStream(&H1D82)
        ' 5898 is the PC address of seosAsetukset row 5 ("0=off 3=map else=tps"). This value is
        ' tested only in the two version ranges below.
        Dim y As Integer = readInt16MemoryStream(5898)

        If dataz = 0 Then
            'moottoriohjaus S 4.1
            lataaKartasto(1, kNimetTaul(0), 26, 26, 1000, 0, 1, 1, 2, 1000, "V", 8000, 500, 0, 1000, "rpm", 65.535, 0, 2, 6096 + 0, "ms", 65535, 2000, 100, 3756, 3704, 0, 7, 255, 1)
        Else

            If (MyCal.EcuVersioDouble >= 7.0) Then


                If MyCal.EcuVersioDouble >= 7.92 Then
                    If y = 3 Then
                        ' Same arguments as the dataz = 0 call, so y = 3 gives the TPS-header map
                        ' exactly as a zero at 7554 does.
                        lataaKartasto(1, kNimetTaul(0), 26, 26, 1000, 0, 1, 1, 2, 1000, "V", 8000, 500, 0, 1000, "rpm", 65.535, 0, 2, 6096 + 0, "ms", 65535, 2000, 100, 3756, 3704, 0, 7, 255, 1)
                    Else

                        lataaKartasto(1, kNimetTaul(0), 26, 26, 1000, 0, 2, 2, 2, 1000, "bar", 8000, 500, 0, 1000, "rpm", 65.535, 0, 2, 6096 + 0, "ms", 65535, 2000, 100, 3756, 7502, 1, 7, 255, 1) 'moottoriohjaus S 4.7 ja jälkeenpäin
                        End If
                Else
                    lataaKartasto(1, kNimetTaul(0), 26, 26, 1000, 0, 2, 2, 2, 1000, "bar", 8000, 500, 0, 1000, "rpm", 65.535, 0, 2, 6096 + 0, "ms", 65535, 2000, 100, 3756, 7502, 1, 7, 255, 1)
                End If

            ElseIf MyCal.EcuVersioDouble >= 6.131 Then
                If y = 3 Then
                    lataaKartasto(1, kNimetTaul(0), 26, 26, 1000, 0, 1, 1, 2, 1000, "V", 8000, 500, 0, 1000, "rpm", 65.535, 0, 2, 6096 + 0, "ms", 65535, 2000, 100, 3756, 3704, 0, 7, 255, 1)
                Else

                    lataaKartasto(1, kNimetTaul(0), 26, 26, 1000, 0, 2, 2, 2, 1000, "bar", 8000, 500, 0, 1000, "rpm", 65.535, 0, 2, 6096 + 0, "ms", 65535, 2000, 100, 3756, 7502, 1, 7, 255, 1) 'moottoriohjaus S 4.7 ja jälkeenpäin
                End If
            Else
                lataaKartasto(1, kNimetTaul(0), 26, 26, 1000, 0, 2, 2, 2, 1000, "bar", 8000, 500, 0, 1000, "rpm", 65.535, 0, 2, 6096 + 0, "ms", 65535, 2000, 100, 3756, 7502, 1, 7, 255, 1) 'moottoriohjaus S 4.7 ja jälkeenpäin
            End If
        End If

    End Sub


    ''' <summary>
    ''' Opens index 63 with " 2" added to the base fuel title. It uses storage 11010/10010, the same
    ''' block seosKorjausasetus1 opens, so both windows show the same stored cells. Only the word at
    ''' 7554 chooses the header source here; no version is checked.
    ''' </summary>
    Public Sub seosPerus2() 'seos kartta AUTO selection on base of tps
        dataz = readInt16MemoryStream(&H1D82)
        If dataz = 0 Then
            'moottoriohjaus S 4.1
            lataaKartasto(63, kNimetTaul(0) & " 2", 26, 26, 11010, 10010, 1, 1, 2, 1000, "V", 8000, 500, 0, 1000, "rpm", 65.535, 0, 2, 6096 + 0, "ms", 65535, 2000, 100, 3756, 3704, 0, 7, 255, 1)
        Else
            'moottoriohjaus S 4.7 ja jälkeenpäin
            lataaKartasto(63, kNimetTaul(0) & " 2", 26, 26, 11010, 10010, 2, 2, 2, 1000, "bar", 8000, 500, 0, 1000, "rpm", 65.535, 0, 2, 6096 + 0, "ms", 65535, 2000, 100, 3756, 7502, 1, 7, 255, 1)
        End If
    End Sub

    ''' <summary>
    ''' Opens the 26x26 base ignition map as index 2 at 2352/1352. It uses the same header switch as
    ''' seosPerus, but driven only by the word at 7554: zero selects the TPS list at 3704, anything
    ''' else the MAP list at 7502 with xMittaus 1.
    ''' </summary>
    Public Sub sytytysPerus()
        dataz = readInt16MemoryStream(&H1D82)
        If dataz = 0 Then
            'moottoriohjaus S 4.1
            lataaKartasto(2, kNimetTaul(1), 26, 26, 2352, 1352, 1, 1, 2, 1000, "V", 8000, 500, 0, 1000, "rpm", 0, 51, 1, 6096 + 0, "º btdc", 65535, 2570, 1024, 3756, 3704, 0, 7, 255, 0)
        Else
            'moottoriohjaus S 4.7 ja jälkeenpäin
            lataaKartasto(2, kNimetTaul(1), 26, 26, 2352, 1352, 2, 2, 2, 1000, "bar", 8000, 500, 0, 1000, "rpm", 0, 51, 1, 6096 + 0, "º btdc", 65535, 2570, 1024, 3756, 7502, 1, 7, 255, 0)
        End If
    End Sub

    ''' <summary>
    ''' Opens index 3, the single-row list of 26 entries at 3704 that the V variants of the 26x26
    ''' maps use as their y-header table. The Y range 1..26 numbers the cells, and Z shows 0..5 with
    ''' two decimals in V.
    ''' </summary>
    Public Sub kartastojenKuormituspisteetTPS()
        lataaKartasto(3, kNimetTaul(2), 26, 1, 3704 + 0, 2704 + 0, 1, 26, 0, 1, ".", 9000, 0, 0, 5000, "", 5, 0, 2, 4096 + 0, "V", 65535, 1000, 100, 1, 1, 255, 255, 255, 9)
    End Sub

    ''' <summary>
    ''' Opens index 4, the 26-entry list at 3756 that the 26x26 maps, the coil-charge curve and the
    ''' vastaPaine curves use for their x headers. kartastojenAikaOtsikot8 passes the same index 4,
    ''' so only one of the two windows can be open at a time.
    ''' </summary>
    Public Sub kartastojenRPMpisteet()

        lataaKartasto(4, kNimetTaul(3), 26, 1, 3756 + 0, 2756 + 0, 1, 26, 0, 1, ".", 9000, 0, 0, 5, "", 65535, 0, 0, 4096 + 0, "", 65535, 1000, 100, 1, 1, 255, 255, 255, 9)
    End Sub

    ''' <summary>
    ''' Index 5 is also used by kaynnistysRuiskutusPrimary. Whichever opens first holds the flag,
    ''' and the other call only raises it.
    ''' </summary>
    Public Sub kaynnistysRuiskutusaika()

        lataaKartasto(5, kNimetTaul(7), 26, 1, 3808 + 0, 2808 + 0, 1, 1, 0, 1, "%", 9000, 0, 0, 5, "", 65.535, 0, 2, 4096 + 0, "", 65535, 1000, 100, 3756, 3704, 0, 255, 3, 0)
    End Sub

    ''' <summary>
    ''' An 8x8 map whose x headers come from 4824, the list opened by kartastojenAikaOtsikot8. Its y
    ''' headers use a start of 1, like most single-row maps here.
    ''' </summary>
    Public Sub kaynnistysLampotilakerroin()
        lataaKartasto(6, kNimetTaul(8), 8, 8, 3860 + 0, 2860 + 0, -20, 60, 2, 1, "C", 5, 5, 2, 5, " %", 6, 1, 2, 4096 + 0, "*", 65535, 1000, 100, 4824, 1, 5, 8, 255, 0)

    End Sub

    ''' <summary>
    ''' The Z bounds are computed: 65535 * 1 / 10 = 6553.5 and 0 * 1 / 10 - 50 = -50, the same
    ''' values moottoriLampotilaSkaala passes as literals. The y headers come from 4668, the list
    ''' lampotila2janniteotsikot opens.
    ''' </summary>
    Public Sub imuilmanLampotilaSkaala()


        lataaKartasto(7, kNimetTaul(9), 26, 1, 3988 + 0, 2988 + 0, 7, 7, 0, 1, "R", 9000, 0, 0, 5, "", 65535 * 1 / 10, 0 * 1 / 10 - 50, 1, 4096 + 0, "ºC", 65535, 1000, 100, 1, 4668, 255, 255, 255, 0)
    End Sub



    ''' <summary>
    ''' Passes index 26, which is shared with ahtopaineSaadonVahvistusNegatiivinen,
    ''' seosLambdaSaadonVahvistus, tyhjakayntiSaadonVahvistus and nokka1saadonVahvistus. While any
    ''' of these is flagged open, calling another only raises the open one.
    ''' </summary>
    Public Sub ahtopaineSaadonVahvistusPositiivinen()

        lataaKartasto(26, kNimetTaul(10), 26, 1, 4040 + 0, 3040 + 0, 0, 500, 0, 2, "", 1000, 0, 0, 5, "", 65535, 0, 0, 10, "bar", 65535, 10, 1, 1, 1, 255, 255, 255, 0)
    End Sub

    ''' <summary>
    ''' Identical to the positive-gain call except for the title and storage (4092/3092, 52 bytes
    ''' after 4040, which is 26 words). The index is again 26.
    ''' </summary>
    Public Sub ahtopaineSaadonVahvistusNegatiivinen()

        lataaKartasto(26, kNimetTaul(11), 26, 1, 4092 + 0, 3092 + 0, 0, 500, 0, 2, "", 1000, 0, 0, 5, "", 65535, 0, 0, 10, "bar", 65535, 10, 1, 1, 1, 255, 255, 255, 0)
    End Sub

    ''' <summary>
    ''' Y headers come from 4616, the start address shared by kartanValintaTaulukko and
    ''' lampotila1janniteotsikot.
    ''' </summary>
    Public Sub moottoriLampotilaSkaala()


        lataaKartasto(8, kNimetTaul(12), 26, 1, 4500 + 0, 3500 + 0, 7, 7, 0, 1, "R", 9000, 0, 0, 5, "", 6553.5, -50, 1, 4096 + 0, "ºC", 65535, 1000, 100, 1, 4616, 255, 255, 255, 0)
    End Sub
    ''' <summary>
    ''' Opens index 40, the 8 entries at 4552. The three launch-limiter curves below use this list
    ''' for both header addresses.
    ''' </summary>
    Public Sub lahtorajoitin_aikaotsikot()

        lataaKartasto(40, kNimetTaul(13), 8, 1, 4552 + 0, 3552 + 0, 0, 8, 0, 1, "x", 9000, 0, 0, 5, "", 65535, 0, 0, 4096 + 0, "ms", 65535, 1000, 100, 1, 1, 255, 255, 255, 0)

    End Sub

    ''' <summary>
    ''' Indexes 41..43 are 8-cell curves placed 16 bytes (8 words) apart at 4568, 4584 and 4600.
    ''' Each passes 4552 as both its x- and y-header start.
    ''' </summary>
    Public Sub lahtorajoitin_rpm_vs_aika()

        lataaKartasto(41, kNimetTaul(14), 8, 1, 4568 + 0, 3568 + 0, 3, 3, 0, 1, "x", 9000, 0, 0, 5, "", 65535, 0, 0, 4096 + 0, "rpm", 65535, 1000, 100, 4552, 4552, 255, 255, 255, 0)

    End Sub

    ''' <summary>
    ''' Same layout as index 41, but Z spans -100..100 with three decimals in %.
    ''' </summary>
    Public Sub lahtorajoitin_pwm_vs_aika()

        lataaKartasto(42, kNimetTaul(15), 8, 1, 4584 + 0, 3584 + 0, 3, 3, 0, 1, "x", 9000, 0, 0, 5, "", 100, -100, 3, 4096 + 0, "%", 65535, 1000, 100, 4552, 4552, 255, 255, 255, 0)

    End Sub

    ''' <summary>
    ''' Z spans 0..51 with three decimals.
    ''' </summary>
    Public Sub lahtorajoitin_sytytys_vs_aika()

        lataaKartasto(43, kNimetTaul(16), 8, 1, 4600 + 0, 3600 + 0, 3, 3, 0, 1, "x", 9000, 0, 0, 5, "", 51, 0, 3, 4096 + 0, "o", 65535, 1000, 100, 4552, 4552, 255, 255, 255, 0)

    End Sub
    ''' <summary>
    ''' Index 44 at 4616. It passes 1 for both key-step values where most maps pass 1000 and 100.
    ''' </summary>
    Public Sub kartanValintaTaulukko()

        lataaKartasto(44, kNimetTaul(17), 8, 1, 4616 + 0, 3616 + 0, 0, 8, 0, 1, "x", 9000, 0, 0, 5, "", 65535, 0, 0, 4096 + 0, "o", 65535, 1, 1, 1, 1, 255, 255, 255, 0)

    End Sub

    ''' <summary>
    ''' Index 45 opens the same 4616/3616 storage as index 44 under a different title and Y range.
    ''' Both windows can be open at once because their indexes differ.
    ''' </summary>
    Public Sub lampotila1janniteotsikot()

        lataaKartasto(45, kNimetTaul(18), 26, 1, 4616 + 0, 3616 + 0, 1, 26, 0, 1, "x", 9000, 0, 0, 5, "R", 65535, 0, 0, 4096 + 0, "o", 65535, 1000, 100, 1, 1, 255, 255, 255, 0)

    End Sub

    ''' <summary>
    ''' Second 26-entry list at 4668, 52 bytes after 4616. imuilmanLampotilaSkaala uses it as its y
    ''' headers.
    ''' </summary>
    Public Sub lampotila2janniteotsikot()

        lataaKartasto(46, kNimetTaul(19), 26, 1, 4668 + 0, 3668 + 0, 1, 26, 0, 1, "x", 9000, 0, 0, 5, "R", 65535, 0, 0, 4096 + 0, "o", 65535, 1000, 100, 1, 1, 255, 255, 255, 0)

    End Sub

    ''' <summary>
    ''' Third list at 4720, again 52 bytes on. lampotilaAnturi3Skaala uses it as its y headers.
    ''' </summary>
    Public Sub lampotila3janniteotsikot()

        lataaKartasto(47, kNimetTaul(20), 26, 1, 4720 + 0, 3720 + 0, 1, 26, 0, 1, "x", 9000, 0, 0, 5, "R", 65535, 0, 0, 4096 + 0, "o", 65535, 1000, 100, 1, 1, 255, 255, 255, 0)

    End Sub


    ''' <summary>
    ''' Same scale layout as moottoriLampotilaSkaala (Z -50..6553.5), with y headers from 4720.
    ''' </summary>
    Public Sub lampotilaAnturi3Skaala()

        lataaKartasto(9, kNimetTaul(21), 26, 1, 4772 + 0, 3772 + 0, 7, 7, 0, 1, "R", 9000, 0, 0, 5, "", 6553.5, -50, 1, 4096 + 0, "ºC", 65535, 1000, 100, 1, 4720, 255, 255, 255, 0)
    End Sub

    ''' <summary>
    ''' Uses index 4, as kartastojenRPMpisteet does, and a literal title instead of a kNimetTaul
    ''' entry. It holds the 8 entries at 4824 that kaynnistysLampotilakerroin uses as x headers.
    ''' </summary>
    Public Sub kartastojenAikaOtsikot8()


        lataaKartasto(4, "S7.6 Tuning map time headers", 8, 1, 4824 + 0, 3824 + 0, 1, 26, 0, 1, ".", 9000, 0, 0, 5, "", 65535, 0, 0, 4096 + 0, "", 65535, 1000, 100, 1, 1, 255, 255, 255, 9)
    End Sub

    ''' <summary>
    ''' A 26-cell curve whose Y header runs from -35 to 115 with one decimal. Its Z arguments are
    ''' passed as maximum 0 and minimum 51.
    ''' </summary>
    Public Sub kaynnistysEnnakko()

        lataaKartasto(10, kNimetTaul(22), 26, 1, 5524 + 0, 4524 + 0, -35, 115, 1, 1, "°C", 9000, 0, 0, 5, "", 0, 51, 1, 4096 + 0, "° BTDC", 65535, 1000, 100, 1, 1, 5, 255, 3, 0)
    End Sub

    ''' <summary>
    ''' Index 11, a 26-cell correction curve with Z -100..100 % on a -35..115 °C header.
    ''' </summary>
    Public Sub seosMoottorinLampotilakorjaus()

        lataaKartasto(11, kNimetTaul(23), 26, 1, 5576 + 0, 4576 + 0, -35, 115, 1, 1, "°C", 9000, 0, 0, 5, "%", 100, -100, 1, 4096 + 0, "*", 65535, 1000, 100, 1, 1, 5, 255, 255, 0)

    End Sub
    ''' <summary>
    ''' Index 12 is also passed by sytytysImuilmanLampotilakorjaus and sytytysNakutusKorjaus, so
    ''' only one of the three opens at a time.
    ''' </summary>
    Public Sub seosImuilmanLampotilakorjaus()

        lataaKartasto(12, kNimetTaul(24), 26, 1, 5628 + 0, 4628 + 0, -35, 115, 1, 1, "°C", 9000, 0, 0, 5, "%", 100, -100, 1, 4096 + 0, "*", 65535, 1000, 100, 1, 1, 2, 255, 255, 0)

    End Sub

    ''' <summary>
    ''' The version picks the storage. Above 8.0 it uses 14646/13646; above 7.91 up to 8.0 it uses
    ''' 5420/4420; at 7.91 or below nothing opens. Example: 7.95 opens the 5420 map, while 7.5
    ''' returns without a window.
    ''' </summary>
    Public Sub sytytysImuilmanLampotilakorjaus()
        If MyCal.EcuVersioDouble > 8.0 Then
            lataaKartasto(12, "Imuilman ennakkomyöhästys", 26, 1, 14646 + 0, 13646 + 0, -35, 115, 1, 1, "°C", 9000, 0, 0, 5, "%", 12.75, 0, 2, 4096 + 0, "*", 65535, 1000, 100, 1, 1, 2, 255, 255, 0)
        ElseIf MyCal.EcuVersioDouble > 7.0 Then
            If MyCal.EcuVersioDouble > 7.91 Then

                ' 5420/4420 is the same storage vastaPaine3 opens.
                lataaKartasto(12, "Imuilman ennakkomyöhästys", 26, 1, 5420 + 0, 4420 + 0, -35, 115, 1, 1, "°C", 9000, 0, 0, 5, "%", 12.75, 0, 2, 4096 + 0, "*", 65535, 1000, 100, 1, 1, 2, 255, 255, 0)
            End If
        End If


    End Sub


    ''' <summary>
    ''' Index 12 again, with a literal title. The Y header spans 0..1 with two decimals in V.
    ''' </summary>
    Public Sub sytytysNakutusKorjaus()
        lataaKartasto(12, "Nakutus sytyyksen myöhästys", 26, 1, 14698 + 0, 13698 + 0, 0, 1, 2, 1, "V", 9000, 0, 0, 5, "%", 12.75, 0, 2, 4096 + 0, "*", 65535, 1000, 100, 1, 1, 2, 255, 255, 0)

    End Sub

    ''' <summary>
    ''' Y header 6..16 V in steps of 2 with one decimal, and Z unit "us".
    ''' </summary>
    Public Sub seosAkkujannitekorjaus()

        lataaKartasto(13, kNimetTaul(25), 26, 1, 5680 + 0, 4680 + 0, 6, 16, 1, 2, "V", 9000, 0, 0, 5, "", 65535, 0, 1, 4096 + 0, "us", 65535, 1000, 100, 1, 1, 6, 255, 255, 0)
    End Sub

    ''' <summary>
    ''' An 8-cell curve with one cell per injector output (Y 1..8). Z runs -100..100 %.
    ''' </summary>
    Public Sub seosSylinterikohtainenKorjaus()
        lataaKartasto(14, kNimetTaul(26), 8, 1, 5732 + 0, 4732 + 0, 1, 8, 1, 2, "Suutinlähtö no.", 9000, 0, 0, 5, "%", 100, -100, 1, 4096 + 0, "*", 65535, 1000, 100, 1, 1, 255, 255, 255, 0)
    End Sub


    ''' <summary>
    ''' Index 15 is shared with vastaPaine1..4. This curve and those four take 3756 as both header
    ''' starts and 3..3 as the Y range.
    ''' </summary>
    Public Sub sytytysPuolanlatausaika()

        lataaKartasto(15, kNimetTaul(27), 26, 1, 5748 + 0, 4748 + 0, 3, 3, 1, 2, "rpm", 9000, 0, 0, 5, "", 65.535, 0, 2, 4096 + 0, "us", 65535, 1000, 100, 3756, 3756, 4, 7, 255, 0)

    End Sub
    ''' <summary>
    ''' vastaPaine1..4 each open their own 26-cell curve (4266, 4318, 5420, 5472), but all under
    ''' index 15. While one of them, or the coil-charge curve, is flagged open, the others only
    ''' raise that window.
    ''' </summary>
    Public Sub vastaPaine1()

        lataaKartasto(15, "vastapaine1", 26, 1, 4266 + 0, 3266 + 0, 3, 3, 1, 2, "rpm", 9000, 0, 0, 5, "", 100, 0, 1, 4096 + 0, "%", 65535, 1000, 100, 3756, 3756, 4, 7, 255, 0)

    End Sub
    Public Sub vastaPaine2()

        lataaKartasto(15, "vastapaine2", 26, 1, 4318 + 0, 3318 + 0, 3, 3, 1, 2, "rpm", 9000, 0, 0, 5, "", 100, 0, 1, 4096 + 0, "%", 65535, 1000, 100, 3756, 3756, 4, 7, 255, 0)

    End Sub
    Public Sub vastaPaine3()

        ' 5420/4420 is the same storage sytytysImuilmanLampotilakorjaus opens for versions above
        ' 7.91 up to 8.0.
        lataaKartasto(15, "vastapaine3", 26, 1, 5420 + 0, 4420 + 0, 3, 3, 1, 2, "rpm", 9000, 0, 0, 5, "", 100, 0, 1, 4096 + 0, "%", 65535, 1000, 100, 3756, 3756, 4, 7, 255, 0)

    End Sub
    Public Sub vastaPaine4()

        lataaKartasto(15, "vastapaine4", 26, 1, 5472 + 0, 4472 + 0, 3, 3, 1, 2, "rpm", 9000, 0, 0, 5, "", 100, 0, 1, 4096 + 0, "%", 65535, 1000, 100, 3756, 3756, 4, 7, 255, 0)

    End Sub

    ''' <summary>
    ''' Index 16 is shared with seosKorjausKierrosluvunMukaan_launch, which opens the same 5800
    ''' storage, and with katkontaKierrosluvunMukaan_launch.
    ''' </summary>
    Public Sub seosKorjausKierrosluvunMukaan()

        lataaKartasto(16, kNimetTaul(28), 8, 1, 5800 + 0, 4800 + 0, 0, 9000, 0, 2, "RPM", 9000, 0, 0, 5, "%", 100, -100, 1, 4096 + 0, "*", 65535, 1000, 100, 1, 1, 7, 255, 255, 0)
    End Sub

    ''' <summary>
    ''' Versions above 7.66 open an 8x3 map with a TPS x axis in [us]. From above 7.23 up to 7.66
    ''' they open 8x1 in [us]. From above 7.0 up to 7.23 they open 8x1 in [%] with Z 0..100.
    ''' </summary>
    Public Sub seosKiihdytysrikastusLisays()
        If MyCal.EcuVersioDouble > 7.0 Then
            If MyCal.EcuVersioDouble > 7.23 Then
                If MyCal.EcuVersioDouble > 7.66 Then
                    lataaKartasto(17, kNimetTaul(29) & "[us]", 8, 3, 5816 + 0, 4816 + 0, 6, 6, 0, 2, "RPM", 6, 6, 0, 5, "TPS", 65.535, 0, 2, 4096 + 0, "ms", 65535, 2560, 50, 1, 1, 7, 255, 0, 0)

                Else
                    lataaKartasto(17, kNimetTaul(29) & "[us]", 8, 1, 5816 + 0, 4816 + 0, 6, 6, 0, 2, "RPM", 6, 6, 0, 5, "", 65.535, 0, 2, 4096 + 0, "ms", 65535, 2560, 50, 1, 1, 7, 255, 0, 0)

                End If
            Else
                lataaKartasto(17, kNimetTaul(29) & "[%]", 8, 1, 5816 + 0, 4816 + 0, 6, 6, 0, 2, "RPM", 6, 6, 0, 5, "", 100, 0, 1, 4096 + 0, "%", 65535, 2560, 50, 1, 1, 7, 255, 0, 0)
            End If
        Else
            If MyCal.EcuVersioDouble > 6.0 Then
                ' Exactly 7.0 falls into this outer Else. It is not below 6.117, so it opens the
                ' 8x3 TPS variant, as do all versions from 6.117 to 7.0. Versions above 6.0 and
                ' below 6.117 open 8x1 in [us], and 6.0 or below opens [%].
                If MyCal.EcuVersioDouble < 6.117 Then
                    lataaKartasto(17, kNimetTaul(29) & "[us]", 8, 1, 5816 + 0, 4816 + 0, 6, 6, 0, 2, "RPM", 6, 6, 0, 5, "", 65.535, 0, 2, 4096 + 0, "ms", 65535, 2560, 50, 1, 1, 7, 255, 0, 0)

                Else
                    lataaKartasto(17, kNimetTaul(29) & "[us]", 8, 3, 5816 + 0, 4816 + 0, 6, 6, 0, 2, "RPM", 6, 6, 0, 5, "TPS", 65.535, 0, 2, 4096 + 0, "ms", 65535, 2560, 50, 1, 1, 7, 255, 0, 0)

                End If
            Else
                lataaKartasto(17, kNimetTaul(29) & "[%]", 8, 1, 5816 + 0, 4816 + 0, 6, 6, 0, 2, "RPM", 6, 6, 0, 5, "", 100, 0, 1, 4096 + 0, "%", 65535, 2560, 50, 1, 1, 7, 255, 0, 0)
            End If

        End If

    End Sub
    ''' <summary>
    ''' In all four branches only the title differs. " [ms]" is appended above 7.23, and above 6.58
    ''' up to 7.0; the other versions use the bare title.
    ''' </summary>
    Public Sub seosKiihdytysrikastusAika()

        If MyCal.EcuVersioDouble > 7.0 Then
            If MyCal.EcuVersioDouble > 7.23 Then
                '7.24
                lataaKartasto(18, kNimetTaul(30) & " [ms]", 8, 1, 5832 + 0, 4832 + 0, 6, 6, 0, 2, "RPM", 9000, 0, 0, 5, "", 65535, 0, 0, 4096 + 0, "kierrosta", 65535, 100, 1, 1, 1, 7, 255, 255, 0)
            Else
                '7.23
                lataaKartasto(18, kNimetTaul(30), 8, 1, 5832 + 0, 4832 + 0, 6, 6, 0, 2, "RPM", 9000, 0, 0, 5, "", 65535, 0, 0, 4096 + 0, "kierrosta", 65535, 100, 1, 1, 1, 7, 255, 255, 0)
            End If

        Else
            If MyCal.EcuVersioDouble > 6.58 Then
                lataaKartasto(18, kNimetTaul(30) & " [ms]", 8, 1, 5832 + 0, 4832 + 0, 6, 6, 0, 2, "RPM", 9000, 0, 0, 5, "", 65535, 0, 0, 4096 + 0, "kierrosta", 65535, 100, 1, 1, 1, 7, 255, 255, 0)
            Else
                lataaKartasto(18, kNimetTaul(30), 8, 1, 5832 + 0, 4832 + 0, 6, 6, 0, 2, "RPM", 9000, 0, 0, 5, "", 65535, 0, 0, 4096 + 0, "kierrosta", 65535, 100, 1, 1, 1, 7, 255, 255, 0)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same 8-cell RPM curve layout as the other acceleration-enrichment maps, with Z 0..100 %.
    ''' </summary>
    Public Sub seosKiihdytysrikastusHerkkyys()

        lataaKartasto(19, kNimetTaul(31), 8, 1, 5848 + 0, 4848 + 0, 6, 6, 0, 2, "RPM", 9000, 0, 0, 5, "", 100, 0, 1, 4096 + 0, "%", 65535, 2560, 50, 1, 1, 7, 255, 255, 0)

    End Sub

    ''' <summary>
    ''' Stages seven lower-limiter rows at PC &amp;H1090..&amp;H109C (4240..4252) and RAM 1000 lower
    ''' (3240..3252). Labels are literal text chosen by kieliValinta instead of kNimetTaulSettings
    ''' entries.
    ''' </summary>
    Public Sub rajoittimet2()

        ' kieliValinta = 1 selects the Finnish labels, and any other value the English ones.
        ' Addresses and units are the same in both branches.
        If kieliValinta = 1 Then
            'otsake ohjelma1
            lataaAsetustaulukko(1, "Alempirajoitin kytkimen asento1", &H1090, &HCA8, 1, "1/min")
            lataaAsetustaulukko(2, "Alempirajoitin kytkimen asento2", &H1092, &HCAA, 1, "1/min")
            lataaAsetustaulukko(3, "Alempirajoitin kytkimen asento3", &H1094, &HCAC, 1, "1/min")
            lataaAsetustaulukko(4, "Alempirajoitin kytkimen asento4", &H1096, &HCAE, 1, "1/min")
            lataaAsetustaulukko(5, "Alempirajoitin hystereesi", &H1098, &HCB0, 1, "1/min")
            lataaAsetustaulukko(6, "Alempirajoitin nokka-akseli asetus", &H109A, &HCB2, 1, "%")
            lataaAsetustaulukko(7, "Alempirajoitin nokka-akseli päästöviive", &H109C, &HCB4, 1, "ms")
        Else
            'otsake ohjelma1
            lataaAsetustaulukko(1, "Lower limiter value calSwitch position 1", &H1090, &HCA8, 1, "1/min")
            lataaAsetustaulukko(2, "Lower limiter value calSwitch position 2", &H1092, &HCAA, 1, "1/min")
            lataaAsetustaulukko(3, "Lower limiter value calSwitch position 3", &H1094, &HCAC, 1, "1/min")
            lataaAsetustaulukko(4, "Lower limiter value calSwitch position 4", &H1096, &HCAE, 1, "1/min")
            lataaAsetustaulukko(5, "Lower limiter control range", &H1098, &HCB0, 1, "1/min")
            lataaAsetustaulukko(6, "Lower limiter camshaft setpoint", &H109A, &HCB2, 1, "%")
            ' Rows 1..7 are all staged before the page is shown with koko 7, so no leftover slot
            ' from an earlier page is copied.
            lataaAsetustaulukko(7, "Lower limiter camshaft delay", &H109C, &HCB4, 1, "ms")
        End If

        ' A page index of its own, so that the limiter page (1) open does not stop this one.
        naytaAsetusLomake(13, kNimetTaulSettings(99), 7)
    End Sub

    ''' <summary>
    ''' Stages 12 limiter rows at PC 5864..5886 (2 bytes apart) and shows them as page 1.
    ''' </summary>
    Public Sub rajoittimet()
        'otsake ohjelma1
        lataaAsetustaulukko(1, kNimetTaulSettings(0), 5864 + 0, 4864 + 0, 1, "1/min")
        lataaAsetustaulukko(2, kNimetTaulSettings(1), 5866 + 0, 4866 + 0, 1, "1/min")
        lataaAsetustaulukko(3, kNimetTaulSettings(2), 5868 + 0, 4868 + 0, 1, "1/min")
        lataaAsetustaulukko(4, kNimetTaulSettings(3), 5870 + 0, 4870 + 0, 1, "lmode")
        lataaAsetustaulukko(5, kNimetTaulSettings(4), 5872 + 0, 4872 + 0, 1, "100=ulkoinen, muu=normal")
        lataaAsetustaulukko(6, kNimetTaulSettings(5), 5874 + 0, 4874 + 0, 1, "0=off / bar")

        ' Row 7 gets its real label above 7.66, and above 6.117 up to 7.0. Other versions see
        ' "L1.6 not in use" but keep the same addresses, so the row stays on the page. Example:
        ' 7.5 gets the placeholder, while 6.5 gets the label.
        If MyCal.EcuVersioDouble > 7.0 Then
            If MyCal.EcuVersioDouble > 7.66 Then
                lataaAsetustaulukko(7, kNimetTaulSettings(6), 5876 + 0, 4876 + 0, 1, "0=off / bar") 'tässä.
            Else
                lataaAsetustaulukko(7, "L1.6 not in use", 5876 + 0, 4876 + 0, 1, "0=off / bar") 'tässä.
            End If

        Else
            If MyCal.EcuVersioDouble > 6.117 Then
                lataaAsetustaulukko(7, kNimetTaulSettings(6), 5876 + 0, 4876 + 0, 1, "0=off / bar") 'tässä.
            Else
                lataaAsetustaulukko(7, "L1.6 not in use", 5876 + 0, 4876 + 0, 1, "0=off / bar") 'tässä.
            End If

        End If

        lataaAsetustaulukko(8, kNimetTaulSettings(7), 5878 + 0, 4878 + 0, 1, "1/min")
        lataaAsetustaulukko(9, kNimetTaulSettings(8), 5880 + 0, 4880 + 0, 1, "1/min")
        lataaAsetustaulukko(10, kNimetTaulSettings(9), 5882 + 0, 4882 + 0, 1, "(0 ruiskutus, 1 sytytys)")
        lataaAsetustaulukko(11, kNimetTaulSettings(10), 5884 + 0, 4884 + 0, 1, "1/min")
        lataaAsetustaulukko(12, kNimetTaulSettings(11), 5886 + 0, 4886 + 0, 1, "(0 ruiskutus, 1 sytytys)")


        ' Page 1 copies rows 1..12, which is exactly what was staged above.
        naytaAsetusLomake(1, kNimetTaulSettings(12), 12)
    End Sub

    ''' <summary>
    ''' Stages 10 fuel-setting rows at PC 5890..5908 and shows them as page 2.
    ''' </summary>
    Public Sub seosAsetukset()
        ' All four branches stage the same addresses; only row 5's hint differs. From 7.92 up, and
        ' from 6.131 up to below 7.0, it reads "0=off 3=map else=tps", otherwise "0=OFF muu=ON".
        ' These ranges match the ones in which seosPerus and seosKorjauskartta3D1 test the word at
        ' 5898, which is row 5's PC address.
        If MyCal.EcuVersioDouble >= 7.0 Then

            If MyCal.EcuVersioDouble >= 7.92 Then

                lataaAsetustaulukko(1, kNimetTaulSettings(13), 5890 + 0, 4890 + 0, 1, "us") 'Pulse width limiter
                lataaAsetustaulukko(2, kNimetTaulSettings(14), 5892 + 0, 4892 + 0, 1, "1/min") 'FC min RPM
                lataaAsetustaulukko(3, kNimetTaulSettings(15), 5894 + 0, 4894 + 0, 1, "1/min")
                lataaAsetustaulukko(4, kNimetTaulSettings(16), 5896 + 0, 4896 + 0, 1, "s/p")
                lataaAsetustaulukko(5, kNimetTaulSettings(17), 5898 + 0, 4898 + 0, 1, "0=off 3=map else=tps")
                lataaAsetustaulukko(6, kNimetTaulSettings(18), 5900 + 0, 4900 + 0, 1, ".5")
                lataaAsetustaulukko(7, kNimetTaulSettings(19), 5902 + 0, 4902 + 0, 1, ".6")
            Else

                lataaAsetustaulukko(1, kNimetTaulSettings(13), 5890 + 0, 4890 + 0, 1, "us") 'Pulse width limiter
                lataaAsetustaulukko(2, kNimetTaulSettings(14), 5892 + 0, 4892 + 0, 1, "1/min") 'FC min RPM
                lataaAsetustaulukko(3, kNimetTaulSettings(15), 5894 + 0, 4894 + 0, 1, "1/min")
                lataaAsetustaulukko(4, kNimetTaulSettings(16), 5896 + 0, 4896 + 0, 1, "s/p")
                lataaAsetustaulukko(5, kNimetTaulSettings(17), 5898 + 0, 4898 + 0, 1, "0=OFF muu=ON")
                lataaAsetustaulukko(6, kNimetTaulSettings(18), 5900 + 0, 4900 + 0, 1, ".5")
                lataaAsetustaulukko(7, kNimetTaulSettings(19), 5902 + 0, 4902 + 0, 1, ".6")
            End If
        Else
            If MyCal.EcuVersioDouble >= 6.131 Then

                lataaAsetustaulukko(1, kNimetTaulSettings(13), 5890 + 0, 4890 + 0, 1, "us") 'Pulse width limiter
                lataaAsetustaulukko(2, kNimetTaulSettings(14), 5892 + 0, 4892 + 0, 1, "1/min") 'FC min RPM
                lataaAsetustaulukko(3, kNimetTaulSettings(15), 5894 + 0, 4894 + 0, 1, "1/min")
                lataaAsetustaulukko(4, kNimetTaulSettings(16), 5896 + 0, 4896 + 0, 1, "s/p")
                lataaAsetustaulukko(5, kNimetTaulSettings(17), 5898 + 0, 4898 + 0, 1, "0=off 3=map else=tps")
                lataaAsetustaulukko(6, kNimetTaulSettings(18), 5900 + 0, 4900 + 0, 1, ".5")
                lataaAsetustaulukko(7, kNimetTaulSettings(19), 5902 + 0, 4902 + 0, 1, ".6")
            Else

                lataaAsetustaulukko(1, kNimetTaulSettings(13), 5890 + 0, 4890 + 0, 1, "us") 'Pulse width limiter
                lataaAsetustaulukko(2, kNimetTaulSettings(14), 5892 + 0, 4892 + 0, 1, "1/min") 'FC min RPM
                lataaAsetustaulukko(3, kNimetTaulSettings(15), 5894 + 0, 4894 + 0, 1, "1/min")
                lataaAsetustaulukko(4, kNimetTaulSettings(16), 5896 + 0, 4896 + 0, 1, "s/p")
                lataaAsetustaulukko(5, kNimetTaulSettings(17), 5898 + 0, 4898 + 0, 1, "0=OFF muu=ON")
                lataaAsetustaulukko(6, kNimetTaulSettings(18), 5900 + 0, 4900 + 0, 1, ".5")
                lataaAsetustaulukko(7, kNimetTaulSettings(19), 5902 + 0, 4902 + 0, 1, ".6")
            End If
        End If


        ' Both language branches stage the same row 8.
        If kieliValinta = 1 Then
            lataaAsetustaulukko(8, kNimetTaulSettings(187), 5904 + 0, 4904 + 0, 1, "1=ON") '.7
        Else
            lataaAsetustaulukko(8, kNimetTaulSettings(187), 5904 + 0, 4904 + 0, 1, "1=ON") '.7
        End If


        ' Rows 9 and 10 get real labels above 7.66, and above 6.58 up to 7.0. Otherwise they get
        ' "F1.8 ---" and "F1.9 ---" placeholders, but the addresses are staged in every case.
        If MyCal.EcuVersioDouble > 7.0 Then
            If MyCal.EcuVersioDouble > 7.66 Then

                lataaAsetustaulukko(9, kNimetTaulSettings(188), 5906 + 0, 4906 + 0, 1, "V") '.8
                lataaAsetustaulukko(10, kNimetTaulSettings(189), 5908 + 0, 4908 + 0, 1, "ms") '.9
            Else

                lataaAsetustaulukko(9, "F1.8 ---", 5906 + 0, 4906 + 0, 1, "V") '.8
                lataaAsetustaulukko(10, "F1.9 ---", 5908 + 0, 4908 + 0, 1, "ms") '.9
            End If
        Else
            If MyCal.EcuVersioDouble > 6.58 Then

                lataaAsetustaulukko(9, kNimetTaulSettings(188), 5906 + 0, 4906 + 0, 1, "V") '.8
                lataaAsetustaulukko(10, kNimetTaulSettings(189), 5908 + 0, 4908 + 0, 1, "ms") '.9
            Else

                lataaAsetustaulukko(9, "F1.8 ---", 5906 + 0, 4906 + 0, 1, "V") '.8
                lataaAsetustaulukko(10, "F1.9 ---", 5908 + 0, 4908 + 0, 1, "ms") '.9
            End If
        End If


        naytaAsetusLomake(2, kNimetTaulSettings(20), 10)
    End Sub

    ''' <summary>
    ''' Index 20, a 26-cell curve with Y 0..5000 mV and Z 0..25 AFR.
    ''' </summary>
    Public Sub lambdaAnturiLaajakaista()
        lataaKartasto(20, kNimetTaul(32), 26, 1, 5916 + 0, 4916 + 0, 0, 5000, 2, 2, "mV", 1000, 0, 0, 5, "", 25, 0, 2, 4096 + 0, "AFR", 65535, 1000, 100, 1, 1, 255, 255, 255, 0)
    End Sub

    ''' <summary>
    ''' Index 21, the same layout as index 20 but with Y 0..1000 mV.
    ''' </summary>
    Public Sub lambdaAnturi()

        lataaKartasto(21, kNimetTaul(33), 26, 1, 5968 + 0, 4968 + 0, 0, 1000, 2, 2, "mV", 1000, 0, 0, 5, "", 25, 0, 2, 4096 + 0, "AFR", 65535, 1000, 100, 1, 1, 255, 255, 255, 0)
    End Sub

    'map enabled
    Public Sub lambdaSaadonTavoite()

        ' Zero at 7554 selects x headers 7752 (RPM x13) and y headers 7726 (TPS x13). Anything
        ' else swaps the y headers to 7778 (MAP x13) and passes xMittaus 1. The lambda target
        ' storage 6020 is the same in both.
        dataz = readInt16MemoryStream(&H1D82)
        If dataz = 0 Then
            lataaKartasto(22, kNimetTaul(34), 13, 13, 6020 + 0, 5020 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 25, 0, 2, 4096 + 0, "AFR", 65535, 1000, 100, 7752, 7726, 0, 7, 2, 0)
        Else
            lataaKartasto(22, kNimetTaul(34), 13, 13, 6020 + 0, 5020 + 0, 2, 2, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 25, 0, 2, 4096 + 0, "AFR", 65535, 1000, 100, 7752, 7778, 1, 7, 2, 0)
        End If

    End Sub
    ''' <summary>
    ''' Unlike the maps switched by the word at 7554, this one is switched by version alone. Below
    ''' 9.04 it uses TPS headers 7726; from 9.04 up it uses MAP headers 7778 with xMittaus 1.
    ''' </summary>
    Public Sub ahtopSaatoPWMoletus()

        If MyCal.EcuVersioDouble < 9.04 Then
            lataaKartasto(23, kNimetTaul(37), 13, 13, 6358 + 0, 5358 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, 0, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7726, 0, 7, 255, 0)
        Else
            lataaKartasto(23, kNimetTaul(37), 13, 13, 6358 + 0, 5358 + 0, 2, 2, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, 0, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7778, 1, 7, 255, 0)
        End If

    End Sub

    ''' <summary>
    ''' Opens the 13x13 boost target map as index 24. Its headers are always 7752/7726; only its Z
    ''' range follows stored settings.
    ''' </summary>
    Public Sub ahtopSaatoTavoite()
        'map seuranta pulsator asetus kartta
        Dim rpmMuunnos As Double
        Dim tpsMuunnos As Double
        Dim x1 As Integer
        Dim y1 As Integer

        tpsMuunnos = 0
        rpmMuunnos = 0
        ' 7560 is perusAsetukset row 4. A value of 1 derives the Z range from rows 5 and 6 (7562,
        ' 7564); any other value uses the fixed range -1..3.15.
        dataz = readInt16MemoryStream(7560)
        If dataz = 1 Then 'seurataan map
            x1 = readInt16MemoryStream(7562)
            y1 = readInt16MemoryStream(7564)
            ' "/" divides in floating point, so nothing is truncated. For example, x1 = 2500 gives
            ' 1.5 and y1 = 4150 gives 3.15. The value from 7562 becomes the Z minimum and the
            ' value from 7564 the Z maximum. With 0 and 4150 stored, the result equals the fixed
            ' branch.
            tpsMuunnos = ((x1 / 1000) - 1)
            rpmMuunnos = ((y1 / 1000) - 1)
            lataaKartasto(24, kNimetTaul(38), 13, 13, 6696 + 0, 5696 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", rpmMuunnos, tpsMuunnos, 2, 4096 + 0, "bar", 65535, 1000, 100, 7752, 7726, 0, 7, 2, 0)
        Else 'seurataan tps
            lataaKartasto(24, kNimetTaul(38), 13, 13, 6696 + 0, 5696 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 3.15, -1, 2, 4096 + 0, "bar", 65535, 1000, 100, 7752, 7726, 0, 7, 2, 0)
        End If

    End Sub

    ''' <summary>
    ''' Opens index 25, a 13x13 fuel correction map at 7034. The variant depends on the version and
    ''' on the word at 5898 (seosAsetukset row 5).
    ''' </summary>
    Public Sub seosKorjauskartta3D1()
        dataz = readInt16MemoryStream(5898)
        If MyCal.EcuVersioDouble >= 7.0 Then
            If MyCal.EcuVersioDouble >= 7.92 Then
                ' A value of 3 selects MAP headers 7778 with xMittaus 1, Z -100..300 and flag
                ' argument 255. Anything else selects TPS headers 7726, Z -100..100 and flag
                ' argument 8.
                If dataz = 3 Then
                    lataaKartasto(25, kNimetTaul(39), 13, 13, 7034 + 0, 6034 + 0, 2, 2, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 300, -100, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7778, 1, 7, 255, 0)
                Else
                    lataaKartasto(25, kNimetTaul(39), 13, 13, 7034 + 0, 6034 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, -100, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7726, 0, 7, 8, 0)
                End If
            Else
                ' From 7.0 up to below 7.92, and below 6.131, the value at 5898 is ignored and the
                ' TPS variant opens.
                lataaKartasto(25, kNimetTaul(39), 13, 13, 7034 + 0, 6034 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, -100, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7726, 0, 7, 8, 0)
            End If

        Else
            If MyCal.EcuVersioDouble >= 6.131 Then
                If dataz = 3 Then
                    lataaKartasto(25, kNimetTaul(39), 13, 13, 7034 + 0, 6034 + 0, 2, 2, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 300, -100, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7778, 1, 7, 255, 0)
                Else
                    lataaKartasto(25, kNimetTaul(39), 13, 13, 7034 + 0, 6034 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, -100, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7726, 0, 7, 8, 0)
                End If

            Else
                lataaKartasto(25, kNimetTaul(39), 13, 13, 7034 + 0, 6034 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, -100, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7726, 0, 7, 8, 0)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Both the labels and the title come from kNimetTaul rather than kNimetTaulSettings. This
    ''' stages two rows at 4208 and 4210 for page 12.
    ''' </summary>
    Public Sub monikarttaValintaAsetukset()

        lataaAsetustaulukko(1, kNimetTaul(46), 4208 + 0, 3208 + 0, 1, "ON / OFF..")'86
        lataaAsetustaulukko(2, kNimetTaul(47), 4210 + 0, 3210 + 0, 1, "ON / OFF")'87
        naytaAsetusLomake(12, kNimetTaul(48), 2)
    End Sub

    ''' <summary>
    ''' Stages 20 lambda-control rows at PC 7372..7410 and shows all 20 as page 3.
    ''' </summary>
    Public Sub seosLambdaSaadonAsetukset()

        lataaAsetustaulukko(1, kNimetTaulSettings(21), 7372 + 0, 6372 + 0, 1, "0=OFF muu=ON") 'on/off 1c
        lataaAsetustaulukko(2, kNimetTaulSettings(22), 7374 + 0, 6374 + 0, 1, "ms")
        lataaAsetustaulukko(3, kNimetTaulSettings(23), 7376 + 0, 6376 + 0, 1, "0=NB muu=WB")
        lataaAsetustaulukko(4, kNimetTaulSettings(24), 7378 + 0, 6378 + 0, 1, "%*")
        lataaAsetustaulukko(5, kNimetTaulSettings(25), 7380 + 0, 6380 + 0, 1, "%*") 'TPS adaptive houdot raja%
        lataaAsetustaulukko(6, kNimetTaulSettings(26), 7382 + 0, 6382 + 0, 1, "-")
        lataaAsetustaulukko(7, kNimetTaulSettings(27), 7384 + 0, 6384 + 0, 1, "-")
        lataaAsetustaulukko(8, kNimetTaulSettings(28), 7386 + 0, 6386 + 0, 1, "s") 'ahtopaine seuranta tasta jarrutuksilanlukeutuminen
        lataaAsetustaulukko(9, kNimetTaulSettings(29), 7388 + 0, 6388 + 0, 1, "oC") 'jäähtymiserojen lukeutuminen aikoja muuttamalla
        lataaAsetustaulukko(10, kNimetTaulSettings(30), 7390 + 0, 6390 + 0, 1, "1/min") 'jarrutusPicPWM
        lataaAsetustaulukko(11, kNimetTaulSettings(31), 7392 + 0, 6392 + 0, 1, "V")
        lataaAsetustaulukko(12, kNimetTaulSettings(32), 7394 + 0, 6394 + 0, 1, "bar")
        lataaAsetustaulukko(13, kNimetTaulSettings(33), 7396 + 0, 6396 + 0, 1, "ON / OFF") 'resetit
        lataaAsetustaulukko(14, kNimetTaulSettings(34), 7398 + 0, 6398 + 0, 1, "ON / OFF")
        lataaAsetustaulukko(15, kNimetTaulSettings(35), 7400 + 0, 6400 + 0, 1, "ON / OFF")
        lataaAsetustaulukko(16, kNimetTaulSettings(36), 7402 + 0, 6402 + 0, 1, "ON / OFF")
        lataaAsetustaulukko(17, kNimetTaulSettings(37), 7404 + 0, 6404 + 0, 1, "1 / 2")
        lataaAsetustaulukko(18, kNimetTaulSettings(38), 7406 + 0, 6406 + 0, 1, "1 / 2")
        lataaAsetustaulukko(19, kNimetTaulSettings(39), 7408 + 0, 6408 + 0, 1, "1 / 2")
        lataaAsetustaulukko(20, kNimetTaulSettings(40), 7410 + 0, 6410 + 0, 1, "1 / 2")
        naytaAsetusLomake(3, kNimetTaulSettings(41), 20)
    End Sub

    ''' <summary>
    ''' The label indexes jump from 48 to 181..183 while the addresses continue evenly from 7424 to
    ''' 7442. The page shows 10 rows as page 4.
    ''' </summary>
    Public Sub sytytysAsetukset()

        lataaAsetustaulukko(1, kNimetTaulSettings(42), 7424 + 0, 6424 + 0, 1, "o") 'myohastys asetus. 2
        lataaAsetustaulukko(2, kNimetTaulSettings(43), 7426 + 0, 6426 + 0, 1, "0=OFF muu=ON")
        lataaAsetustaulukko(3, kNimetTaulSettings(44), 7428 + 0, 6428 + 0, 1, "1/min")
        lataaAsetustaulukko(4, kNimetTaulSettings(45), 7430 + 0, 6430 + 0, 1, "ms")
        lataaAsetustaulukko(5, kNimetTaulSettings(46), 7432 + 0, 6432 + 0, 1, "1=force else=switch")
        lataaAsetustaulukko(6, kNimetTaulSettings(47), 7434 + 0, 6434 + 0, 1, "V")
        lataaAsetustaulukko(7, kNimetTaulSettings(48), 7436 + 0, 6436 + 0, 1, "V")
        lataaAsetustaulukko(8, kNimetTaulSettings(181), 7438 + 0, 6438 + 0, 1, "ms")
        lataaAsetustaulukko(9, kNimetTaulSettings(182), 7440 + 0, 6440 + 0, 1, "o")
        lataaAsetustaulukko(10, kNimetTaulSettings(183), 7442 + 0, 6442 + 0, 1, "1/min")
        naytaAsetusLomake(4, kNimetTaulSettings(49), 10)
    End Sub



    ''' <summary>
    ''' Index 26 again, with Y 0..3 in steps of 2 with two decimals and Z in AFR.
    ''' </summary>
    Public Sub seosLambdaSaadonVahvistus()

        lataaKartasto(26, kNimetTaul(36), 26, 1, 7450 + 0, 6450 + 0, 0, 3, 2, 2, "", 1000, 0, 0, 5, "", 65535, 0, 0, 10, "AFR", 65535, 10, 1, 1, 1, 255, 255, 255, 0)
    End Sub

    ''' <summary>
    ''' Index 26 again, at 14750. It passes 2 Z decimals with a 0..100 range and "RPM" as the Z
    ''' unit.
    ''' </summary>
    Public Sub tyhjakayntiSaadonVahvistus()

        lataaKartasto(26, "tkvahvistus", 26, 1, 14750 + 0, 13750 + 0, 0, 300, 0, 0, "", 1000, 0, 0, 5, "", 100, 0, 2, 10, "RPM", 65535, 1000, 100, 1, 1, 255, 255, 255, 0)
    End Sub


    ''' <summary>
    ''' Opens index 27, the 26-entry MAP list at 7502 that the bar variants of the 26x26 maps use as
    ''' y headers. Its Z range comes from the same 7560/7562/7564 logic as ahtopSaatoTavoite.
    ''' </summary>
    Public Sub kartastojenKuormituspisteetMap()
        'map seuranta pulsator asetus kartta
        Dim rpmMuunnos As Double
        Dim tpsMuunnos As Double
        Dim x1 As Integer
        Dim y1 As Integer

        tpsMuunnos = 0
        rpmMuunnos = 0
        dataz = readInt16MemoryStream(7560)
        If dataz = 1 Then 'seurataan map
            x1 = readInt16MemoryStream(7562)
            y1 = readInt16MemoryStream(7564)
            tpsMuunnos = ((x1 / 1000) - 1)
            rpmMuunnos = ((y1 / 1000) - 1)

            lataaKartasto(27, kNimetTaul(2), 26, 1, 7502 + 0, 6502 + 0, 1, 26, 0, 1, ".", 9000, 0, 0, 5000, "", rpmMuunnos, tpsMuunnos, 2, 4096 + 0, "bar", 65535, 1000, 100, 1, 1, 255, 255, 255, 9)
        Else 'seurataan tps

            lataaKartasto(27, kNimetTaul(2), 26, 1, 7502 + 0, 6502 + 0, 1, 26, 0, 1, ".", 9000, 0, 0, 5000, "", 3.15, -1, 2, 4096 + 0, "bar", 65535, 1000, 100, 1, 1, 255, 255, 255, 9)
        End If

    End Sub

    ''' <summary>
    ''' Index 18 is shared with seosKiihdytysrikastusAika. This opens the 8-cell curve at 8934 with
    ''' Z 0..5000 mV.
    ''' </summary>
    Public Sub nakutusJannitetaso()
        lataaKartasto(18, "nakutus V", 8, 1, 8934 + 0, 7934 + 0, 6, 6, 0, 2, "RPM", 9000, 0, 0, 5, "", 5000, 0, 0, 4096 + 0, "mV", 65535, 100, 1, 1, 1, 7, 255, 255, 0)

    End Sub

    ''' <summary>
    ''' Uses literal labels and title instead of kNimetTaulSettings. It stages six rows at
    ''' 4856..4866 and shows them as page 44, which is within the 0..50 range of
    ''' naytaAsetusTaulukko.
    ''' </summary>
    Public Sub nakutusPerusAsetukset()

        lataaAsetustaulukko(1, "ON / OFF", 4856 + 0, 3856 + 0, 1, "ON / OFF")
        lataaAsetustaulukko(2, "Band-pass center frequency", 4858 + 0, 3858 + 0, 1, "kHz.f")
        lataaAsetustaulukko(3, "Gain", 4860 + 0, 3860 + 0, 1, "gain")
        lataaAsetustaulukko(4, "Integration time constant", 4862 + 0, 3862 + 0, 1, "us..")
        lataaAsetustaulukko(5, "Herkkyys", 4864 + 0, 3864 + 0, 1, "")
        lataaAsetustaulukko(6, "Myöhästys paluu", 4866 + 0, 3866 + 0, 1, "ms")
        naytaAsetusLomake(44, "nakutus perus asetukset", 6)

    End Sub

    ''' <summary>
    ''' Seven rows at PC 7554..7566 shown as page 5. Rows 1, 4, 5 and 6 sit at the addresses that
    ''' other methods here read directly: 7554 (&amp;H1D82), 7560, 7562 and 7564.
    ''' </summary>
    Public Sub perusAsetukset()

        lataaAsetustaulukko(1, kNimetTaulSettings(50), 7554 + 0, 6554 + 0, 1, "0=tps, 1=map") '1A
        lataaAsetustaulukko(2, kNimetTaulSettings(51), 7556 + 0, 6556 + 0, 1, "1/min")
        lataaAsetustaulukko(3, kNimetTaulSettings(52), 7558 + 0, 6558 + 0, 1, "V")
        lataaAsetustaulukko(4, kNimetTaulSettings(53), 7560 + 0, 6560 + 0, 1, "d/e")
        lataaAsetustaulukko(5, kNimetTaulSettings(54), 7562 + 0, 6562 + 0, 1, "bar.x")
        lataaAsetustaulukko(6, kNimetTaulSettings(55), 7564 + 0, 6564 + 0, 1, "bar.x")
        lataaAsetustaulukko(7, kNimetTaulSettings(56), 7566 + 0, 6566 + 0, 1, "1/min")
        naytaAsetusLomake(5, kNimetTaulSettings(57), 7)
    End Sub

    ''' <summary>
    ''' Page 11. Rows 1..5 are always staged; the version decides whether 19 datalog rows follow.
    ''' </summary>
    Public Sub tkeruuAsetukset()

        lataaAsetustaulukko(1, kNimetTaulSettings(58), 4156 + 0, 3156 + 0, 1, "V") '3c
        lataaAsetustaulukko(2, kNimetTaulSettings(59), 4158 + 0, 3158 + 0, 1, "1/min")
        lataaAsetustaulukko(3, kNimetTaulSettings(60), 4160 + 0, 3160 + 0, 1, "bar")
        lataaAsetustaulukko(4, kNimetTaulSettings(61), 4162 + 0, 3162 + 0, 1, "ms")
        lataaAsetustaulukko(5, kNimetTaulSettings(62), 4164 + 0, 3164 + 0, 1, "...") '40
        'havainnointilokin datamuutokset tasta eteenpain.
        If MyCal.EcuVersioDouble > 8.0 Then
            lataaAsetustaulukko(6, "S1.5 datalog channel 21", 4166 + 0, 3166 + 0, 1, "log")
            lataaAsetustaulukko(7, "S1.6 datalog channel 22", 4168 + 0, 3168 + 0, 1, "log")
            lataaAsetustaulukko(8, "S1.7 datalog channel 23", 4170 + 0, 3170 + 0, 1, "log")
            lataaAsetustaulukko(9, "S1.8 datalog channel 24", 4172 + 0, 3172 + 0, 1, "log")
            lataaAsetustaulukko(10, "S1.9 datalog channel 25", 4174 + 0, 3174 + 0, 1, "log")
            lataaAsetustaulukko(11, "S2.0 datalog channel 26", 4176 + 0, 3176 + 0, 1, "log")
            lataaAsetustaulukko(12, "S2.1 datalog channel 27", 4178 + 0, 3178 + 0, 1, "log")
            lataaAsetustaulukko(13, "S2.2 datalog channel 28", 4180 + 0, 3180 + 0, 1, "log")
            lataaAsetustaulukko(14, "S2.3 datalog channel 29", 4182 + 0, 3182 + 0, 1, "log")
            lataaAsetustaulukko(15, "S2.4 datalog channel 30", 4184 + 0, 3184 + 0, 1, "log")
            lataaAsetustaulukko(16, "S2.5 datalog channel 31", 4186 + 0, 3186 + 0, 1, "log")
            lataaAsetustaulukko(17, "S2.6 datalog channel 32", 4188 + 0, 3188 + 0, 1, "log")
            lataaAsetustaulukko(18, "S2.7 datalog channel 33", 4190 + 0, 3190 + 0, 1, "log")
            lataaAsetustaulukko(19, "S2.8 datalog channel 34", 4192 + 0, 3192 + 0, 1, "log")
            lataaAsetustaulukko(20, "S2.9 datalog channel 35", 4194 + 0, 3194 + 0, 1, "log")
            lataaAsetustaulukko(21, "S3.0 datalog channel 36", 4196 + 0, 3196 + 0, 1, "log")
            lataaAsetustaulukko(22, "S3.1 datalog channel 37", 4198 + 0, 3198 + 0, 1, "log")
            lataaAsetustaulukko(23, "S3.2 datalog channel 38", 4200 + 0, 3200 + 0, 1, "log")
            lataaAsetustaulukko(24, "S3.3 datalog channel 39", 4202 + 0, 3202 + 0, 1, "log")
            naytaAsetusLomake(11, kNimetTaulSettings(63), 24) '40

        Else
            ' Only rows 1..5 are copied, so any rows 6..24 staged by an earlier call do not reach
            ' this page.
            naytaAsetusLomake(11, kNimetTaulSettings(63), 5)
        End If
    End Sub

    ''' <summary>
    ''' Page 6, 13 rows at 7580..7604. ecuTulotAsetukset also uses page index 6, so while one of
    ''' them is open the other only raises it.
    ''' </summary>
    Public Sub lahdotAsetukset()

        lataaAsetustaulukko(1, kNimetTaulSettings(64), 7580 + 0, 6580 + 0, 1, "0,1,2,3...")  '29
        lataaAsetustaulukko(2, kNimetTaulSettings(65), 7582 + 0, 6582 + 0, 1, "1/min")
        lataaAsetustaulukko(3, kNimetTaulSettings(66), 7584 + 0, 6584 + 0, 1, "1/min")

        lataaAsetustaulukko(4, kNimetTaulSettings(67), 7586 + 0, 6586 + 0, 1, "0,1,2,3...")
        lataaAsetustaulukko(5, kNimetTaulSettings(68), 7588 + 0, 6588 + 0, 1, "1/min")
        lataaAsetustaulukko(6, kNimetTaulSettings(69), 7590 + 0, 6590 + 0, 1, "1/min")

        lataaAsetustaulukko(7, "CAN Broadcast ON/OFF", 7592 + 0, 6592 + 0, 1, "ON/OFF can")
        lataaAsetustaulukko(8, "CAN Broadcast speed", 7594 + 0, 6594 + 0, 1, "ms")
        lataaAsetustaulukko(9, kNimetTaulSettings(184), 7596 + 0, 6596 + 0, 1, "0,1,2,3...")
        lataaAsetustaulukko(10, kNimetTaulSettings(185), 7598 + 0, 6598 + 0, 1, "1/min")
        lataaAsetustaulukko(11, kNimetTaulSettings(186), 7600 + 0, 6600 + 0, 1, "1/min")
        'uusi output lisatty 130913
        lataaAsetustaulukko(12, "Output4", 7602 + 0, 6602 + 0, 1, "1/min")
        lataaAsetustaulukko(13, "Output4:value", 7604 + 0, 6604 + 0, 1, "%")


        naytaAsetusLomake(6, kNimetTaulSettings(70), 13)
    End Sub
    ''' <summary>
    ''' Six input rows at 4840..4850, under page index 6, which is shared with lahdotAsetukset.
    ''' </summary>
    Public Sub ecuTulotAsetukset()
        lataaAsetustaulukko(1, kNimetTaulSettings(145), 4840 + 0, 3840 + 0, 1, "ON/OFF")
        lataaAsetustaulukko(2, kNimetTaulSettings(146), 4842 + 0, 3842 + 0, 1, "1/min")
        lataaAsetustaulukko(3, kNimetTaulSettings(147), 4844 + 0, 3844 + 0, 1, "ms")

        lataaAsetustaulukko(4, kNimetTaulSettings(148), 4846 + 0, 3846 + 0, 1, "1/min")
        lataaAsetustaulukko(5, kNimetTaulSettings(149), 4848 + 0, 3848 + 0, 1, "1/min")
        lataaAsetustaulukko(6, kNimetTaulSettings(150), 4850 + 0, 3850 + 0, 1, "1/min")
        naytaAsetusLomake(6, kNimetTaulSettings(144), 6)
    End Sub
    ''' <summary>
    ''' Thirteen camshaft-1 rows at PC 4872..4896, labels 151..163, page 14.
    ''' </summary>
    Public Sub nokka1asetukset()
        lataaAsetustaulukko(1, kNimetTaulSettings(151), 4872 + 0, 3872 + 0, 1, "ON/OFF")
        lataaAsetustaulukko(2, kNimetTaulSettings(152), 4874 + 0, 3874 + 0, 1, "")
        lataaAsetustaulukko(3, kNimetTaulSettings(153), 4876 + 0, 3876 + 0, 1, "nMode1")
        lataaAsetustaulukko(4, kNimetTaulSettings(154), 4878 + 0, 3878 + 0, 1, "ms")

        lataaAsetustaulukko(5, kNimetTaulSettings(155), 4880 + 0, 3880 + 0, 1, "")
        lataaAsetustaulukko(6, kNimetTaulSettings(156), 4882 + 0, 3882 + 0, 1, "")
        lataaAsetustaulukko(7, kNimetTaulSettings(157), 4884 + 0, 3884 + 0, 1, "")
        lataaAsetustaulukko(8, kNimetTaulSettings(158), 4886 + 0, 3886 + 0, 1, "0=normal, muu=invertoitu")

        lataaAsetustaulukko(9, kNimetTaulSettings(159), 4888 + 0, 3888 + 0, 1, "%")
        lataaAsetustaulukko(10, kNimetTaulSettings(160), 4890 + 0, 3890 + 0, 1, "")
        lataaAsetustaulukko(11, kNimetTaulSettings(161), 4892 + 0, 3892 + 0, 1, "")
        lataaAsetustaulukko(12, kNimetTaulSettings(162), 4894 + 0, 3894 + 0, 1, "")
        lataaAsetustaulukko(13, kNimetTaulSettings(163), 4896 + 0, 3896 + 0, 1, "")
        naytaAsetusLomake(14, kNimetTaulSettings(164), 13)

    End Sub

    ''' <summary>
    ''' Camshaft-2 rows continue directly after camshaft 1, at 4898..4922 with labels 165..177, on
    ''' page 15.
    ''' </summary>
    Public Sub nokka2asetukset()
        lataaAsetustaulukko(1, kNimetTaulSettings(165), 4898 + 0, 3898 + 0, 1, "ON/OFF")
        lataaAsetustaulukko(2, kNimetTaulSettings(166), 4900 + 0, 3900 + 0, 1, "")
        lataaAsetustaulukko(3, kNimetTaulSettings(167), 4902 + 0, 3902 + 0, 1, "nMode1")
        lataaAsetustaulukko(4, kNimetTaulSettings(168), 4904 + 0, 3904 + 0, 1, "ms")

        lataaAsetustaulukko(5, kNimetTaulSettings(169), 4906 + 0, 3906 + 0, 1, "")
        lataaAsetustaulukko(6, kNimetTaulSettings(170), 4908 + 0, 3908 + 0, 1, "")
        lataaAsetustaulukko(7, kNimetTaulSettings(171), 4910 + 0, 3910 + 0, 1, "")
        lataaAsetustaulukko(8, kNimetTaulSettings(172), 4912 + 0, 3912 + 0, 1, "0=normal, muu=invertoitu")

        lataaAsetustaulukko(9, kNimetTaulSettings(173), 4914 + 0, 3914 + 0, 1, "%")
        lataaAsetustaulukko(10, kNimetTaulSettings(174), 4916 + 0, 3916 + 0, 1, "")
        lataaAsetustaulukko(11, kNimetTaulSettings(175), 4918 + 0, 3918 + 0, 1, "")
        lataaAsetustaulukko(12, kNimetTaulSettings(176), 4920 + 0, 3920 + 0, 1, "")
        lataaAsetustaulukko(13, kNimetTaulSettings(177), 4922 + 0, 3922 + 0, 1, "")
        naytaAsetusLomake(15, kNimetTaulSettings(178), 13)
    End Sub

    ''' <summary>
    ''' Index 26 again. It holds the 26 words at 4924, directly after the camshaft-2 settings.
    ''' </summary>
    Public Sub nokka1saadonVahvistus()

        lataaKartasto(26, kNimetTaul(50), 26, 1, 4924 + 0, 3924 + 0, 0, 12, 1, 2, "%", 1000, 0, 0, 5, "", 65535, 0, 0, 10, "", 65535, 100, 1, 1, 1, 255, 255, 255, 0)
    End Sub

    ''' <summary>
    ''' Index 49 is also used by ahtopSaatoTavoite2 and nokka2asetusarvo, and nokka2asetusarvo
    ''' shares this title too. While one of them is flagged open, the others only raise it.
    ''' </summary>
    Public Sub nokka1asetusarvo()
        lataaKartasto(49, kNimetTaulSettings(179), 13, 13, 5012 + 0, 4012 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, 0, 0, 4096 + 0, "%", 65535, 1000, 100, 7752, 7726, 0, 7, 255, 0)
    End Sub

    ''' <summary>
    ''' Index 5 again, shared with kaynnistysRuiskutusaika. This is an 8-cell curve at 4976 with a
    ''' -35..60 header.
    ''' </summary>
    Public Sub kaynnistysRuiskutusPrimary()

        lataaKartasto(5, kNimetTaul(7), 8, 1, 4976 + 0, 3976 + 0, -35, 60, 1, 1, "C", 9000, 0, 0, 5, "", 65.535, 0, 2, 4096 + 0, "", 65535, 1000, 100, 3756, 3704, 0, 255, 3, 0)
    End Sub

    ''' <summary>
    ''' Y header 400..10400 in steps of 2, and Z 0..100 % with two decimals.
    ''' </summary>
    Public Sub seosRuiskutusMoottorijarrutuksessa()
        lataaKartasto(28, kNimetTaul(40), 26, 1, 7606 + 0, 6606 + 0, 400, 10400, 0, 2, "", 1000, 0, 0, 5, "", 100, 0, 2, 10, "%", 65535, 2000, 200, 1, 1, 7, 255, 1, 0)
    End Sub


    ''' <summary>
    ''' Eight idle-air-valve rows at 7658..7672 shown as page 7.
    ''' </summary>
    Public Sub lisailmaventtiiliAsetukset()

        lataaAsetustaulukko(1, kNimetTaulSettings(71), 7658 + 0, 6658 + 0, 1, "hz..") '69    'siirto                     6c03
        lataaAsetustaulukko(2, kNimetTaulSettings(72), 7660 + 0, 6660 + 0, 1, "%")  'siirto                          6c06
        lataaAsetustaulukko(3, kNimetTaulSettings(73), 7662 + 0, 6662 + 0, 1, "%") 'siirto                           6c07
        lataaAsetustaulukko(4, kNimetTaulSettings(74), 7664 + 0, 6664 + 0, 1, "1/min")  'siirto                      6c08
        lataaAsetustaulukko(5, kNimetTaulSettings(75), 7666 + 0, 6666 + 0, 1, "0=normal, muu=invertoitu")  'siirto  6c09
        lataaAsetustaulukko(6, kNimetTaulSettings(76), 7668 + 0, 6668 + 0, 1, "0=OFF muu=ON") 'siirto               6c0a
        lataaAsetustaulukko(7, kNimetTaulSettings(77), 7670 + 0, 6670 + 0, 1, "%")  'siirto                         6c0b
        lataaAsetustaulukko(8, kNimetTaulSettings(78), 7672 + 0, 6672 + 0, 1, "ms") 'siirto                        6c0c
        naytaAsetusLomake(7, kNimetTaulSettings(79), 8)

    End Sub

    ''' <summary>
    ''' Index 29, a 26-cell curve at 7674, placed directly after the page-7 rows.
    ''' </summary>
    Public Sub lisailmaventtiiliPulssisuhdeOletus()

        lataaKartasto(29, kNimetTaul(41), 26, 1, 7674 + 0, 6674 + 0, -35, 115, 0, 2, "°C", 1000, 0, 0, 5, "", 100, 0, 2, 10, "%", 65535, 2000, 200, 1, 1, 5, 255, 255, 0)
    End Sub

    ''' <summary>
    ''' Index 39, a 6-cell curve at 4144 that takes 3756, the RPM list, for both header starts.
    ''' </summary>
    Public Sub lisailmaventtiiliRpmKorjaus()
        lataaKartasto(39, kNimetTaul(42), 6, 1, 4144 + 0, 3144 + 0, 3, 3, 2, 2, "1/min", 65535, 0, 0, 5, "", 100, -100, 2, 10, "%", 65535, 2000, 200, 3756, 3756, 7, 7, 255, 1)
    End Sub

    'lähdön kartastojen tavoite sähkökaasu
    Public Sub kartastojenKuormituspisteetTPSx13()
        ' Opens index 30, the 13-entry TPS list at 7726. The 13x13 maps use it as y headers in
        ' their TPS variants.
        lataaKartasto(30, kNimetTaul(4), 13, 1, 7726 + 0, 6726 + 0, 1, 13, 0, 1, ".", 9000, 0, 0, 5000, "", 5, 0, 2, 4096 + 0, "V", 65535, 1000, 100, 1, 1, 255, 255, 255, 9)
    End Sub

    Public Sub kartastojenRPMpisteetx13()
        ' Opens index 31, the 13-entry RPM list at 7752. Every 13x13 map here uses it as x
        ' headers.
        lataaKartasto(31, kNimetTaul(5), 13, 1, 7752 + 0, 6752 + 0, 1, 13, 0, 1, ".", 9000, 0, 0, 5, "", 65535, 0, 0, 4096 + 0, "", 65535, 1000, 100, 1, 1, 255, 255, 255, 9)
    End Sub

    ''' <summary>
    ''' Opens index 32, the 13-entry MAP list at 7778 that the MAP variants of the 13x13 maps use.
    ''' It uses the same Z-range logic from 7560/7562/7564 as ahtopSaatoTavoite.
    ''' </summary>
    Public Sub kartastojenKuormituspisteetMapx13()
        Dim rpmMuunnos As Double
        Dim tpsMuunnos As Double
        Dim x1 As Integer
        Dim y1 As Integer

        tpsMuunnos = 0
        rpmMuunnos = 0

        dataz = readInt16MemoryStream(7560)
        If dataz = 1 Then 'seurataan map
            x1 = readInt16MemoryStream(7562)
            y1 = readInt16MemoryStream(7564)
            tpsMuunnos = ((x1 / 1000) - 1)
            rpmMuunnos = ((y1 / 1000) - 1)
            lataaKartasto(32, kNimetTaul(6), 13, 1, 7778 + 0, 6778 + 0, 1, 13, 0, 1, ".", 9000, 0, 0, 5000, "", rpmMuunnos, tpsMuunnos, 2, 4096 + 0, "bar", 65535, 1000, 100, 1, 1, 255, 255, 255, 9)
        Else 'seurataan tps
            lataaKartasto(32, kNimetTaul(6), 13, 1, 7778 + 0, 6778 + 0, 1, 13, 0, 1, ".", 9000, 0, 0, 5000, "", 3.15, -1, 2, 4096 + 0, "bar", 65535, 1000, 100, 1, 1, 255, 255, 255, 9)
        End If
    End Sub

    ''' <summary>
    ''' Index 33, a 26-cell curve at 7804 with Z in rpm.
    ''' </summary>
    Public Sub joutokaynninSaatoRpmAsetus()


        lataaKartasto(33, kNimetTaul(43), 26, 1, 7804 + 0, 6804 + 0, -35, 115, 0, 2, "°C", 1000, 0, 0, 5, "", 65535, 0, 0, 10, "rpm", 65535, 2000, 200, 1, 1, 5, 255, 255, 0)
    End Sub

    ''' <summary>
    ''' Eight wastegate rows at 8096..8110 for page 8. ahtopainesaadonAsetukset uses page 8 too.
    ''' </summary>
    Public Sub lahtoHukkaportinAsetukset()
        lataaAsetustaulukko(1, "Avauspaine %, asennolla 1", 8096 + 0, 7096 + 0, 1, "%")
        lataaAsetustaulukko(2, "Avauspaine %, asennolla 2", 8098 + 0, 7098 + 0, 1, "%")
        lataaAsetustaulukko(3, "Avauspaine %, asennolla 3", 8100 + 0, 7100 + 0, 1, "%")
        lataaAsetustaulukko(4, "Avauspaine %, asennolla 4", 8102 + 0, 7102 + 0, 1, "%")

        lataaAsetustaulukko(5, "Sulkupaine %, asennolla 1", 8104 + 0, 7104 + 0, 1, "%")
        lataaAsetustaulukko(6, "Sulkupaine %, asennolla 2", 8106 + 0, 7106 + 0, 1, "%")
        lataaAsetustaulukko(7, "Sulkupaine %, asennolla 3", 8108 + 0, 7108 + 0, 1, "%")
        lataaAsetustaulukko(8, "Sulkupaine %, asennolla 4", 8110 + 0, 7110 + 0, 1, "%")
        ' All eight rows are staged first, but above 7.5 only row 1 is copied into the page.
        ' Example: version 7.6 shows only the first opening-pressure row.
        If MyCal.EcuVersioDouble > 7.5 Then
            naytaAsetusLomake(8, "Hukkaportin asetukset Lähtö", 1)
        Else
            naytaAsetusLomake(8, "Hukkaportin asetukset Lähtö", 8)
        End If

    End Sub

    ''' <summary>
    ''' Eight boost-control rows at 7856..7870 under page index 8, which is shared with
    ''' lahtoHukkaportinAsetukset.
    ''' </summary>
    Public Sub ahtopainesaadonAsetukset()

        lataaAsetustaulukko(1, kNimetTaulSettings(80), 7856 + 0, 6856 + 0, 1, "ms")
        lataaAsetustaulukko(2, kNimetTaulSettings(81), 7858 + 0, 6858 + 0, 1, "%")
        lataaAsetustaulukko(3, kNimetTaulSettings(82), 7860 + 0, 6860 + 0, 1, "%")
        lataaAsetustaulukko(4, kNimetTaulSettings(83), 7862 + 0, 6862 + 0, 1, "bar.")
        lataaAsetustaulukko(5, kNimetTaulSettings(84), 7864 + 0, 6864 + 0, 1, "0=normal, muu=invertoitu")

        lataaAsetustaulukko(6, kNimetTaulSettings(85), 7866 + 0, 6866 + 0, 1, "0=OFF muu=ON")
        lataaAsetustaulukko(7, kNimetTaulSettings(86), 7868 + 0, 6868 + 0, 1, "%")
        lataaAsetustaulukko(8, kNimetTaulSettings(87), 7870 + 0, 6870 + 0, 1, "%")
        naytaAsetusLomake(8, kNimetTaulSettings(88), 8)
    End Sub


    ''' <summary>
    ''' Fifteen trigger rows at 7872..7900 shown as page 9. Rows 14 and 15 use literal labels.
    ''' </summary>
    Public Sub triggerAsetukset()

        lataaAsetustaulukko(1, kNimetTaulSettings(89), 7872 + 0, 6872 + 0, 1, "") 'siirto                        6c60
        lataaAsetustaulukko(2, kNimetTaulSettings(90), 7874 + 0, 6874 + 0, 1, "t1")
        lataaAsetustaulukko(3, kNimetTaulSettings(91), 7876 + 0, 6876 + 0, 1, "")
        lataaAsetustaulukko(4, kNimetTaulSettings(92), 7878 + 0, 6878 + 0, 1, "") 'siirto                        6c64
        lataaAsetustaulukko(5, kNimetTaulSettings(93), 7880 + 0, 6880 + 0, 1, "0=OFF muu=ON")
        lataaAsetustaulukko(6, kNimetTaulSettings(94), 7882 + 0, 6882 + 0, 1, "0=OFF muu=ON")
        lataaAsetustaulukko(7, kNimetTaulSettings(95), 7884 + 0, 6884 + 0, 1, "0=OFF muu=ON")
        lataaAsetustaulukko(8, kNimetTaulSettings(96), 7886 + 0, 6886 + 0, 1, "-")
        lataaAsetustaulukko(9, kNimetTaulSettings(97), 7888 + 0, 6888 + 0, 1, "0=OFF muu=ON")
        lataaAsetustaulukko(10, kNimetTaulSettings(98), 7890 + 0, 6890 + 0, 1, "0=OFF muu=ON")
        lataaAsetustaulukko(11, kNimetTaulSettings(99), 7892 + 0, 6892 + 0, 1, "-")
        lataaAsetustaulukko(12, kNimetTaulSettings(100), 7894 + 0, 6894 + 0, 1, "0=falling else=rising")
        lataaAsetustaulukko(13, kNimetTaulSettings(101), 7896 + 0, 6896 + 0, 1, "0=falling else=rising")
        lataaAsetustaulukko(14, "S4.13 Special 1", 7898 + 0, 6898 + 0, 1, "")
        lataaAsetustaulukko(15, "S4.14 Special 2", 7900 + 0, 6900 + 0, 1, "")
        naytaAsetusLomake(9, kNimetTaulSettings(102), 15)
    End Sub


    ''' <summary>
    ''' Index 3, the same index as the TPS list and sahkokaasuTavoite. It opens the 26 entries at
    ''' 4370 in mV.
    ''' </summary>
    Public Sub sahkokaasuOtsikot()
        'sahkokaasukartan otsikot    
        lataaKartasto(3, kNimetTaulSettings(103), 26, 1, 4370 + 0, 3370 + 0, 1, 26, 0, 1, ".", 9000, 0, 0, 5000, "", 5000, 0, 0, 4096 + 0, "mV", 65535, 1000, 100, 1, 1, 255, 255, 255, 9)
    End Sub

    ''' <summary>
    ''' Index 3 again. The 26 entries at 4422 start 52 bytes after the header list at 4370.
    ''' </summary>
    Public Sub sahkokaasuTavoite()
        'sähkökaasu tavoite kartta
        lataaKartasto(3, kNimetTaulSettings(104), 26, 1, 4422 + 0, 3422 + 0, 1, 26, 0, 1, ".", 9000, 0, 0, 5000, "", 5000, 0, 0, 4096 + 0, "mV", 65535, 1000, 100, 1, 1, 255, 255, 255, 9)
    End Sub

    ''' <summary>
    ''' Thirteen rows at 4474..4498 shown as page 20.
    ''' </summary>
    Public Sub sahkokaasu_asetukset()
        'asetukset inf,h7,s7,imp,kartan pituus,host,avo,pienin,suurin,rpm339,404,436
        lataaAsetustaulukko(1, kNimetTaulSettings(105), 4474 + 0, 3474 + 0, 1, "")  'kartta taysin tyhja 0x117a-0x117b
        lataaAsetustaulukko(2, kNimetTaulSettings(106), 4476 + 0, 3476 + 0, 1, "")  '92
        lataaAsetustaulukko(3, kNimetTaulSettings(107), 4478 + 0, 3478 + 0, 1, "")  '94
        lataaAsetustaulukko(4, kNimetTaulSettings(108), 4480 + 0, 3480 + 0, 1, "")  '96
        lataaAsetustaulukko(5, kNimetTaulSettings(109), 4482 + 0, 3482 + 0, 1, "")  '98
        lataaAsetustaulukko(6, kNimetTaulSettings(110), 4484 + 0, 3484 + 0, 1, "ms")  '99
        lataaAsetustaulukko(7, kNimetTaulSettings(111), 4486 + 0, 3486 + 0, 1, "V")  '9b
        lataaAsetustaulukko(8, kNimetTaulSettings(112), 4488 + 0, 3488 + 0, 1, "V")  '9c
        lataaAsetustaulukko(9, kNimetTaulSettings(113), 4490 + 0, 3490 + 0, 1, "V")  '9d
        lataaAsetustaulukko(10, kNimetTaulSettings(114), 4492 + 0, 3492 + 0, 1, "V")  '9e
        lataaAsetustaulukko(11, kNimetTaulSettings(115), 4494 + 0, 3494 + 0, 1, "1/min")  '9f
        lataaAsetustaulukko(12, kNimetTaulSettings(116), 4496 + 0, 3496 + 0, 1, "1/min")  'a0
        lataaAsetustaulukko(13, kNimetTaulSettings(117), 4498 + 0, 3498 + 0, 1, "1/min")  'a1
        naytaAsetusLomake(20, kNimetTaulSettings(118), 13)
    End Sub

    ''' <summary>
    ''' Index 34 at 7904 on the 13x13 headers (7752/7726). lahtorajoitinSytytyksenMyohastys8x8 opens
    ''' the same storage with 8x8 headers under the same index.
    ''' </summary>
    Public Sub lahtorajoitinSytytyksenMyohastys()
        lataaKartasto(34, kNimetTaulSettings(119), 13, 13, 7904 + 0, 6904 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 102, 0, 1, 4096 + 0, "deg", 65535, 1000, 100, 7752, 7726, 0, 7, 4, 0) 'myöhästys
    End Sub

    ''' <summary>
    ''' Opens the same 5800/4800 storage as seosKorjausKierrosluvunMukaan, but takes both header
    ''' starts from 8032 (RPM8) and uses index 16.
    ''' </summary>
    Public Sub seosKorjausKierrosluvunMukaan_launch()

        lataaKartasto(16, "Lähtörajoitin seos korjaus %", 8, 1, 5800 + 0, 4800 + 0, 3, 3, 2, 2, "RPM", 9000, 0, 0, 5, "%", 100, -100, 1, 4096 + 0, "*", 65535, 1000, 100, 8032, 8032, 7, 7, 4, 0)
    End Sub

    ''' <summary>
    ''' Index 16 again, at 8080, with both headers from 8064, the list opened by RPM_otsikot_x8_2.
    ''' </summary>
    Public Sub katkontaKierrosluvunMukaan_launch()

        lataaKartasto(16, "Lähtörajoitin katkonta %", 8, 1, 8080 + 0, 7080 + 0, 3, 3, 2, 2, "RPM", 9000, 0, 0, 5, "%", 100, 0, 1, 4096 + 0, "*", 65535, 1000, 100, 8064, 8064, 7, 7, 4, 0)
    End Sub

    ''' <summary>
    ''' The same 7904 storage as the 13x13 retard map, read as 8x8 with x headers 8032 and y headers
    ''' 8048, and Z -51..51.
    ''' </summary>
    Public Sub lahtorajoitinSytytyksenMyohastys8x8()
        lataaKartasto(34, kNimetTaulSettings(119), 8, 8, 7904 + 0, 6904 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 51, -51, 1, 4096 + 0, "deg", 65535, 1000, 100, 8032, 8048, 0, 7, 4, 0) 'myöhästys
    End Sub
    ''' <summary>
    ''' Opens index 30, the 8-entry TPS list at 8048, under a literal title. 8032, 8048 and 8064 lie
    ''' 16 bytes (8 words) apart.
    ''' </summary>
    Public Sub TPSotsikot_x8()
        'kuormituspisteet x8 sarakkeen otsikot sähkökaasu
        lataaKartasto(30, "TPS8", 8, 1, 8048 + 0, 7048 + 0, 1, 13, 0, 1, ".", 9000, 0, 0, 5000, "", 5, 0, 2, 4096 + 0, "V", 65535, 1000, 100, 1, 1, 255, 255, 255, 9)
    End Sub
    ''' <summary>
    ''' Opens index 31, the 8-entry RPM list at 8032, which is shared as x headers by the 8x8 launch
    ''' maps.
    ''' </summary>
    Public Sub RPMotsikot_x8()
        'rpm kierrosluvun sarakkeen otsikot x8 sähkökaasu
        lataaKartasto(31, "RPM8", 8, 1, 8032 + 0, 7032 + 0, 1, 13, 0, 1, ".", 9000, 0, 0, 5, "", 65535, 0, 0, 4096 + 0, "", 65535, 1000, 100, 1, 1, 255, 255, 255, 9)
    End Sub
    ''' <summary>
    ''' Index 31 again, so this list and RPMotsikot_x8 cannot both be open. It holds the 8 entries
    ''' at 8064.
    ''' </summary>
    Public Sub RPM_otsikot_x8_2()
        'kierrosluvun sarakkeen otsikot x8 sähkökaasu pisteet
        lataaKartasto(31, "RPM8_raj", 8, 1, 8064 + 0, 7064 + 0, 1, 13, 0, 1, ".", 9000, 0, 0, 5, "", 65535, 0, 0, 4096 + 0, "", 65535, 1000, 100, 1, 1, 255, 255, 255, 9)
    End Sub

    ''' <summary>
    ''' Index 35 on the 13x13 headers, with Z 0..102 deg.
    ''' </summary>
    Public Sub paukkuSytytyksenMyohastys()

        lataaKartasto(35, kNimetTaulSettings(120), 13, 13, 8242 + 0, 7242 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 102, 0, 1, 4096 + 0, "deg", 65535, 1000, 100, 7752, 7726, 0, 7, 5, 0)
    End Sub

    ''' <summary>
    ''' Index 36 at 8580, which is 338 bytes after 8242, the size of one 13x13 block of words (169 *
    ''' 2).
    ''' </summary>
    Public Sub paukkuRuiskutuksenKatkaisu()
        lataaKartasto(36, kNimetTaulSettings(121), 13, 13, 8580 + 0, 7580 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, 0, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7726, 0, 7, 5, 0)
    End Sub


    ''' <summary>
    ''' Seven rows at 8918..8930 shown as page 10. Any exception raised while staging or opening is
    ''' reported in a message box instead of reaching the caller.
    ''' </summary>
    Public Sub paukkuAsetukset()

        Try
            ' Above 7.0, row 1 gets a fixed suffix on its label and the hint "1=ON". Every other
            ' row is identical in both branches.
            If MyCal.EcuVersioDouble > 7.0 Then
                lataaAsetustaulukko(1, kNimetTaulSettings(122) & " input Alvatra49", 8918 + 0, 7918 + 0, 1, "1=ON")
                lataaAsetustaulukko(2, kNimetTaulSettings(123), 8920 + 0, 7920 + 0, 1, "")
                lataaAsetustaulukko(3, kNimetTaulSettings(124), 8922 + 0, 7922 + 0, 1, "")
                lataaAsetustaulukko(4, kNimetTaulSettings(125), 8924 + 0, 7924 + 0, 1, "")
                lataaAsetustaulukko(5, kNimetTaulSettings(126), 8926 + 0, 7926 + 0, 1, "%")
                lataaAsetustaulukko(6, kNimetTaulSettings(127), 8928 + 0, 7928 + 0, 1, "")
                lataaAsetustaulukko(7, kNimetTaulSettings(128), 8930 + 0, 7930 + 0, 1, "")
                naytaAsetusLomake(10, kNimetTaulSettings(129), 7)
            Else
                lataaAsetustaulukko(1, kNimetTaulSettings(122), 8918 + 0, 7918 + 0, 1, "")
                lataaAsetustaulukko(2, kNimetTaulSettings(123), 8920 + 0, 7920 + 0, 1, "")
                lataaAsetustaulukko(3, kNimetTaulSettings(124), 8922 + 0, 7922 + 0, 1, "")
                lataaAsetustaulukko(4, kNimetTaulSettings(125), 8924 + 0, 7924 + 0, 1, "")
                lataaAsetustaulukko(5, kNimetTaulSettings(126), 8926 + 0, 7926 + 0, 1, "%")
                lataaAsetustaulukko(6, kNimetTaulSettings(127), 8928 + 0, 7928 + 0, 1, "")
                lataaAsetustaulukko(7, kNimetTaulSettings(128), 8930 + 0, 7930 + 0, 1, "")
                naytaAsetusLomake(10, kNimetTaulSettings(129), 7)
            End If
        Catch ex As Exception
            ' Rows staged before the failing call stay in the module arrays, and the page is not
            ' opened unless the failure came after Show.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "")
        End Try

    End Sub
    ''' <summary>
    ''' Index 37, an 8-cell curve at 8950 with Y 0..9000 in steps of 2 and Z 0..5 with three
    ''' decimals.
    ''' </summary>
    Public Sub referenssiJannite1()
        'sahkokaasukartan / paukku toi. ref jannite
        lataaKartasto(37, kNimetTaul(44), 8, 1, 8950 + 0, 7950 + 0, 0, 9000, 0, 2, "RPM", 9000, 0, 0, 5, "", 5, 0, 3, 4096 + 0, "*", 65535, 1000, 100, 1, 1, 7, 255, 255, 0)
    End Sub

    ''' <summary>
    ''' Index 38 at 8966, 16 bytes after index 37, with the same layout.
    ''' </summary>
    Public Sub referenssiJannite2()
        'sahkokaasukartan / paukku toi. ref jannite
        lataaKartasto(38, kNimetTaul(45), 8, 1, 8966 + 0, 7966 + 0, 0, 9000, 0, 2, "RPM", 9000, 0, 0, 5, "", 5, 0, 3, 4096 + 0, "*", 65535, 1000, 100, 1, 1, 7, 255, 255, 0)
    End Sub


    ''' <summary>
    ''' Second PWM/target pair. Sets 2..4 use indexes 48..53 and storage 338 bytes apart (8982,
    ''' 9320, 9658, 9996, 10334, 10672). The version switch matches ahtopSaatoPWMoletus: below 9.04
    ''' TPS headers, otherwise MAP headers.
    ''' </summary>
    Public Sub ahtopSaatoPWMoletus2()

        If MyCal.EcuVersioDouble < 9.04 Then
            lataaKartasto(48, kNimetTaulSettings(130), 13, 13, 8982 + 0, 7982 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, 0, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7726, 0, 7, 255, 0)
        Else
            lataaKartasto(48, kNimetTaulSettings(130), 13, 13, 8982 + 0, 7982 + 0, 2, 2, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, 0, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7778, 1, 7, 255, 0)
        End If
    End Sub

    ''' <summary>
    ''' Same Z-range logic as ahtopSaatoTavoite, opened as index 49 at 9320. Index 49 is shared with
    ''' the two camshaft set-point maps.
    ''' </summary>
    Public Sub ahtopSaatoTavoite2()
        'map seuranta pulsator asetus kartta
        Dim rpmMuunnos As Double
        Dim tpsMuunnos As Double
        Dim x1 As Integer
        Dim y1 As Integer

        tpsMuunnos = 0
        rpmMuunnos = 0
        dataz = readInt16MemoryStream(7560)
        If dataz = 1 Then 'seurataan map
            x1 = readInt16MemoryStream(7562)
            y1 = readInt16MemoryStream(7564)
            tpsMuunnos = ((x1 / 1000) - 1)
            rpmMuunnos = ((y1 / 1000) - 1)
            lataaKartasto(49, kNimetTaulSettings(131), 13, 13, 9320 + 0, 8320 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", rpmMuunnos, tpsMuunnos, 2, 4096 + 0, "bar", 65535, 1000, 100, 7752, 7726, 0, 7, 2, 0)
        Else 'seurataan tps
            lataaKartasto(49, kNimetTaulSettings(131), 13, 13, 9320 + 0, 8320 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 3.15, -1, 2, 4096 + 0, "bar", 65535, 1000, 100, 7752, 7726, 0, 7, 2, 0)
        End If
    End Sub

    ''' <summary>
    ''' Index 50 is also used by varakartta8.
    ''' </summary>
    Public Sub ahtopSaatoPWMoletus3()

        If MyCal.EcuVersioDouble < 9.04 Then
            lataaKartasto(50, kNimetTaulSettings(132), 13, 13, 9658 + 0, 8658 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, 0, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7726, 0, 7, 255, 0)
        Else
            lataaKartasto(50, kNimetTaulSettings(132), 13, 13, 9658 + 0, 8658 + 0, 2, 2, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, 0, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7778, 1, 7, 255, 0)
        End If
    End Sub

    ''' <summary>
    ''' Index 51 at 9996, with the same Z-range logic from 7560/7562/7564.
    ''' </summary>
    Public Sub ahtopSaatoTavoite3()
        'map seuranta pulsator asetus kartta
        Dim rpmMuunnos As Double
        Dim tpsMuunnos As Double
        Dim x1 As Integer
        Dim y1 As Integer

        tpsMuunnos = 0
        rpmMuunnos = 0
        dataz = readInt16MemoryStream(7560)
        If dataz = 1 Then 'seurataan map
            x1 = readInt16MemoryStream(7562)
            y1 = readInt16MemoryStream(7564)
            tpsMuunnos = ((x1 / 1000) - 1)
            rpmMuunnos = ((y1 / 1000) - 1)
            lataaKartasto(51, kNimetTaulSettings(133), 13, 13, 9996 + 0, 8996 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", rpmMuunnos, tpsMuunnos, 2, 4096 + 0, "bar", 65535, 1000, 100, 7752, 7726, 0, 7, 2, 0)
        Else 'seurataan tps
            lataaKartasto(51, kNimetTaulSettings(133), 13, 13, 9996 + 0, 8996 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 3.15, -1, 2, 4096 + 0, "bar", 65535, 1000, 100, 7752, 7726, 0, 7, 2, 0)
        End If
    End Sub

    ''' <summary>
    ''' Index 52 at 10334, with the version switch at 9.04 as in the other PWM maps.
    ''' </summary>
    Public Sub ahtopSaatoPWMoletus4()

        If MyCal.EcuVersioDouble < 9.04 Then
            lataaKartasto(52, kNimetTaulSettings(134), 13, 13, 10334 + 0, 9334 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, 0, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7726, 0, 7, 255, 0)
        Else
            lataaKartasto(52, kNimetTaulSettings(134), 13, 13, 10334 + 0, 9334 + 0, 2, 2, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, 0, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7778, 1, 7, 255, 0)
        End If

    End Sub

    ''' <summary>
    ''' Index 53 at 10672, the last of the boost-target maps that follow the 7560 setting.
    ''' </summary>
    Public Sub ahtopSaatoTavoite4()
        'map seuranta pulsator asetus kartta
        Dim rpmMuunnos As Double
        Dim tpsMuunnos As Double
        Dim x1 As Integer
        Dim y1 As Integer

        tpsMuunnos = 0
        rpmMuunnos = 0
        dataz = readInt16MemoryStream(7560)
        If dataz = 1 Then 'seurataan map
            x1 = readInt16MemoryStream(7562)
            y1 = readInt16MemoryStream(7564)
            tpsMuunnos = ((x1 / 1000) - 1)
            rpmMuunnos = ((y1 / 1000) - 1)
            lataaKartasto(53, kNimetTaulSettings(135), 13, 13, 10672 + 0, 9672 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", rpmMuunnos, tpsMuunnos, 2, 4096 + 0, "bar", 65535, 1000, 100, 7752, 7726, 0, 7, 2, 0)
        Else 'seurataan tps
            lataaKartasto(53, kNimetTaulSettings(135), 13, 13, 10672 + 0, 9672 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 3.15, -1, 2, 4096 + 0, "bar", 65535, 1000, 100, 7752, 7726, 0, 7, 2, 0)
        End If
    End Sub


    ''' <summary>
    ''' Fuel correction maps 1..4 (indexes 54..57) and ignition correction maps 1..4 (58..61)
    ''' continue the 338-byte stride from 11010 to 13376. Each passes its own specialToiminto value:
    ''' 11..14 for fuel, 21..24 for ignition.
    ''' </summary>
    Public Sub seosKorjausasetus1()
        dataz = readInt16MemoryStream(&H1D82)
        If dataz = 0 Then
            lataaKartasto(54, kNimetTaulSettings(136), 13, 13, 11010 + 0, 10010 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, -100, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7726, 0, 7, 255, 11)
        Else
            lataaKartasto(54, kNimetTaulSettings(136), 13, 13, 11010 + 0, 10010 + 0, 2, 2, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, -100, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7778, 1, 7, 255, 11)
        End If
    End Sub

    Public Sub seosKorjausasetus2()
        dataz = readInt16MemoryStream(&H1D82)
        If dataz = 0 Then
            lataaKartasto(55, kNimetTaulSettings(137), 13, 13, 11348 + 0, 10348 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, -100, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7726, 0, 7, 255, 12)
        Else
            lataaKartasto(55, kNimetTaulSettings(137), 13, 13, 11348 + 0, 10348 + 0, 2, 2, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, -100, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7778, 1, 7, 255, 12)
        End If
    End Sub

    Public Sub seosKorjausasetus3()
        dataz = readInt16MemoryStream(&H1D82)
        If dataz = 0 Then
            lataaKartasto(56, kNimetTaulSettings(138), 13, 13, 11686 + 0, 10686 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, -100, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7726, 0, 7, 255, 13)
        Else
            lataaKartasto(56, kNimetTaulSettings(138), 13, 13, 11686 + 0, 10686 + 0, 2, 2, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, -100, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7778, 1, 7, 255, 13)
        End If
    End Sub

    Public Sub seosKorjausasetus4()
        dataz = readInt16MemoryStream(&H1D82)
        If dataz = 0 Then
            lataaKartasto(57, kNimetTaulSettings(139), 13, 13, 12024 + 0, 11024 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, -100, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7726, 0, 7, 255, 14)
        Else

            lataaKartasto(57, kNimetTaulSettings(139), 13, 13, 12024 + 0, 11024 + 0, 2, 2, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, -100, 1, 4096 + 0, "%", 65535, 1000, 100, 7752, 7778, 1, 7, 255, 14)
        End If
    End Sub

    ''' <summary>
    ''' Ignition corrections use a Z range of -12.75..12.75 with one decimal, instead of the fuel
    ''' maps' -100..100 %.
    ''' </summary>
    Public Sub sytytysKorjausasetus1()
        dataz = readInt16MemoryStream(&H1D82)
        If dataz = 0 Then
            lataaKartasto(58, kNimetTaulSettings(140), 13, 13, 12362 + 0, 11362 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 12.75, -12.75, 1, 4096 + 0, "o", 65535, 1000, 100, 7752, 7726, 0, 7, 255, 21)
        Else
            lataaKartasto(58, kNimetTaulSettings(140), 13, 13, 12362 + 0, 11362 + 0, 2, 2, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 12.75, -12.75, 1, 4096 + 0, "o", 65535, 1000, 100, 7752, 7778, 1, 7, 255, 21)
        End If
    End Sub

    Public Sub sytytysKorjausasetus2()
        dataz = readInt16MemoryStream(&H1D82)
        If dataz = 0 Then
            lataaKartasto(59, kNimetTaulSettings(141), 13, 13, 12700 + 0, 11700 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 12.75, -12.75, 1, 4096 + 0, "o", 65535, 1000, 100, 7752, 7726, 0, 7, 255, 22)
        Else
            lataaKartasto(59, kNimetTaulSettings(141), 13, 13, 12700 + 0, 11700 + 0, 2, 2, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 12.75, -12.75, 1, 4096 + 0, "o", 65535, 1000, 100, 7752, 7778, 1, 7, 255, 22)
        End If
    End Sub

    Public Sub sytytysKorjausasetus3()
        dataz = readInt16MemoryStream(&H1D82)
        If dataz = 0 Then
            lataaKartasto(60, kNimetTaulSettings(142), 13, 13, 13038 + 0, 12038 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 12.75, -12.75, 1, 4096 + 0, "o", 65535, 1000, 100, 7752, 7726, 0, 7, 255, 23)
        Else
            lataaKartasto(60, kNimetTaulSettings(142), 13, 13, 13038 + 0, 12038 + 0, 2, 2, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 12.75, -12.75, 1, 4096 + 0, "o", 65535, 1000, 100, 7752, 7778, 1, 7, 255, 23)
        End If
    End Sub

    Public Sub sytytysKorjausasetus4()
        dataz = readInt16MemoryStream(&H1D82)
        If dataz = 0 Then
            lataaKartasto(61, kNimetTaulSettings(143), 13, 13, 13376 + 0, 12376 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 12.75, -12.75, 1, 4096 + 0, "o", 65535, 1000, 100, 7752, 7726, 0, 7, 255, 24)
        Else
            lataaKartasto(61, kNimetTaulSettings(143), 13, 13, 13376 + 0, 12376 + 0, 2, 2, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 12.75, -12.75, 1, 4096 + 0, "o", 65535, 1000, 100, 7752, 7778, 1, 7, 255, 24)
        End If
    End Sub


    ''' <summary>
    ''' Opens 14052, the next 338-byte block after the second lambda target at 13714. It uses the
    ''' same index 49 and title as nokka1asetusarvo.
    ''' </summary>
    Public Sub nokka2asetusarvo()
        lataaKartasto(49, kNimetTaulSettings(179), 13, 13, 14052 + 0, 13052 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, 0, 0, 4096 + 0, "%", 65535, 1000, 100, 7752, 7726, 0, 7, 255, 0)
    End Sub

  

    ''' <summary>
    ''' Index 50, shared with ahtopSaatoPWMoletus3, at storage 17012.
    ''' </summary>
    Public Sub varakartta8()
        lataaKartasto(50, "vara8", 13, 13, 17012 + 0, 16012 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 100, 0, 0, 4096 + 0, "%", 65535, 1000, 100, 7752, 7726, 0, 7, 255, 0)
    End Sub

    ''' <summary>
    ''' Second lambda target at 13714, index 62, with the same header switch on the word at 7554 as
    ''' lambdaSaadonTavoite.
    ''' </summary>
    Public Sub lambdaSaadonTavoite2()
        dataz = readInt16MemoryStream(&H1D82)
        If dataz = 0 Then
            lataaKartasto(62, kNimetTaul(35), 13, 13, 13714 + 0, 12714 + 0, 1, 1, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 25, 0, 2, 4096 + 0, "AFR", 65535, 1000, 100, 7752, 7726, 0, 7, 2, 0)
        Else
            lataaKartasto(62, kNimetTaul(35), 13, 13, 13714 + 0, 12714 + 0, 2, 2, 2, 2, "V", 1000, 0, 0, 5, " 1/min", 25, 0, 2, 4096 + 0, "AFR", 65535, 1000, 100, 7752, 7778, 1, 7, 2, 0)
        End If
    End Sub

    ''' <summary>
    ''' Index 62, shared with lambdaSaadonTavoite2. Its Y range is 9..9 or 10..10 depending on the
    ''' word at 7554. Unlike the other 13x13 maps, it passes 1 as xMittaus in both branches.
    ''' </summary>
    Public Sub sylinterikohtainenKorjaus3d()
        dataz = readInt16MemoryStream(&H1D82)
        If dataz = 0 Then
            lataaKartasto(62, "Cylinder TRIM 3d", 13, 13, 14984 + 0, 13984 + 0, 9, 9, 2, 2, "V", 13, 1, 0, 5, " 1/min", 100, -100, 1, 4096 + 0, "*", 65535, 1000, 100, 7752, 7726, 1, 7, 2, 0)
        Else
            lataaKartasto(62, "Cylinder TRIM 3d", 13, 13, 14984 + 0, 13984 + 0, 10, 10, 2, 2, "V", 13, 1, 0, 5, " 1/min", 100, -100, 1, 4096 + 0, "*", 65535, 1000, 100, 7752, 7778, 1, 7, 2, 0)
        End If
    End Sub

    'lataa kartasto ----------------------------------------------------------------------------------    
    Public Sub lataaKartasto(ByVal kartanIndeksi As Integer, _
                                  ByVal kTeksti As String, _
                                  ByVal kKokoX As Integer, _
                                  ByVal kKokoY As Integer, _
                                  ByVal hddStart As Int64, _
                                  ByVal flashStart As Int64, _
                                  ByVal otsYmin As Integer, _
                                  ByVal otsYmax As Integer, _
                                  ByVal otsYdes As Integer, _
                                  ByVal otsYstep As Integer, _
                                  ByVal otsYotsikko As String, _
                                  ByVal otsXmax As Integer, _
                                  ByVal otsXmin As Integer, _
                                  ByVal otsXdes As Integer, _
                                  ByVal otsXstep As Integer, _
                                  ByVal otsXyks As String, _
                                  ByVal otsZmax As Double, _
                                  ByVal otsZmin As Double, _
                                  ByVal otsZdes As Integer, _
                                  ByVal otsZstep As Integer, _
                                  ByVal otsZyks As String, _
                                  ByVal kZkoko As Integer, _
                                  ByVal pgNappainVaikutus As Integer, _
                                  ByVal nappainVaikutus As Integer, _
                                  ByVal x_otsikotHDDstart As Int64, _
                                  ByVal y_otsikotHDDstart As Int64, _
                                  ByVal xMittaus As Int32, _
                                  ByVal yMittaus As Int32, _
                                  ByVal karttaAktiivinenLippu As Integer, _
                                  ByVal specialToiminto As Integer)
        ' Opens map window kartanIndeksi, or raises it if already open. kartanIndeksi must lie in
        ' 0..100, the bounds of lataaKarttaTaulukko, or the lookup throws
        ' IndexOutOfRangeException. The initial NUL string is only a placeholder; the opening
        ' branch replaces it before use.
        Dim kartanniminumerointi As String = Chr(0) & Chr(0) & Chr(0)
        If lataaKarttaTaulukko(kartanIndeksi) = True Then
            Dim answer As Boolean = False
            Dim child As System.Windows.Forms.Form
            Dim t As String

            ' Matches children by the first four characters of their titles, trimmed. A title
            ' built below for index 5 starts "   5", which trims to "5" and equals Trim(Str(5)).
            ' Settings windows start with "a:", so they never match a number.
            For Each child In frmMain.MdiChildren
                t = child.Text
                t = Mid(t, 1, 4)
                t = Trim(t)
                ' Every matching child is made TopMost, and the loop goes on through the remaining
                ' children.
                If t = Trim(Str(kartanIndeksi)) Then child.TopMost = True
            Next
        Else 'lataa kartta
            Dim a As New chartForm
            ' Str puts a leading space before a non-negative number, and the two checks pad to
            ' four characters. Example: 5 becomes " 5", then "  5", then "   5"; 26 becomes "
            ' 26"; 100 stays " 100". This is the prefix the lookup above reads back.
            kartanniminumerointi = Str(kartanIndeksi)
            If kartanIndeksi < 100 Then kartanniminumerointi = " " & kartanniminumerointi
            If kartanIndeksi < 10 Then kartanniminumerointi = " " & kartanniminumerointi

            With a
                ' Single-row maps are marked with tyyppi 1; other heights leave tyyppi at the
                ' form's own value.
                If kKokoY = 1 Then
                    .tyyppi = 1
                End If
                .kartanIndeksi = kartanIndeksi
                .C1Chart3D1.ChartArea.Text = kartanniminumerointi & kTeksti
                .MdiParent = frmMain
                .Text = kartanniminumerointi & kTeksti
                .kokoX = kKokoX
                .kokoY = kKokoY
                ' recordStart receives the PC address, and muistinOsoite receives the RAM address
                ' narrowed with CInt. CInt throws OverflowException outside the Int32 range, far
                ' above the addresses passed here.
                .recordStart = hddStart
                .muistinOsoite = CInt(flashStart)
                .zKoko = kZkoko
                .otsikkoYmax = otsYmax
                .otsikkoYmin = otsYmin
                .otsikkoYdes = otsYdes
                .otsikkoYstep = otsYstep
                .otsikkoYyksikko = otsYotsikko
                .otsikkoXmax = otsXmax
                .otsikkoXmin = otsXmin
                .otsikkoXdes = otsXdes
                .otsikkoXstep = otsXstep
                .otsikkoXyksikko = otsXyks
                .otsikkoZmax = otsZmax
                .otsikkoZmin = otsZmin
                .otsikkoZdes = otsZdes
                .otsikkoZstep = otsZstep
                .otsikkoZyksikko = otsZyks
                .zKoko = kZkoko
                .pageNappaimenVaikutus = pgNappainVaikutus
                .muutosNappaimenVaikutus = nappainVaikutus
                .recordStart_xOtsikot = x_otsikotHDDstart
                .recordStart_yOtsikot = y_otsikotHDDstart
                .xMittaus = xMittaus
                .yMittaus = yMittaus
                .karttaAktiivinenLippu = karttaAktiivinenLippu
                .specialToiminto = specialToiminto
                ' The width follows the main window size, less 300.
                .Width = paaikkunanKoko - 300
                .MdiParent = frmMain
                ' Top and Left are set after Show, so the form first appears where MDI places it
                ' and is then moved to the corner.
                .Show()
                .Top = 1
                .Left = 1
            End With
            ' The flag is set only after Show has returned. If anything above throws, the flag
            ' stays False, and the next call tries to open the window again.
            lataaKarttaTaulukko(kartanIndeksi) = True
            ' This clears only the local reference; the shown form stays alive as an MDI child of
            ' frmMain.
            a = Nothing
        End If

    End Sub

    'Asetusarvojen taulukko, jonka tiedot nakyvat painettaessa kartta/asetukset nappia
    Public Sub lataaAsetustaulukko(ByVal asetusIndeksi As Integer, _
                                        ByVal asetusTeksti As String, _
                                        ByVal kovalevyOsoite As Int64, _
                                        ByVal ramMuistinOsoite As Int64, _
                                        ByVal tyyppi As Integer, _
                                        ByVal Yksikko As String)

        ' Stages one row for the next settings page. asetusIndeksi must lie in 0..40. Only this
        ' slot is overwritten; other slots keep whatever earlier calls left in them.
        nimiTaulukko(asetusIndeksi) = asetusTeksti
        pcOsoiteTaulukko(asetusIndeksi) = kovalevyOsoite
        ramOsoiteTaulukko(asetusIndeksi) = ramMuistinOsoite
        datanTyyppi(asetusIndeksi) = tyyppi
        yksikkotaulukko(asetusIndeksi) = Yksikko

    End Sub

    'Tekee asetusten sisältävän lomakkeen
    Public Sub naytaAsetusLomake(ByVal lomakkeenIndeksi As Integer, _
                                      ByVal oteksti As String, _
                                      ByVal koko As Integer)

        ' Opens settings page lomakkeenIndeksi with rows 1..koko from the staging arrays, or
        ' raises it if it is already open. Its title is "a:" followed by the same four-character
        ' padded index the map windows use, then the page text.
        Dim asetusArvoIndeksi As String = Chr(0) & Chr(0) & Chr(0)
        ' lomakkeenIndeksi must lie in 0..50, the bounds of naytaAsetusTaulukko. Pages 6 and 8 are
        ' each opened by two methods. While one of them is flagged open, calling the other
        ' only raises the window already open under that index.
        If naytaAsetusTaulukko(lomakkeenIndeksi) = True Then
            Dim answer As Boolean = False
            Dim child As System.Windows.Forms.Form
            Dim t As String

            For Each child In frmMain.MdiChildren
                t = child.Text
                ' Only "a:" titles are examined. For page 13 the title starts "a:  13", and Mid(t,
                ' 3, 4) gives "  13", which trims to "13" and equals Trim(Str(13)).
                t = Mid(t, 1, 2)
                If t = "a:" Then
                    t = child.Text
                    t = Mid(t, 3, 4)
                    t = Trim(t)
                    If t = Trim(Str(lomakkeenIndeksi)) Then
                        ' A matching page is both maximized and made TopMost. The rows staged just
                        ' before this call are not applied to the existing window.
                        child.WindowState = FormWindowState.Maximized
                        child.TopMost = True
                    End If
                End If
            Next
        Else
            ' The same padding as in lataaKartasto: 5 becomes "   5", 44 becomes "  44".
            asetusArvoIndeksi = Str(lomakkeenIndeksi)
            If lomakkeenIndeksi < 100 Then asetusArvoIndeksi = " " & asetusArvoIndeksi
            If lomakkeenIndeksi < 10 Then asetusArvoIndeksi = " " & asetusArvoIndeksi
            ' The flag is set before the form is created, whereas lataaKartasto sets its flag
            ' after Show.
            naytaAsetusTaulukko(lomakkeenIndeksi) = True
            Dim a As New asetusForm
            a.MdiParent = frmMain
            a.taulukonKoko = koko
            a.Text = "a:" & asetusArvoIndeksi & oteksti
            With a.C1FlexGrid1
                a.taulukonKoko = koko
                a.asetusLomakkeenIndeksi = lomakkeenIndeksi
                ' Copies slots 1..koko, so koko 0 copies nothing and koko above 40 throws
                ' IndexOutOfRangeException on the staging arrays. Slots beyond koko stay staged
                ' but are not shown.
                For i As Integer = 1 To koko
                    a.asetusTaulukko(i) = nimiTaulukko(i)
                    a.osoiteTaulukko(i) = pcOsoiteTaulukko(i)
                    a.RAMosoiteTaulukko(i) = ramOsoiteTaulukko(i)
                    a.datanTyyppi(i) = datanTyyppi(i)
                    a.yksikkotaulukko(i) = yksikkotaulukko(i)
                Next
            End With
            a.MdiParent = frmMain
            ' The form is shown first, then moved to the corner and maximized.
            a.Show()
            a.Left = 1
            a.Top = 1
            a.WindowState = FormWindowState.Maximized

        End If

    End Sub


  
End Module
