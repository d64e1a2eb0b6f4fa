''' <summary>
''' The map editor: one window a map or table page, the cells of the page as a grid over the memory
''' image. A cell shows otsikkoZmin + raw * (otsikkoZmax - otsikkoZmin) / zKoko, stored as a 16-bit
''' word when zKoko is above 255, else as a byte, X by X from recordStart.
''' </summary>
Public Class chartForm
    ' kartat.lataaKartasto asettaa nämä ennen Show:ta
    Public tyyppi As Integer
    Public kartanIndeksi As Integer
    Public kokoX, kokoY As Integer
    Public recordStart As Long
    Public muistinOsoite As Integer
    Public zKoko As Integer
    Public otsikkoYmax, otsikkoYmin, otsikkoYdes, otsikkoYstep As Integer
    Public otsikkoYyksikko As String
    Public otsikkoXmax, otsikkoXmin, otsikkoXdes, otsikkoXstep As Integer
    Public otsikkoXyksikko As String
    Public otsikkoZmax, otsikkoZmin As Double
    Public otsikkoZdes, otsikkoZstep As Integer
    Public otsikkoZyksikko As String
    Public pageNappaimenVaikutus, muutosNappaimenVaikutus As Integer
    Public recordStart_xOtsikot, recordStart_yOtsikot As Long
    Public xMittaus, yMittaus As Integer
    Public karttaAktiivinenLippu As Integer
    Public specialToiminto As Integer
    Dim lataus As Boolean
    ''' <summary>
    ''' The chart window's texts: 1 and 16 tracking on and off, 2 copy, 4 markings, 18 clear.
    ''' </summary>
    Dim nimetTaul() As String = frmMain.kielitiedot.chartFormLang()
    Dim seuranta As Boolean = True

    Private Function tavuja() As Integer
        If zKoko > 255 Then Return 2
        Return 1
    End Function

    ' X (rpm) is the outer index: the Y cells of one X are side by side, as the .map converter writes them
    Private Function osoite(ByVal x As Integer, ByVal y As Integer) As Long
        Return recordStart + (x * kokoY + y) * tavuja()
    End Function

    ' a cell's stored value: a word or a byte as zKoko says
    Private Function raaka(ByVal x As Integer, ByVal y As Integer) As Integer
        If tavuja() = 2 Then Return readInt16MemoryStream(osoite(x, y))
        Return readInt8MemoryStream(osoite(x, y))
    End Function

    ' the axis record's word as its own page shows it, two decimals: TPS points (3704, 7726, 8048)
    ' in V over 0..5, MAP points (7502, 7778) in bar over the range their pages take from 7560,
    ' 7562 and 7564, rpm points as they are; or the step between min and max where there is no record
    Private Function otsikko(ByVal i As Integer, ByVal koko As Integer, ByVal min As Double, ByVal max As Double, ByVal des As Integer, ByVal tietue As Long) As String
        If tietue <= 999 Then Return otsikko(i, koko, min, max, des)
        Dim sana As Integer = readInt16MemoryStream(tietue + 2 * i)
        Dim ala As Double = 0, yla As Double = 5
        Select Case tietue
            Case 3704, 7726, 8048
            Case 7502, 7778
                ala = -1 : yla = 3.15
                If readInt16MemoryStream(7560) = 1 Then
                    ala = readInt16MemoryStream(7562) / 1000 - 1
                    yla = readInt16MemoryStream(7564) / 1000 - 1
                End If
            Case Else
                Return CStr(sana)
        End Select
        Return CStr(Math.Round(ala + sana * (yla - ala) / 65535, 2))
    End Function

    ' a cell's text: the grid parses a typed text by the type of the value it replaces, so a text
    ' reaches CellEndEdit and its own rule as it was typed
    Private Function naytettava(ByVal raaka As Double) As String
        If zKoko = 0 Then Return CStr(raaka)
        Return CStr(Math.Round(otsikkoZmin + raaka * (otsikkoZmax - otsikkoZmin) / zKoko, Math.Max(0, Math.Min(15, otsikkoZdes))))
    End Function

    Private Function otsikko(ByVal i As Integer, ByVal koko As Integer, ByVal min As Double, ByVal max As Double, ByVal des As Integer) As String
        If koko <= 1 Then Return CStr(min)
        Return CStr(Math.Round(min + i * (max - min) / (koko - 1), Math.Max(0, Math.Min(15, des))))
    End Function

    ''' <summary>
    ''' Fills the grid from the image. A one-row table (tyyppi 1) lays its cells along the page's Y
    ''' axis, whose unit heads the row; its X values are filler.
    ''' </summary>
    Sub lataaKartta()
        lataus = True
        DataGridView1.ColumnCount = kokoX
        DataGridView1.RowCount = kokoY
        For x = 0 To kokoX - 1
            If tyyppi = 1 Then
                DataGridView1.Columns(x).HeaderText = otsikko(x, kokoX, otsikkoYmin, otsikkoYmax, otsikkoYdes, recordStart_yOtsikot)
            Else
                DataGridView1.Columns(x).HeaderText = otsikko(x, kokoX, otsikkoXmin, otsikkoXmax, otsikkoXdes, recordStart_xOtsikot)
            End If
            DataGridView1.Columns(x).Width = 48
            DataGridView1.Columns(x).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        For y = 0 To kokoY - 1
            DataGridView1.Rows(y).HeaderCell.Value = If(tyyppi = 1, otsikkoYyksikko, otsikko(y, kokoY, otsikkoYmin, otsikkoYmax, otsikkoYdes, recordStart_yOtsikot))
            For x = 0 To kokoX - 1
                DataGridView1(x, y).Value = naytettava(raaka(x, y))
            Next
        Next
        lblYksikot.Text = otsikkoXyksikko & " / " & otsikkoYyksikko & " : " & otsikkoZyksikko
        lataus = False
    End Sub

    Dim valilehti As TabPage

    Private Sub chartForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lataaKartta()
        ' while the live cell is followed, the command turns it off
        SeurantaToolStripMenuItem.Text = nimetTaul(16)
        KopioiToolStripMenuItem.Text = nimetTaul(2)
        MerkinnatToolStripMenuItem.Text = nimetTaul(4)
        TyhjennaToolStripMenuItem.Text = nimetTaul(18)
        valilehti = New TabPage(Trim(Text))
        frmMain.AddTabPage(valilehti)
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' A typed value goes back into the image as the nearest stored value; a text left as it was
    ''' shown keeps its word.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If lataus Or CStr(DataGridView1(e.ColumnIndex, e.RowIndex).Value) = naytettava(Me.raaka(e.ColumnIndex, e.RowIndex)) Then Exit Sub
        Dim raaka As Double = Val(Replace(CStr(DataGridView1(e.ColumnIndex, e.RowIndex).Value), ",", "."))
        If otsikkoZmax <> otsikkoZmin Then raaka = (raaka - otsikkoZmin) * zKoko / (otsikkoZmax - otsikkoZmin)
        tallennaSolu(e.ColumnIndex, e.RowIndex, raaka)
    End Sub

    ''' <summary>
    ''' The step a key gives the selected cells: + and - muutosNappaimenVaikutus, Page Up and Page
    ''' Down pageNappaimenVaikutus stored steps; 0 for any other key.
    ''' </summary>
    Private Function askel(ByVal nappain As Keys) As Integer
        Select Case nappain
            Case Keys.Add, Keys.Oemplus
                Return muutosNappaimenVaikutus
            Case Keys.Subtract, Keys.OemMinus
                Return -muutosNappaimenVaikutus
            Case Keys.PageUp
                Return pageNappaimenVaikutus
            Case Keys.PageDown
                Return -pageNappaimenVaikutus
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' KeyPreview brings the step keys here before the grid, which would open its editor on them
    ''' (as they go down and as they come up) or move the current cell; in the editor they are typed.
    ''' </summary>
    Private Sub chartForm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Dim muutos As Integer = askel(e.KeyCode)
        If DataGridView1.IsCurrentCellInEditMode Or muutos = 0 Then Exit Sub
        For Each solu As DataGridViewCell In DataGridView1.SelectedCells
            tallennaSolu(solu.ColumnIndex, solu.RowIndex, raaka(solu.ColumnIndex, solu.RowIndex) + muutos)
        Next
        e.SuppressKeyPress = True
    End Sub

    Private Sub chartForm_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp
        If Not DataGridView1.IsCurrentCellInEditMode And askel(e.KeyCode) <> 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Stores a cell's raw value, kept within 0..zKoko, into the image at once; online the word
    ''' holding the cell is also queued for the ECU at the same offset from muistinOsoite.
    ''' </summary>
    Sub tallennaSolu(ByVal x As Integer, ByVal y As Integer, ByVal raaka As Double)
        raaka = Math.Max(0, Math.Min(If(tavuja() = 2, 65535, 255), Math.Min(zKoko, Math.Round(raaka))))
        Dim solu As Long = osoite(x, y)
        If tavuja() = 2 Then
            saveInt16MemoryStream(solu, CInt(raaka))
        Else
            saveInt8MemoryStream(solu, CInt(raaka))
        End If
        solu = solu - ((solu - recordStart) Mod 2)
        cs.lisaaLahetysjonoon(muistinOsoite + (solu - recordStart), int16string.int16toString(readInt16MemoryStream(solu)))
        lataus = True
        DataGridView1(x, y).Value = naytettava(raaka)
        lataus = False
    End Sub

    ''' <summary>
    ''' Follows the flags that frmMain sets after a bulk change of the image; on a 26 x 26 map shows
    ''' the live cell of the analog frame (bytes 32 and 31: column and row) and the datalog's marks.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If cs.closeAllMaps Then
            Me.Close()
            Exit Sub
        ElseIf cs.paivitaKartat Then
            lataaKartta()
        End If
        If kokoX <> 26 Or kokoY <> 26 Then Exit Sub
        Dim x1 As Integer = -1, y1 As Integer = -1
        If seuranta And cs.tilaOnline And cs.analogiaTavuina IsNot Nothing Then
            If cs.analogiaTavuina.Length >= 32 Then
                x1 = cs.analogiaTavuina(31)
                y1 = cs.analogiaTavuina(30)
            End If
        End If
        For x = 0 To 25
            For y = 0 To 25
                Dim vari As Color = DataGridView1.DefaultCellStyle.BackColor
                If cs.tiedonkeruuMerkkausTaulukko(x, y) Then vari = Color.LightSkyBlue
                If x = x1 And y = y1 Then vari = Color.Orange
                If DataGridView1(x, y).Style.BackColor <> vari Then DataGridView1(x, y).Style.BackColor = vari
            Next
        Next
    End Sub

    Private Sub SeurantaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SeurantaToolStripMenuItem.Click
        seuranta = Not seuranta
        SeurantaToolStripMenuItem.Text = If(seuranta, nimetTaul(16), nimetTaul(1))
    End Sub

    Private Sub KopioiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KopioiToolStripMenuItem.Click
        If DataGridView1.GetCellCount(DataGridViewElementStates.Selected) > 0 Then Clipboard.SetDataObject(DataGridView1.GetClipboardContent())
    End Sub

    ''' <summary>
    ''' Clears the datalog's marks, here and in every map window.
    ''' </summary>
    Private Sub TyhjennaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TyhjennaToolStripMenuItem.Click
        Array.Clear(cs.tiedonkeruuMerkkausTaulukko, 0, cs.tiedonkeruuMerkkausTaulukko.Length)
    End Sub

    Private Sub chartForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        kartat.lataaKarttaTaulukko(kartanIndeksi) = False
        If valilehti IsNot Nothing Then frmMain.RemoveTabPage(valilehti)
    End Sub
End Class
