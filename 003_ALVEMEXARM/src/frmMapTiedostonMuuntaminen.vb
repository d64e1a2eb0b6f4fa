''' <summary>
''' Reads settings bytes from a binary map file into the form's text boxes. On request, it converts
''' the file's two 26×26 byte tables, plus axis and setting values derived from the edited fields,
''' into 16-bit entries written through memory.saveInt16MemoryStream. Load fills the fields through
''' avataanMapTiedosto, and ButtonMuunna_Click later reads them back with Val, so edits made in
''' between take effect. The offset fields and the merkki8 buffer are shared scratch state that each
''' method resets. Every conversion sets cs.paivitaKartat, and the click handler then enables
''' frmMain.Timer2.
''' </summary>
Public Class frmMapTiedostonMuuntaminen

    Dim dataZ As Double
    Dim recordcurrent1 As Long
    Dim recordcurrent2 As Long
    Dim recordstart1 As Long
    Dim recordstart2 As Long
    ''' <summary>
    ''' A one-character buffer, so a Binary-mode FileGet into it reads exactly one byte, and Asc
    ''' then gives that byte's character code.
    ''' </summary>
    Dim merkki8 As String = New String(ChrW(0), 1)
    Dim merkki16 As String = New String(ChrW(0), 2)
    ''' <summary>
    ''' Captions are fetched once, when the form is constructed, and AsetaKielitiedot indexes them
    ''' up to 17.
    ''' </summary>
    Dim nimetTaul As String() = frmMain.kielitiedot.frmMapTiedostonMuuntaminenLang

    Sub New()
        InitializeComponent()

    End Sub
    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

   
    Private Sub frmMapTiedostonMuuntaminen_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        ' Clears entry 3 of lomakeTaulukko when the form is disposed, whether it was closed with
        ' Escape or otherwise.
        lomakeTaulukko(3) = False
    End Sub

    Private Sub frmMapTiedostonMuuntaminen_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub frmMapTiedostonMuuntaminen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        AsetaKielitiedot()

        txtTiedostonNimi.Text = cs.tiedostonNimiMap
        avataanMapTiedosto()
    End Sub

    ''' <summary>
    ''' Offsets are added to recordstart1, which is still zero when this runs from Load, so
    ''' positions such as 7987 are plain 1-based Binary-mode file positions.
    ''' </summary>
    Public Sub avataanMapTiedosto()

        Try
            FileOpen(2, tiedostonNimiMap, OpenMode.Binary, OpenAccess.Read)
            'Huom perustiedot samat kuin kartassa.
            recordcurrent1 = 0

            recordcurrent1 = 7987

            FileGet(2, merkki8, recordstart1 + recordcurrent1)

            ' The first setting is stored in units of ten, so a byte of 50 shows as 500.
            dataZ = Asc(merkki8) * 10
            txtPerusaukioloaika.Text = Str(dataZ)

            recordcurrent1 = 7988

            FileGet(2, merkki8, recordstart1 + recordcurrent1)

            dataZ = Asc(merkki8)
            txtSuutinlisa.Text = Str(dataZ)

            recordcurrent1 = 7998
            FileGet(2, merkki8, recordstart1 + recordcurrent1)
            dataZ = Asc(merkki8)

            ' The byte at 7998 selects the load axis: up to 200 means MAP, above means TPS. Only
            ' the matching header checkbox stays visible and checked, so the click handler runs
            ' just one of the two load-point updates.
            If dataZ <= 200 Then
                txtOhjaustapa.Text = "MAP"
                chkTpsOtsikot.Checked = False
                chkTpsOtsikot.Visible = False
                chkMapOtsikot.Checked = True
                chkMapOtsikot.Visible = True
            Else
                txtOhjaustapa.Text = "TPS"
                chkTpsOtsikot.Checked = True
                chkTpsOtsikot.Visible = True
                chkMapOtsikot.Checked = False
                chkMapOtsikot.Visible = False
            End If

            If txtOhjaustapa.Text = "TPS" Then


                recordcurrent1 = 7991
                FileGet(2, merkki8, recordstart1 + recordcurrent1)
                dataZ = Asc(merkki8)
                txtKuormitusMin.Text = Str(dataZ)

                recordcurrent1 = 7992
                FileGet(2, merkki8, recordstart1 + recordcurrent1)
                dataZ = Asc(merkki8)
                TxtKuormitusMax.Text = Str(dataZ)


            Else   ' MAP
                'MAP arvojen haku
                FileGet(2, merkki8, 129)
                ' In MAP mode the load limits come from positions 129 and 130 as 100*(-2 +
                ' 0.05*byte), so a byte of 40 gives 0 and a byte of 60 gives 100.
                dataZ = Asc(merkki8)
                Dim tmp As Double
                tmp = -2 + 0.05 * dataZ
                txtKuormitusMin.Text = 100 * Math.Round(tmp, 2)
                FileGet(2, merkki8, 130)
                dataZ = Asc(merkki8)
                tmp = -2 + 0.05 * dataZ
                TxtKuormitusMax.Text = 100 * Math.Round(tmp, 2)


            End If


            recordcurrent1 = 7997

            FileGet(2, merkki8, recordstart1 + recordcurrent1)

            dataZ = Asc(merkki8)
            ' Rpm bytes are in steps of 60, so a byte of 100 shows as 6000.
            dataZ = dataZ * 60
            txtKartastonMinimiRpm.Text = Str(dataZ)


            recordcurrent1 = 7986

            FileGet(2, merkki8, recordstart1 + recordcurrent1)

            dataZ = Asc(merkki8)
            dataZ = dataZ * 60
            txtRpmRajoitin.Text = Str(dataZ)
            FileClose(2)

            ' The default multiplier of 1 leaves the values computed in muunnaSeoskartta unscaled.
            txtKerroin.Text = 1
        Catch ex As Exception
            ' A file that cannot be read is closed and shown, and with its fields unread there is
            ' nothing to convert.
            FileClose(2)
            MsgBox(ex.Message)
            ButtonMuunna.Enabled = False
        End Try

    End Sub

    ''' <summary>
    ''' Writes 26 rpm header values from 3756, each 300 above the last and starting at the edited
    ''' minimum; a minimum of 600 gives 600, 900, and so on up to 8100.
    ''' </summary>
    Sub muunnaRpmOtsikot()
        recordcurrent2 = 0
        recordstart2 = 3756

        For i = 0 To 25
            dataZ = Val(txtKartastonMinimiRpm.Text)
            dataZ = dataZ + 300 * i
            Call memory.saveInt16MemoryStream(recordstart2 + recordcurrent2, dataZ)
            recordcurrent2 += 2
        Next
        cs.paivitaKartat = True

    End Sub
    ''' <summary>
    ''' Copies a 26×26 byte table starting at file position 4058 into 676 consecutive 16-bit entries
    ''' starting at 1000. After each row of 26 bytes the source skips 130 more, so rows lie 156
    ''' bytes apart, and the 1352 output bytes end exactly where muunnaSytkaKartta begins at 2352.
    ''' </summary>
    Public Sub muunnaSeoskartta()

        FileOpen(1, cs.tiedostonNimiMap, OpenMode.Binary, OpenAccess.Read)

        recordcurrent1 = 0
        recordcurrent2 = 0
        recordstart1 = 4058
        recordstart2 = 1000

        For j As Long = 0 To 25   '       'Rpm
            For i As Long = 0 To 25   '       'kuormitus 
                FileGet(1, merkki8, recordstart1 + recordcurrent1)
                recordcurrent1 += 1
                dataZ = 0
                ' Each cell becomes (suutinlisa*byte + perusaukioloaika)*kerroin; with 4, 100, 500
                ' and 1 that is 900. Text that Val cannot read counts as 0.
                dataZ = Val(txtSuutinlisa.Text) * Asc(merkki8)
                dataZ = dataZ + Val(txtPerusaukioloaika.Text)
                dataZ = dataZ * Val(txtKerroin.Text)
                Call memory.saveInt16MemoryStream(recordstart2 + recordcurrent2, dataZ)
                recordcurrent2 += 2
            Next i
            recordcurrent1 += 130
        Next j
        cs.paivitaKartat = True
        FileClose(1)
       
    End Sub

    ''' <summary>
    ''' Walks the same 26×26 row layout as muunnaSeoskartta, but from file position 132 into 2352
    ''' onward; its 1352 bytes end at 3704, where the load points begin.
    ''' </summary>
    Public Sub muunnaSytkaKartta()

        FileOpen(1, cs.tiedostonNimiMap, OpenMode.Binary, OpenAccess.Read)

        recordcurrent1 = 0
        recordcurrent2 = 0
        recordstart1 = 132
        recordstart2 = 2352

        For j As Long = 0 To 25   '       'Rpm
            For i As Long = 0 To 25   '       'kuormitus
                FileGet(1, merkki8, recordstart1 + recordcurrent1)
                recordcurrent1 += 1
                dataZ = 0
                ' Multiplying by 256 places the byte in the upper half of the 16-bit value, so 10
                ' becomes 2560.
                dataZ = 256 * Asc(merkki8)
                Call memory.saveInt16MemoryStream(recordstart2 + recordcurrent2, dataZ)

                recordcurrent2 += 2

            Next i
            recordcurrent1 += 130
        Next j


        FileClose(1)
        cs.paivitaKartat = True

    End Sub

    Private Sub Button2_Click(sender As Object, e As System.EventArgs)
        frmMain.Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' Spreads 26 load points evenly from min to max in 25 steps, rounds each and shifts it into
    ''' the upper byte; with min 0 and max 100, point 5 is 20, stored as 5120. It then also writes
    ''' the same general values as paivitaYleiset.
    ''' </summary>
    Sub paivitaTPSkuormituspisteet()

        recordcurrent2 = 0
        recordstart2 = 3704

        For i = 0 To 25

            Dim tmp As Double
            tmp = Val(TxtKuormitusMax.Text) - Val(txtKuormitusMin.Text)
            tmp = tmp / 25
            tmp = Val(txtKuormitusMin.Text) + tmp * i

            dataZ = Math.Round(tmp, 0) * 256
            Call memory.saveInt16MemoryStream(recordstart2 + recordcurrent2, dataZ)
            merkki16 = int16string.int16toString(dataZ)
            recordcurrent2 = recordcurrent2 + 2
        Next
        If txtOhjaustapa.Text = "MAP" Then
            dataZ = 1
        Else
            dataZ = 0
        End If
        merkki16 = int16string.int16toString(dataZ)
        Call memory.saveInt16MemoryStream(7554, dataZ)

        dataZ = Val(txtRpmRajoitin.Text)
        merkki16 = int16string.int16toString(dataZ)
        Call memory.saveInt16MemoryStream(5866, dataZ)

        dataZ = dataZ + 300
        merkki16 = int16string.int16toString(dataZ)
        Call memory.saveInt16MemoryStream(5864, dataZ)

        cs.paivitaKartat = True
    End Sub

    ''' <summary>
    ''' Writes the axis flag at 7554 (1 for MAP, otherwise 0), the rpm limiter value at 5866 and
    ''' that value plus 300 at 5864.
    ''' </summary>
    Sub paivitaYleiset()


        recordcurrent2 = 0
        recordstart2 = 3704
        If txtOhjaustapa.Text = "MAP" Then
            dataZ = 1
        Else
            dataZ = 0
        End If

        Call memory.saveInt16MemoryStream(7554, dataZ)

        dataZ = Val(txtRpmRajoitin.Text)

        Call memory.saveInt16MemoryStream(5866, dataZ)

        dataZ = dataZ + 300

        Call memory.saveInt16MemoryStream(5864, dataZ)

        cs.paivitaKartat = True
    End Sub

    ''' <summary>
    ''' Runs only in MAP mode and writes 26 evenly spaced load points at 7502, mapping -100..315
    ''' linearly onto 0..65535. A point of 0 gives 100/415*65535, which rounds to 15792.
    ''' </summary>
    Sub paivitaMAPkuormituspisteet()

        If txtOhjaustapa.Text = "MAP" Then

            recordcurrent2 = 0
            recordstart2 = 7502

            For i = 0 To 25

                Dim tmp As Double
                tmp = Val(TxtKuormitusMax.Text) - Val(txtKuormitusMin.Text)
                tmp = tmp / 25
                tmp = tmp * i + Val(txtKuormitusMin.Text)
                tmp = (tmp + 100) / 415 * 65535

                dataZ = Math.Round(tmp, 0)

                Call memory.saveInt16MemoryStream(recordstart2 + recordcurrent2, dataZ)

                recordcurrent2 = recordcurrent2 + 2

            Next
            cs.paivitaKartat = True
        Else

        End If

    End Sub

    Private Sub chkSytka_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSytka.CheckedChanged

    End Sub

    ''' <summary>
    ''' Runs the checked conversions in a fixed order, each writing its own region. The TPS update
    ''' and paivitaYleiset both write 7554, 5864 and 5866 from the same text boxes, so running both
    ''' stores the same values twice.
    ''' </summary>
    Private Sub ButtonMuunna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMuunna.Click
        If chkSytka.Checked Then
            muunnaSytkaKartta()
        End If
        If chkSeos.Checked Then
            muunnaSeoskartta()
        End If
        If chkRpmOtsikot.Checked Then
            muunnaRpmOtsikot()
        End If
        If chkTpsOtsikot.Checked Then
            paivitaTPSkuormituspisteet()
        End If
        If chkMapOtsikot.Checked Then
            paivitaMAPkuormituspisteet()
        End If
        If chkYleiset.Checked Then
            paivitaYleiset()
        End If
        frmMain.Timer2.Enabled = True

    End Sub

    Private Sub frmMapTiedostonMuuntaminen_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown

    End Sub

    ''' <summary>
    ''' Captions are applied by index, and index 3 is shared by three checkboxes. If nimetTaul is
    ''' too short, the error is shown and captions from the failing index onward keep their designer
    ''' text; the function returns 0 either way.
    ''' </summary>
    Private Function AsetaKielitiedot()
        Try

            Me.Text = nimetTaul(0)
            ButtonMuunna.Text = nimetTaul(1)
            Label1.Text = nimetTaul(2)
            chkSeos.Text = nimetTaul(3)
            chkSytka.Text = nimetTaul(3)
            chkYleiset.Text = nimetTaul(3)
            GroupBox1.Text = nimetTaul(4)
            Label3.Text = nimetTaul(5)
            Label2.Text = nimetTaul(6)
            Label7.Text = nimetTaul(7)
            GroupBox3.Text = nimetTaul(8)
            GroupBox2.Text = nimetTaul(9)

            Label6.Text = nimetTaul(10)
            Label4.Text = nimetTaul(11)
            Label5.Text = nimetTaul(12)
            Label8.Text = nimetTaul(13)
            Label9.Text = nimetTaul(14)
            chkMapOtsikot.Text = nimetTaul(15)
            chkTpsOtsikot.Text = nimetTaul(16)
            chkRpmOtsikot.Text = nimetTaul(17)

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MAP Transformation window: Language error")
        End Try

        Return 0
    End Function
End Class
