' Builds the form's analog readout when it loads. The load handler first creates 255
' semi-transparent colour styles in C1FlexGrid1. It then fills adRiviTaul with 30 AnalogDisplay
' rows and gives each row its own 100×15 bitmap and Graphics, which the same index selects. Next
' it writes every row's name and unit into C1FlexGridAnalogDisplay, one grid row below its array
' index, and labels rows 1–24 of C1FlexGrid1. It ends by placing the form, applying language texts
' and enabling TimerTesti, in that order. The fields declared alongside hold frame-decoding state
' that persists across calls.
Imports C1.Win.C1FlexGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAnalog
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list: its timers stop with the form.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents pic_ign As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_ign As System.Windows.Forms.Label

    Dim laskuri As Int32

    ' analogiakehyksen purku (frmAnalog.LiveFrame.vb)
    Dim analogiaTulot As String
    Dim edellinenAnalogiaPituus As Integer
    Dim cs1, cs2 As Integer
    Dim x1, y1 As Integer
    Dim x_ilampo26, x_mlampo26, x_jannite26 As Integer
    Dim KAPEAKAISTA, LAAJAKAISTA As Double
    Dim kartanValintaKytkimenAsento As Double
    ''' <summary>
    ''' Ten flags, indices 0 to 9, because VB array bounds are upper indices, not counts.
    ''' </summary>
    Dim lippuTaulukko(9) As Boolean
    ''' <summary>
    ''' Declared with upper bound 256 in both dimensions, so it spans indices 0..256, 257×257 cells,
    ''' one more per side than the 0..255 tables below.
    ''' </summary>
    Dim merkkausTaulukko(256, 256) As Boolean
    Dim merkkausTaulukko_lambda(256, 256) As Double
    ''' <summary>
    ''' This and the next two tables have 256 entries, indices 0..255, one per possible byte value.
    ''' </summary>
    Dim merkkausTaulukko_ilampo26(255) As Boolean
    Dim merkkausTaulukko_mlampo26(255) As Boolean
    Dim merkkausTaulukko_jannite(255) As Boolean

    ''' <summary>
    ''' Only indices 1..255 are filled by the load loop. Entry 0 stays Nothing, so any lookup by a
    ''' value must keep it at 1 or above before reading BackColor or applying the style.
    ''' </summary>
    Dim an_tausta_taulukko(255) As CellStyle

    Const COLHEIGHT As Int32 = 15  'ruudukon solun korkeus
    Const COLWIDTH As Int32 = 100  'ruudukon solun leveys
    Const ROWNUM As Int32 = 30     'analoginäytön rivimäärä

    ''' <summary>
    ''' These three arrays are parallel and indexed 0..ROWNUM-1. Index i is grid row i+1 of
    ''' C1FlexGridAnalogDisplay, and bmpColTaul(i) and grpColTaul(i) are the drawing surface for
    ''' that row.
    ''' </summary>
    Dim adRiviTaul(ROWNUM - 1) As AnalogDisplay
    Dim bmpColTaul(ROWNUM - 1) As Bitmap
    Dim grpColTaul(ROWNUM - 1) As Graphics


    Private Sub frmAnalog_DoubleClick(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles Me.DoubleClick
        ' Any width above 100 becomes 220 and any other width becomes 150, so repeated double
        ' clicks keep a wide splitter at 220.
        If frmMain.Splitter1.Width > 100 Then
            frmMain.Splitter1.Width = 220
        Else
            frmMain.Splitter1.Width = 150
        End If
    End Sub

    Private Sub frmAnalog_Load(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles Me.Load

        ' From here on, a failing statement is skipped and execution carries on. If an
        ' AnalogDisplay cannot be built, for example because a text index is missing, its slot
        ' stays Nothing and that row's name and unit calls fail silently too, leaving the cells
        ' empty.
        On Error Resume Next

        Dim sAsetusTekstit() As String
        ' The language table is read at indices 15 to 39 below, so it needs at least 40 entries
        ' for every row to get a label.
        sAsetusTekstit = frmMain.kielitiedot.frmAnalogLang
        'vihreä 26 - 255, keltainen 255 - 38, punainen 20 - 220
        'sininen 26 - 255, keltainen 38 - 255, punainen 220 - 255
        Dim arvo_A, arvo_B, arvo_C As Double
        Dim red_A, red_B, red_C As Int32
        Dim grn_A, grn_B, grn_C As Int32
        Dim blu_A, blu_B, blu_C As Int32

        '#####################################################
        '# Taustaväri jakauma
        red_A = 26
        red_B = 255
        red_C = 10

        grn_A = 255
        grn_B = 38
        grn_C = 10

        blu_A = 255
        blu_B = 255
        blu_C = 10

        For lk As Int32 = 1 To 255 Step 1
            ' Each channel moves linearly over lk from a start to an end value. Red runs 26→255
            ' and green 255→38. Blue starts from blu_C, so it runs 10→255. For lk=128: red
            ' 26+229/255·128=140.95→141, green 255−217/255·128=146.07→146, blue
            ' 10+245/255·128=132.98→133. At lk=255 the colour is (255,38,255).
            arvo_A = red_A + ((red_B - red_A) / 255) * lk
            arvo_B = grn_A + ((grn_B - grn_A) / 255) * lk
            arvo_C = blu_C + ((blu_B - blu_C) / 255) * lk
            ' Math.Round with no mode argument rounds .5 cases to the even integer, so a channel
            ' can land one below the naive round-up. The results always stay within 0..255, which
            ' Color.FromArgb requires.
            arvo_A = Math.Round(arvo_A, 0)
            arvo_B = Math.Round(arvo_B, 0)
            arvo_C = Math.Round(arvo_C, 0)


            'creating the style: 
            an_tausta_taulukko(lk) = Me.C1FlexGrid1.Styles.Add(("an" _
            & Str(lk)))

            'setting BackColor
            'red, green, blue
            an_tausta_taulukko(lk).BackColor = Color.FromArgb(122, arvo_A, arvo_B, arvo_C)
        Next lk

        'TEHDÄÄN ANALOG_DISPLAY OBJEKTIT

        If analogPreferences.analogFileLoaded = True Then
            ' When an analog file is loaded, rows 2, 6, 25, 26 and 27 take their name and unit
            ' from kartat channels 0, 3, 4, 1 and 2. All other rows match the branch below. Rows
            ' 28 and 29 reuse texts 37 and 38, just as rows 22 and 23 do.
            adRiviTaul(0) = New AnalogDisplay(sAsetusTekstit(15), 10000, "V", 28, 85, 0)
            adRiviTaul(1) = New AnalogDisplay(sAsetusTekstit(16), 12000, "bar", 20.5, 80, 0)
            adRiviTaul(2) = New AnalogDisplay(kartat.analogChannelNames(0), 10000, kartat.analogChannelUnits(0), 20.5, 75, 2)
            adRiviTaul(3) = New AnalogDisplay(sAsetusTekstit(18), 60000, "AFR", 10.5, 55, 0)
            adRiviTaul(4) = New AnalogDisplay(sAsetusTekstit(19), 2500, ("°C"), 0.001, 1, 2)
            adRiviTaul(5) = New AnalogDisplay(sAsetusTekstit(20), 5000, ("°C"), 0.001, 1, 2)
            adRiviTaul(6) = New AnalogDisplay(kartat.analogChannelNames(3), 10000, kartat.analogChannelUnits(3), 20.5, 75, 2)
            adRiviTaul(7) = New AnalogDisplay(sAsetusTekstit(22), 20000, "V", 17, 23, 0)
            adRiviTaul(8) = New AnalogDisplay(sAsetusTekstit(23), 0, "1/min", 3, 10.6, 0)
            adRiviTaul(9) = New AnalogDisplay(sAsetusTekstit(24), 40000, "ms", 10.5, 85, 0)
            adRiviTaul(10) = New AnalogDisplay(sAsetusTekstit(25), 50000, "°", 60.5, 41, 1)
            adRiviTaul(11) = New AnalogDisplay(sAsetusTekstit(26), 60000, "", 49.99, 50.01, 0)
            adRiviTaul(12) = New AnalogDisplay(sAsetusTekstit(27), 28000, "", 49.99, 50.01, 0)
            adRiviTaul(13) = New AnalogDisplay(sAsetusTekstit(28), 22222, "us", 10.5, 85, 0)
            adRiviTaul(14) = New AnalogDisplay(sAsetusTekstit(29), 48953, "", 49.99, 50.01, 0)
            adRiviTaul(15) = New AnalogDisplay(sAsetusTekstit(30), 15000, "", 49.99, 50.01, 0)
            adRiviTaul(16) = New AnalogDisplay(sAsetusTekstit(31), 14000, "", 10.5, 85, 0)
            adRiviTaul(17) = New AnalogDisplay(sAsetusTekstit(32), 2, "%", 10.5, 85, 0)
            adRiviTaul(18) = New AnalogDisplay(sAsetusTekstit(33), 87, "%", 10.5, 85, 0)
            adRiviTaul(19) = New AnalogDisplay(sAsetusTekstit(34), 14000, "", 10.5, 85, 0)
            adRiviTaul(20) = New AnalogDisplay(sAsetusTekstit(35), 0, "%", 10.5, 85, 0)
            adRiviTaul(21) = New AnalogDisplay(sAsetusTekstit(36), 10, ("°"), 10.5, 85, 0)
            adRiviTaul(22) = New AnalogDisplay(sAsetusTekstit(37), 10, "", 0, 99, 0)
            adRiviTaul(23) = New AnalogDisplay(sAsetusTekstit(38), 10, ("°"), 0, 99, 0)
            adRiviTaul(24) = New AnalogDisplay(sAsetusTekstit(39), 0, ("°C"), 0, 95, 0)
            adRiviTaul(25) = New AnalogDisplay(kartat.analogChannelNames(4), 0, kartat.analogChannelUnits(4), 0, 95, 0)
            'Bar_Trig
            adRiviTaul(26) = New AnalogDisplay(kartat.analogChannelNames(1), 0, kartat.analogChannelUnits(1), 0, 95, 0)
            adRiviTaul(27) = New AnalogDisplay(kartat.analogChannelNames(2), 0, kartat.analogChannelUnits(2), 0, 95, 0)
            adRiviTaul(28) = New AnalogDisplay(sAsetusTekstit(37), 10, ("°"), 0, 99, 0)
            adRiviTaul(29) = New AnalogDisplay(sAsetusTekstit(38), 10, ("°"), 0, 99, 0)
        Else
            adRiviTaul(0) = New AnalogDisplay(sAsetusTekstit(15), 10000, "V", 28, 85, 0)
            adRiviTaul(1) = New AnalogDisplay(sAsetusTekstit(16), 12000, "bar", 20.5, 80, 0)
            ' Without an analog file, rows 2 and 6 use language texts 17 and 21 and row 25 gets a
            ' fixed RPM2 label. Rows 26 and 27 depend on the stored value read below.
            adRiviTaul(2) = New AnalogDisplay(sAsetusTekstit(17), 19000, "-", 27, 75, 0)
            adRiviTaul(3) = New AnalogDisplay(sAsetusTekstit(18), 60000, "AFR", 10.5, 55, 0)
            adRiviTaul(4) = New AnalogDisplay(sAsetusTekstit(19), 2500, ("°C"), 0.001, 1, 2)
            adRiviTaul(5) = New AnalogDisplay(sAsetusTekstit(20), 5000, ("°C"), 0.001, 1, 2)
            adRiviTaul(6) = New AnalogDisplay(sAsetusTekstit(21), 10000, ("°C"), 20.5, 75, 2)
            adRiviTaul(7) = New AnalogDisplay(sAsetusTekstit(22), 20000, "V", 17, 23, 0)
            adRiviTaul(8) = New AnalogDisplay(sAsetusTekstit(23), 0, "1/min", 3, 10.6, 0)
            adRiviTaul(9) = New AnalogDisplay(sAsetusTekstit(24), 40000, "ms", 10.5, 85, 0)
            adRiviTaul(10) = New AnalogDisplay(sAsetusTekstit(25), 50000, "°", 60.5, 41, 1)
            adRiviTaul(11) = New AnalogDisplay(sAsetusTekstit(26), 60000, "", 49.99, 50.01, 0)
            adRiviTaul(12) = New AnalogDisplay(sAsetusTekstit(27), 28000, "", 49.99, 50.01, 0)
            adRiviTaul(13) = New AnalogDisplay(sAsetusTekstit(28), 22222, "us", 10.5, 85, 0)
            adRiviTaul(14) = New AnalogDisplay(sAsetusTekstit(29), 48953, "", 49.99, 50.01, 0)
            adRiviTaul(15) = New AnalogDisplay(sAsetusTekstit(30), 15000, "", 49.99, 50.01, 0)
            adRiviTaul(16) = New AnalogDisplay(sAsetusTekstit(31), 14000, "", 10.5, 85, 0)
            adRiviTaul(17) = New AnalogDisplay(sAsetusTekstit(32), 2, "%", 10.5, 85, 0)
            adRiviTaul(18) = New AnalogDisplay(sAsetusTekstit(33), 87, "%", 10.5, 85, 0)
            adRiviTaul(19) = New AnalogDisplay(sAsetusTekstit(34), 14000, "", 10.5, 85, 0)
            adRiviTaul(20) = New AnalogDisplay(sAsetusTekstit(35), 0, "%", 10.5, 85, 0)
            adRiviTaul(21) = New AnalogDisplay(sAsetusTekstit(36), 10, ("°"), 10.5, 85, 0)
            adRiviTaul(22) = New AnalogDisplay(sAsetusTekstit(37), 10, "", 0, 99, 0)
            adRiviTaul(23) = New AnalogDisplay(sAsetusTekstit(38), 10, ("°"), 0, 99, 0)
            adRiviTaul(24) = New AnalogDisplay(sAsetusTekstit(39), 0, ("°C"), 0, 95, 0)
            adRiviTaul(25) = New AnalogDisplay("RPM2", 0, "1/min", 0, 95, 0)
            Dim alku As Int32
            ' Only the value 1 changes anything here. It makes row 27 read "DBW_actual", and every
            ' other value gives "reserved3". Row 26 gets the same label either way.
            alku = readInt16MemoryStream(4474)

            If alku = 1 Then
                'Bar_Trig
                adRiviTaul(26) = New AnalogDisplay("reserved2", 0, "V", 0, 95, 0)
                adRiviTaul(27) = New AnalogDisplay("DBW_actual", 0, "V", 0, 95, 0)
            Else
                adRiviTaul(26) = New AnalogDisplay("reserved2", 0, "V", 0, 95, 0)
                adRiviTaul(27) = New AnalogDisplay("reserved3", 0, "V", 0, 95, 0)
            End If


            adRiviTaul(28) = New AnalogDisplay(sAsetusTekstit(37), 10, ("°"), 0, 99, 0)
            adRiviTaul(29) = New AnalogDisplay(sAsetusTekstit(38), 10, ("°"), 0, 99, 0)
        End If


        ' All bitmaps are created in a first pass, because Graphics.FromImage in the next loop
        ' needs an existing image. The bitmap width equals COLWIDTH, the width later given to grid
        ' column 2, so one drawn bar fills that cell.
        For x As Int32 = 0 To ROWNUM - 1 Step 1
            bmpColTaul(x) = New Bitmap(COLWIDTH, COLHEIGHT)
        Next
        For x As Int32 = 0 To ROWNUM - 1 Step 1
            ' Each Graphics stays bound to its bitmap for the form's lifetime. Drawing into
            ' grpColTaul(i) changes bmpColTaul(i) directly, with no extra copy step.
            grpColTaul(x) = Graphics.FromImage(bmpColTaul(x))
        Next

        '################################################
        '# ANALOGINÄYTÖN ALUSTUS TAULUKOITA KÄYTTÄEN
        C1FlexGridAnalogDisplay.Cols(1).Width = 120  'default value 
        ' Columns 1–3 total 120+100+33 = 253 px of the 276 px grid width. The rest is left for
        ' column 0 and the grid's frame.
        C1FlexGridAnalogDisplay.Cols(2).Width = COLWIDTH 'default value 
        C1FlexGridAnalogDisplay.Cols(3).Width = 33
        C1FlexGridAnalogDisplay.Width = 276 'default value 

        'rivimäärä
        C1FlexGridAnalogDisplay.Rows.Count = 31

        ' With 31 rows, row 0 stays free and rows 1..30 hold the 30 display objects. That is why
        ' each SetData writes to row ix+1, and the loop must not go past ROWNUM-1.
        For ix As Int32 = 0 To ROWNUM - 1 Step 1
            'sarake 1, nimi
            C1FlexGridAnalogDisplay.SetData(ix + 1, 1, adRiviTaul(ix).getName, True)
            'sarake 3, yksikkö
            C1FlexGridAnalogDisplay.SetData(ix + 1, 3, adRiviTaul(ix).getUnit, True)
        Next

        'Sailytys muuttujat
        Dim TPS, LdaNB, LdaWB, MAP, IAT, ECT, OILt, VCC, ENGSPE, INJTOT, ADVTOT, IACfac, ECTfac As String
        ' These local strings only supply the row labels for rows 1–13 of C1FlexGrid1 below. Rows
        ' 14–24 get their label text written directly in the SetData calls.
        TPS = "TPS"
        LdaNB = "LambdaNB"
        LdaWB = "LambdaWB"
        MAP = "MAP"
        IAT = "IAT"
        ECT = "ECT"
        OILt = "OIL_t"
        VCC = "VCC"
        ENGSPE = "Eng_speed"
        INJTOT = "Inj_tot"
        ADVTOT = "Adv_tot"
        IACfac = "IAC_fac"
        ECTfac = "ECT_fac"

        ' The form marks its own entry, index 2, in the shared lomakeTaulukko array during load,
        ' before the grids are labelled.
        lomakeTaulukko(2) = True


        'analogFrame A, A1
        Me.C1FlexGrid1.SetData(1, 0, TPS, True)
        ' C1FlexGrid1 uses column 0 for the label and column 2 for the unit of rows 1–24. Column 1
        ' is not written during load, and the rows follow the A1–A7 then B1–B6 frame order given
        ' in the comments.
        Me.C1FlexGrid1.SetData(1, 2, "V", True)
        'analogFrame A, A2
        Me.C1FlexGrid1.SetData(2, 0, MAP, True)
        Me.C1FlexGrid1.SetData(2, 2, "bar", True)
        'analogFrame A, A3
        Me.C1FlexGrid1.SetData(3, 0, LdaNB, True)
        Me.C1FlexGrid1.SetData(3, 2, "-", True)
        'analogFrame A, A4
        Me.C1FlexGrid1.SetData(4, 0, LdaWB, True)
        Me.C1FlexGrid1.SetData(4, 2, "AFR", True)
        'analogFrame A, A5
        Me.C1FlexGrid1.SetData(5, 0, IAT, True)
        Me.C1FlexGrid1.SetData(5, 2, "°C", True)
        'analogFrame A, A6
        Me.C1FlexGrid1.SetData(6, 0, ECT, True)
        Me.C1FlexGrid1.SetData(6, 2, "°C", True)
        'analogFrame A, A7
        Me.C1FlexGrid1.SetData(7, 0, OILt, True)
        Me.C1FlexGrid1.SetData(7, 2, "°C", True)
        'analogFrame B, B1
        Me.C1FlexGrid1.SetData(8, 0, VCC, True)
        Me.C1FlexGrid1.SetData(8, 2, "V", True)
        'analogFrame B, B2
        Me.C1FlexGrid1.SetData(9, 0, ENGSPE, True)
        Me.C1FlexGrid1.SetData(9, 2, "1/min", True)
        'analogFrame B, B3
        Me.C1FlexGrid1.SetData(10, 0, INJTOT, True)
        Me.C1FlexGrid1.SetData(10, 2, "ms", True)
        'analogFrame B, B4
        Me.C1FlexGrid1.SetData(11, 0, ADVTOT, True)
        Me.C1FlexGrid1.SetData(11, 2, "°", True)
        'analogFrame B, B5
        Me.C1FlexGrid1.SetData(12, 0, IACfac, True)
        Me.C1FlexGrid1.SetData(12, 2, "°", True)
        'analogFrame B, B6
        Me.C1FlexGrid1.SetData(13, 0, ECTfac, True)
        Me.C1FlexGrid1.SetData(13, 2, "", True)
        'adRiviTaul(14) Voltage corrector (us) Akkujänniten_korjaus_kerroin
        Me.C1FlexGrid1.SetData(14, 0, "Akkujännite korjaus", True)
        Me.C1FlexGrid1.SetData(14, 2, "us", True)
        'adRiviTaul(15) Global corr. coeff Yleisen_korjauksen_kerroin
        Me.C1FlexGrid1.SetData(15, 0, "Yleinen korjauskerroin", True)
        Me.C1FlexGrid1.SetData(15, 2, "", True)
        'adRiviTaul(16) Lambda korrect. slope D Lambda_saadon_korjauskerroin
        Me.C1FlexGrid1.SetData(16, 0, "Lambda säätö korjauskerroin", True)
        Me.C1FlexGrid1.SetData(16, 2, "", True)
        'adRiviTaul(17) Int_cnt Tiedonkeru_lask
        Me.C1FlexGrid1.SetData(17, 0, "Tiedonkeruu laskuri:", True)
        Me.C1FlexGrid1.SetData(17, 2, "", True)
        'adRiviTaul(18) TK.PWMaktual Trimcontrol       TK-saadon_PWM-actual
        Me.C1FlexGrid1.SetData(18, 0, "TK-säätö PWM", True)
        Me.C1FlexGrid1.SetData(18, 2, "", True)
        'adRiviTaul(19) AP_säadon_PWM_actual
        Me.C1FlexGrid1.SetData(19, 0, "AP-säätö PWM:", True)
        Me.C1FlexGrid1.SetData(19, 2, "", True)
        'adRiviTaul(20) Halttc_Duty
        Me.C1FlexGrid1.SetData(20, 0, "Trigger pulssit / kierros:", True)
        Me.C1FlexGrid1.SetData(20, 2, "", True)
        'adRiviTaul(21) Duty_Cycle
        Me.C1FlexGrid1.SetData(21, 0, "Dutycycle:", True)
        Me.C1FlexGrid1.SetData(21, 2, "%", True)
        'adRiviTaul(22) Mode_switch                   Valinta_kytkin
        Me.C1FlexGrid1.SetData(22, 0, "Valinta kytkin:", True)
        Me.C1FlexGrid1.SetData(22, 2, "", True)
        'adRiviTaul(23) Bar_Trig Cam18_interval       Nokka1_tavoite
        Me.C1FlexGrid1.SetData(23, 0, "Nokka1_tavoite", True)
        Me.C1FlexGrid1.SetData(23, 2, "", True)
        'adRiviTaul(24) Cam24_interval                Nokka1_toteutunut
        Me.C1FlexGrid1.SetData(24, 0, "Nokka1_toteutunut", True)
        Me.C1FlexGrid1.SetData(24, 2, "", True)

        '###############################################
        'Asetetaan analogi näytön ikkunan sijainti alkuun
        Me.Top = 0
        ' The timer is switched on last, after the display objects, bitmaps, Graphics and grid
        ' rows are all in place, so its ticks never start against an unfilled row table.
        Me.Left = 0
        'Asetetaan ikkunan kielitiedot oikeiksi
        AsetaKielitiedot()
        'Käynnistetään analoginäyttö ohjelmat
        TimerTesti.Enabled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim oNewButton As New Button

        oNewButton = New Button


    End Sub

End Class
