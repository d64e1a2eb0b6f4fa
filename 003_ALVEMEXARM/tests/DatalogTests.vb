Imports Xunit
Imports ALVEMEX.ARM

' The log viewer over keruu.txt: 16-byte records (X32) from file byte 999 on.
Public Class DatalogTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit builds a new instance for each test, so these fields, the form lookup and the log file
    ''' below are set up again before every test.
    ''' </summary>
    Private ReadOnly paaikkuna As frmMain = StartTests.Kaynnissa()
    ''' <summary>
    ''' The timer is kept only so Dispose can stop it when the test ends.
    ''' </summary>
    Private ReadOnly kuittaus As Windows.Forms.Timer = StartTests.ViestitKuitataan()
    Private ReadOnly keruu As String = IO.Path.Combine(Windows.Forms.Application.StartupPath, "keruu.txt")
    ''' <summary>
    ''' The "N" format gives 32 hex digits with no hyphens, so each test saves to its own file,
    ''' which Dispose deletes again.
    ''' </summary>
    Private ReadOnly tallennettu As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".dt2")
    ''' <summary>
    ''' The upper bound gives a length of 999 + 1024 = 2023 bytes, which is a 999-byte head and then
    ''' 64 records of 16 bytes. Any byte not set below stays zero.
    ''' </summary>
    Private ReadOnly loki(999 + 64 * 16 - 1) As Byte

    Public Sub New()
        cs.KeruuModedefault = True
        ' Each test overwrites keruu.txt with the same 64 records. Only bytes 0 and 9 differ from
        ' record to record, so a shown value tells which record it came from.
        For tietue = 0 To 63
            loki(999 + 16 * tietue) = CByte(tietue)             ' VCC
            loki(999 + 16 * tietue + 1) = 100                   ' TPS: load 100 x 256
            loki(999 + 16 * tietue + 2) = 40                    ' rpm 40 x 60
            ' Record n holds n here, so its injection time is n x 256 us. For example, record 13
            ' gives 3328 us.
            loki(999 + 16 * tietue + 9) = CByte(tietue)         ' INJ_us / 256
        Next
        IO.File.WriteAllBytes(keruu, loki)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        kuittaus.Dispose()
        ' ToArray takes a copy first, because closing a form changes OpenForms while it is being
        ' walked.
        For Each lomake In Windows.Forms.Application.OpenForms.OfType(Of frmTkeruu).ToArray()
            lomake.Close()
        Next
        IO.File.Delete(tallennettu)
    End Sub

    ''' <summary>
    ''' Answers the next file dialog with the path, as a user typing it and pressing Open or Save.
    ''' </summary>
    Private Shared Sub TiedostoValitaan(ByVal polku As String)
        ' The dialog is modal, so this must be called before the call that opens it. The timer
        ' then ticks every 200 ms on the dialog's own message loop.
        Dim ajastin As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler ajastin.Tick, Sub()
                                     For Each ikkuna In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).ToArray()
                                         If ikkuna.GetType().Name = "DialogForm" Then
                                             ' The timer is disposed on the first dialog it finds,
                                             ' so it answers that one only. Until a dialog
                                             ' appears, it keeps ticking.
                                             ajastin.Dispose()
                                             ' Only a ComboBox of exactly that type counts, not a
                                             ' subclass. A box whose text holds "(*." is the file
                                             ' type filter and is passed over.
                                             ikkuna.Controls.OfType(Of Windows.Forms.ComboBox).First(Function(c) c.GetType() Is GetType(Windows.Forms.ComboBox) And Not c.Text.Contains("(*.")).Text = polku
                                             ikkuna.Controls.OfType(Of Windows.Forms.Button).First(Function(b) b.Text = "Open" Or b.Text = "Save").PerformClick()
                                         End If
                                     Next
                                 End Sub
        ajastin.Start()
    End Sub

    Private Function katselu() As frmTkeruu
        Dim lomake As New frmTkeruu
        lomake.Show()
        ' drawn as it opens, with the channel boxes over the menu strip that fills the form
        StartTests.Odota(Function() lomake.C1Chart2.ChartGroups(0).ChartData.SeriesList.Count > 2 AndAlso lomake.C1Chart2.ChartGroups(0).ChartData.SeriesList(2).Y.Count > 0, 5)
        Assert.Equal(40.0, CDbl(lomake.C1Chart2.ChartGroups(0).ChartData.SeriesList(2).Y(0)))
        ' In WinForms a lower child index is nearer the front, so this checks that the box is
        ' drawn over the strip.
        Assert.True(lomake.Controls.GetChildIndex(lomake.Controls("RPM")) < lomake.Controls.GetChildIndex(lomake.MenuStrip1))
        ' the user picks the channels to draw: one box less
        CType(lomake.Controls("an2"), Windows.Forms.CheckBox).Checked = False
        Return lomake
    End Function

    <Fact>
    Public Sub SavedLogOpensAgainWithTheSameRecords()
        Dim lomake = katselu()
        TiedostoValitaan(tallennettu)
        ' The dialog is answered by the timer started just before, so the save goes to the temp
        ' path.
        lomake.tallennaTiedosto()
        ' The saved file must match the written log byte for byte, head included.
        Assert.Equal(loki, IO.File.ReadAllBytes(tallennettu))

        ' Zeros of the same length wipe the log. The equality check after the load then shows that
        ' opening copies the saved bytes back into keruu.txt.
        IO.File.WriteAllBytes(keruu, New Byte(loki.Length - 1) {})
        TiedostoValitaan(tallennettu)
        lomake.avaaTiedosto()
        Assert.Equal(loki, IO.File.ReadAllBytes(keruu))
        StartTests.Odota(Function() lomake.C1Chart2.ChartGroups(0).ChartData.SeriesList(2).Y.Count > 0, 5)
        Assert.Equal(40.0, CDbl(lomake.C1Chart2.ChartGroups(0).ChartData.SeriesList(2).Y(0)))
    End Sub

    ''' <summary>
    ''' The channel box's text for the detail chart's point rivi, as the cursor there writes it. The
    ''' chart starts where the load puts it, 8 records on: point 5 is record 13.
    ''' </summary>
    Private Shared Function selite(ByVal lomake As frmTkeruu, ByVal kanava As Integer, ByVal rivi As Integer) As String
        StartTests.Kasittelija(lomake, "naytaSelitteet", rivi)
        ' Single throws unless exactly one box has that TabIndex. Channel 9 is the one whose text
        ' ends in microseconds.
        Return lomake.Controls.OfType(Of Windows.Forms.CheckBox)().Single(Function(c) c.TabIndex = kanava).Text
    End Function

    <Fact>
    Public Sub DetailWindowStaysOnTheLogAndTheCursorShowsItsOwnPoint()
        Dim lomake = katselu()
        Dim analogitiedosto As Boolean = analogPreferences.analogFileLoaded
        ' The flag is cleared only for the text check and then put back.
        analogPreferences.analogFileLoaded = False
        Assert.EndsWith(" 3328 us", selite(lomake, 9, 5))
        analogPreferences.analogFileLoaded = analogitiedosto
        ' from the start the load gives, Page Down and then the full view stay at the first record
        StartTests.Kasittelija(lomake, "frmTkeruu_KeyDown", Nothing, New Windows.Forms.KeyEventArgs(Windows.Forms.Keys.PageDown))
        Assert.Equal(40.0, CDbl(lomake.C1Chart2.ChartGroups(0).ChartData.SeriesList(2).Y(0)))
        StartTests.Kasittelija(lomake, "frmTkeruu_KeyDown", Nothing, New Windows.Forms.KeyEventArgs(Windows.Forms.Keys.Add))
        StartTests.Kasittelija(lomake, "Button5_Click", Nothing, EventArgs.Empty)
        Assert.Equal(40.0, CDbl(lomake.C1Chart2.ChartGroups(0).ChartData.SeriesList(2).Y(0)))
        ' Only record 0 holds zero in its first byte.
        Assert.Equal(0.0, CDbl(lomake.C1Chart2.ChartGroups(0).ChartData.SeriesList(0).Y(0)))
    End Sub

    <Fact>
    Public Sub WideLogKeepsItsFlagAndCustomBytesApartAndTheCursorShowsItsOwnPoint()
        MyCal.EcuVersioDouble = 9.1
        cs.KeruuModedefault = False
        ' There are 64 records of 32 bytes after the same 999-byte head, 3047 bytes in all.
        Dim leveä(999 + 32 * 64 - 1) As Byte
        For tietue = 0 To 63
            leveä(999 + 32 * tietue + 2) = 40               ' rpm
            leveä(999 + 32 * tietue + 9) = CByte(tietue)    ' INJ_us / 256
            leveä(999 + 32 * tietue + 12) = &H80            ' flags: bit 7 only, series 19
            leveä(999 + 32 * tietue + 13) = 77              ' the first custom channel, series 20
        Next
        IO.File.WriteAllBytes(keruu, leveä)
        Try
            Dim lomake As New frmTkeruu
            lomake.Show()
            Dim sarjat = lomake.C1Chart2.ChartGroups(0).ChartData.SeriesList
            StartTests.Odota(Function() sarjat.Count > 20 AndAlso sarjat(2).Y.Count > 0, 5)
            ' The flag series must have one point per record, the same count as the rpm series.
            Assert.Equal(sarjat(2).Y.Count, sarjat(19).Y.Count)
            Assert.Equal(64.0, CDbl(sarjat(19).Y(1)))
            Assert.Equal(77.0, CDbl(sarjat(20).Y(1)))
            ' Byte 9 is still the injection byte in the wide layout, so point 5 again gives record
            ' 13, 13 x 256 = 3328.
            Assert.EndsWith(" 3328 us", selite(lomake, 9, 5))
        Finally
            ' Both settings are put back even if an assert fails, so the other tests see the
            ' narrow layout.
            MyCal.EcuVersioDouble = 0
            cs.KeruuModedefault = True
        End Try
    End Sub

    <Fact>
    Public Sub ShiftMarksTheRecordsRpmAndLoadCellInTheFuelMap()
        For k = 0 To 25
            ' There are 26 breakpoints of each kind, 2 bytes apart. Rpm runs 500, 800 and so on,
            ' and load runs 0, 2560 and so on.
            memory.saveInt16MemoryStream(3756 + 2 * k, 500 + 300 * k)     ' rpm breakpoints
            memory.saveInt16MemoryStream(3704 + 2 * k, 2560 * k)          ' load breakpoints, x 256
        Next
        Dim lomake = katselu()
        StartTests.Kasittelija(lomake, "frmTkeruu_KeyDown", Nothing, New Windows.Forms.KeyEventArgs(Windows.Forms.Keys.ShiftKey))
        ' Every record has the same rpm and load, so whichever point is under the mouse marks the
        ' same cell.
        StartTests.Kasittelija(lomake, "C1Chart2_MouseMove", Nothing, New Windows.Forms.MouseEventArgs(Windows.Forms.MouseButtons.None, 0, lomake.C1Chart2.Width \ 2, lomake.C1Chart2.Height \ 2, 0))
        ' 2400 rpm lies between 2300 (6) and 2600; load 25600 is breakpoint 10
        Assert.True(cs.tiedonkeruuMerkkausTaulukko(6, 10))
        ' Cast flattens the 2-D table, so exactly one cell may be marked.
        Assert.Equal(1, cs.tiedonkeruuMerkkausTaulukko.Cast(Of Boolean).Count(Function(m) m))

        ' All MDI children are closed so that the Single below finds only the new map.
        For Each sivu In paaikkuna.MdiChildren
            sivu.Close()
        Next
        kartat.seosPerus()
        Dim kartta = paaikkuna.MdiChildren.OfType(Of chartForm).Single()
        ' The DataGridView indexer is (column, row). Column 6 is the rpm index and row 10 is the
        ' load index.
        StartTests.Odota(Function() kartta.DataGridView1(6, 10).Style.BackColor = Drawing.Color.LightSkyBlue, 3)
        Assert.Equal(Drawing.Color.LightSkyBlue, kartta.DataGridView1(6, 10).Style.BackColor)
        ' The next rpm column must stay unmarked, so only the matching cell is coloured.
        Assert.NotEqual(Drawing.Color.LightSkyBlue, kartta.DataGridView1(7, 10).Style.BackColor)
        kartta.Close()
    End Sub
End Class
