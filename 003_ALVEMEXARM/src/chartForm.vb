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

    Private Function tavuja() As Integer
        If zKoko > 255 Then Return 2
        Return 1
    End Function

    ' X (rpm) is the outer index: the Y cells of one X are side by side, as the .map converter writes them
    Private Function osoite(ByVal x As Integer, ByVal y As Integer) As Long
        Return recordStart + (x * kokoY + y) * tavuja()
    End Function

    ' the axis record's word, or the step between min and max where the page has no record
    Private Function otsikko(ByVal i As Integer, ByVal koko As Integer, ByVal min As Double, ByVal max As Double, ByVal des As Integer, ByVal tietue As Long) As String
        If tietue > 999 Then Return Trim(Str(readInt16MemoryStream(tietue + 2 * i)))
        Return otsikko(i, koko, min, max, des)
    End Function

    Private Function naytettava(ByVal raaka As Double) As Double
        If zKoko = 0 Then Return raaka
        Return Math.Round(otsikkoZmin + raaka * (otsikkoZmax - otsikkoZmin) / zKoko, Math.Max(0, Math.Min(15, otsikkoZdes)))
    End Function

    Private Function otsikko(ByVal i As Integer, ByVal koko As Integer, ByVal min As Double, ByVal max As Double, ByVal des As Integer) As String
        If koko <= 1 Then Return Trim(Str(min))
        Return Trim(Str(Math.Round(min + i * (max - min) / (koko - 1), Math.Max(0, Math.Min(15, des)))))
    End Function

    ''' <summary>
    ''' Fills the grid from the image.
    ''' </summary>
    Sub lataaKartta()
        lataus = True
        DataGridView1.ColumnCount = kokoX
        DataGridView1.RowCount = kokoY
        For x = 0 To kokoX - 1
            DataGridView1.Columns(x).HeaderText = otsikko(x, kokoX, otsikkoXmin, otsikkoXmax, otsikkoXdes, recordStart_xOtsikot)
            DataGridView1.Columns(x).Width = 48
            DataGridView1.Columns(x).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        For y = 0 To kokoY - 1
            DataGridView1.Rows(y).HeaderCell.Value = otsikko(y, kokoY, otsikkoYmin, otsikkoYmax, otsikkoYdes, recordStart_yOtsikot)
            For x = 0 To kokoX - 1
                If tavuja() = 2 Then
                    DataGridView1(x, y).Value = naytettava(readInt16MemoryStream(osoite(x, y)))
                Else
                    DataGridView1(x, y).Value = naytettava(readInt8MemoryStream(osoite(x, y)))
                End If
            Next
        Next
        lblYksikot.Text = otsikkoXyksikko & " / " & otsikkoYyksikko & " : " & otsikkoZyksikko
        lataus = False
    End Sub

    Private Sub chartForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lataaKartta()
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' A typed value goes back into the image as the nearest stored value.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If lataus Then Exit Sub
        Dim raaka As Double = Val(Replace(CStr(DataGridView1(e.ColumnIndex, e.RowIndex).Value), ",", "."))
        If otsikkoZmax <> otsikkoZmin Then raaka = (raaka - otsikkoZmin) * zKoko / (otsikkoZmax - otsikkoZmin)
        raaka = Math.Max(0, Math.Min(If(tavuja() = 2, 65535, 255), Math.Round(raaka)))
        Dim solu As Long = osoite(e.ColumnIndex, e.RowIndex)
        If tavuja() = 2 Then
            saveInt16MemoryStream(solu, CInt(raaka))
        Else
            saveInt8MemoryStream(solu, CInt(raaka))
        End If
        ' online the word holding the cell goes to the ECU at the same offset from muistinOsoite
        solu = solu - ((solu - recordStart) Mod 2)
        cs.lisaaLahetysjonoon(muistinOsoite + (solu - recordStart), int16string.int16toString(readInt16MemoryStream(solu)))
        lataus = True
        DataGridView1(e.ColumnIndex, e.RowIndex).Value = naytettava(raaka)
        lataus = False
    End Sub

    ''' <summary>
    ''' Follows the flags that frmMain sets after a bulk change of the image.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If cs.closeAllMaps Then
            Me.Close()
        ElseIf cs.paivitaKartat Then
            lataaKartta()
        End If
    End Sub

    Private Sub chartForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        kartat.lataaKarttaTaulukko(kartanIndeksi) = False
    End Sub
End Class
