Imports Xunit
Imports ALVEMEX.ARM

''' <summary>
''' The constructor closes every MDI child first, because each test finds its chart with OfType(Of
''' chartForm).Single(), which throws if a chart from an earlier test is still open.
''' </summary>
Public Class MapTests
    Private ReadOnly paaikkuna As frmMain

    Public Sub New()
        paaikkuna = StartTests.Kaynnissa()
        For Each sivu In paaikkuna.MdiChildren
            sivu.Close()
        Next
    End Sub

    <Fact>
    Public Sub FuelMapShowsTheWordsScaledAndStoresAnEditOnlineToo()
        ' The cell word 2500 is expected to show as 2.5 in cell (2, 3), and the rpm header word
        ' 1500 as the column text "1500".
        memory.saveInt16MemoryStream(1000 + (26 * 2 + 3) * 2, 2500)   ' rpm-sarake 2, kuorma-rivi 3
        memory.saveInt16MemoryStream(3756 + 4, 1500)                  ' rpm-otsikko 2
        ' The row header words 13107 and 32768 are expected to show as "1" and "2.5".
        memory.saveInt16MemoryStream(3704 + 2, 13107)                 ' kuorma-otsikko 1, V
        memory.saveInt16MemoryStream(3704 + 4, 32768)
        kartat.seosPerus()
        Dim kartta = paaikkuna.MdiChildren.OfType(Of chartForm).Single()
        Assert.Equal(2.5, CDbl(kartta.DataGridView1(2, 3).Value))
        Assert.Equal("1500", kartta.DataGridView1.Columns(2).HeaderText)
        Assert.Equal({"1", "2.5"}, {kartta.DataGridView1.Rows(1).HeaderCell.Value, kartta.DataGridView1.Rows(2).HeaderCell.Value})

        cs.tilaOnline = True
        ' The write pointer and the circular buffer are reset so that the packet produced by the
        ' edit lands in slot 0 and can be compared exactly.
        cs.lahetysKirjoitusOsoitin = 0
        Array.Clear(cs.lahetysCircularBuffer, 0, cs.lahetysCircularBuffer.Length)
        ' Typing "3.2" into column 4, row 1 is expected to store 3200 at 1000 + (26 * 4 + 1) * 2 =
        ' 1210.
        kartta.DataGridView1(4, 1).Value = "3.2"
        StartTests.Kasittelija(kartta, "DataGridView1_CellEndEdit", Nothing, New Windows.Forms.DataGridViewCellEventArgs(4, 1))
        cs.tilaOnline = False
        Assert.Equal(3200, memory.readInt16MemoryStream(1000 + (26 * 4 + 1) * 2))
        ' The first character of slot 0 is skipped. The rest must be Chr(1), "a", then
        ' laskePakettiinCS over Chr(1), the address without the 1000 base (210) and the value
        ' 3200, each as two bytes with the high byte first.
        Assert.Equal(Chr(1) & "a" & cs.laskePakettiinCS(Chr(1) & int16string.int16toString(0 + (26 * 4 + 1) * 2) & int16string.int16toString(3200)), Mid(cs.lahetysCircularBuffer(0), 2))
        StartTests.Offline()
        kartta.Close()
    End Sub

    <Fact>
    Public Sub HeadersShowTheirRecordsAsTheirPagesDoAndACellLeftUnchangedKeepsItsWord()
        ' The words at 7502 + 2 and 7778 + 2 are the first header points of the two pages. &H1D82
        ' (7554) set to 1 selects the bar display, and 0 selects volts further down.
        memory.saveInt16MemoryStream(7502 + 2, 32768)                 ' MAP-piste 1, 26 ja 13 pistettä
        memory.saveInt16MemoryStream(7778 + 2, 32768)
        memory.saveInt16MemoryStream(7562, 500)
        memory.saveInt16MemoryStream(7564, 3500)
        memory.saveInt16MemoryStream(&H1D82, 1)                       ' kuorma bar
        ' Both pages must show the same header text for each value of the word at 7560: "1" when
        ' it is 1 and "1.08" when it is 0.
        For Each seurataanMap In {0, 1}
            memory.saveInt16MemoryStream(7560, seurataanMap)
            For Each sivu In New Action() {AddressOf kartat.seosPerus, AddressOf kartat.lambdaSaadonTavoite}
                sivu()
                Dim karttaBar = paaikkuna.MdiChildren.OfType(Of chartForm).Single()
                Assert.Equal(If(seurataanMap = 1, "1", "1.08"), karttaBar.DataGridView1.Rows(1).HeaderCell.Value)
                karttaBar.Close()
            Next
        Next

        memory.saveInt16MemoryStream(&H1D82, 0)                       ' kuorma V
        ' With the volt display, the header word 8000 is expected to read "0.61".
        memory.saveInt16MemoryStream(3704 + 2, 8000)
        memory.saveInt16MemoryStream(1000, 1234)                      ' solu (0,0), näkyy 1.23
        kartat.seosPerus()
        Dim kartta = paaikkuna.MdiChildren.OfType(Of chartForm).Single()
        Assert.Equal("0.61", kartta.DataGridView1.Rows(1).HeaderCell.Value)
        ' The cell shows 1234 as 1.23. Entering and leaving edit mode without typing must keep the
        ' full word rather than writing back the rounded text.
        kartta.DataGridView1.CurrentCell = kartta.DataGridView1(0, 0)
        kartta.DataGridView1.BeginEdit(True)
        Assert.True(kartta.DataGridView1.EndEdit())
        Assert.Equal(1234, memory.readInt16MemoryStream(1000))
        kartta.Close()
    End Sub

    <Fact>
    Public Sub OneRowPageShowsOneRowAlongItsYAxis()
        ' The rpm headers run from 500 in steps of 300, so index 25 is 8000. The rpm points page
        ' must show them as one row of 26 columns.
        For k = 0 To 25
            memory.saveInt16MemoryStream(3756 + 2 * k, 500 + 300 * k)
        Next
        kartat.kartastojenRPMpisteet()
        Dim kartta = paaikkuna.MdiChildren.OfType(Of chartForm).Single()
        Assert.Equal(1, kartta.DataGridView1.RowCount)
        Assert.Equal(26, kartta.DataGridView1.ColumnCount)
        kartta.Close()
        kartat.seosMoottorinLampotilakorjaus()
        kartta = paaikkuna.MdiChildren.OfType(Of chartForm).Single()
        ' The engine temperature page shares that single-row layout, with column headers running
        ' from -35 to 115 and the row header "°C".
        Assert.Equal({"-35", "115", "°C"}, {kartta.DataGridView1.Columns(0).HeaderText, kartta.DataGridView1.Columns(25).HeaderText, kartta.DataGridView1.Rows(0).HeaderCell.Value})
        kartta.Close()
    End Sub

    <Fact>
    Public Sub StepKeysChangeOnlyTheSelectionAndTypedTextGoesThroughCellEndEdit()
        kartat.seosPerus()
        Dim kartta = paaikkuna.MdiChildren.OfType(Of chartForm).Single()
        Dim ruudukko = kartta.DataGridView1
        ' The current cell is (2, 2) inside a 2×2 selection, so the step keys must act on all four
        ' selected cells without moving the current cell.
        ruudukko.CurrentCell = ruudukko(2, 2)
        ruudukko.ClearSelection()
        For Each solu In {ruudukko(1, 1), ruudukko(2, 1), ruudukko(1, 2), ruudukko(2, 2)}
            solu.Selected = True
        Next
        ' &H100 and &H101 are the Windows key-down and key-up messages. After Add, PageUp, PageUp
        ' and PageDown, each selected cell is expected to hold 2100, and the unselected cell (3,
        ' 2) must stay 0.
        For Each nappi In {Windows.Forms.Keys.Add, Windows.Forms.Keys.PageUp, Windows.Forms.Keys.PageUp, Windows.Forms.Keys.PageDown}
            StartTests.Viesti(ruudukko, &H100, nappi, 0)     ' down
            StartTests.Viesti(ruudukko, &H101, nappi, 0)     ' up
            Assert.False(ruudukko.IsCurrentCellInEditMode)
            Assert.Equal(ruudukko(2, 2), ruudukko.CurrentCell)
        Next
        For Each solu In {ruudukko(1, 1), ruudukko(2, 1), ruudukko(1, 2), ruudukko(2, 2)}
            Assert.Equal(100 + 2000, memory.readInt16MemoryStream(1000 + (26 * solu.ColumnIndex + solu.RowIndex) * 2))
        Next
        Assert.Equal(0, memory.readInt16MemoryStream(1000 + (26 * 3 + 2) * 2))

        ' Typed text goes through CellEndEdit: "3,25" with a comma must store 3250, and "abc" must
        ' store 0.
        For Each kirjoitettu In {"3,25", "abc"}
            ruudukko.CurrentCell = ruudukko(5, 5)
            ruudukko.BeginEdit(True)
            ruudukko.EditingControl.Text = kirjoitettu
            Assert.True(ruudukko.EndEdit())
            Assert.Equal(If(kirjoitettu = "abc", 0, 3250), memory.readInt16MemoryStream(1000 + (26 * 5 + 5) * 2))
        Next
        kartta.Close()
    End Sub

    <Fact>
    Public Sub MenusCarryTheChartWindowTextsFollowTheLiveCellAndClearTheMarks()
        ' The menu texts come from the chart form's language table: indices 16, 2, 4 and 18 while
        ' tracking is on, and index 1 for the tracking item after it is clicked.
        Dim nimet() As String = CType(paaikkuna.kielitiedot.chartFormLang(), String())
        cs.tiedonkeruuMerkkausTaulukko(6, 10) = True
        cs.analogiaTavuina = New Byte(40) {}
        ' Bytes 31 and 30 of the live frame give column 2 and row 3, so cell (2, 3) must turn
        ' orange while online. The mark set at (6, 10) shows as LightSkyBlue.
        cs.analogiaTavuina(31) = 2     ' live column
        cs.analogiaTavuina(30) = 3     ' live row
        cs.tilaOnline = True
        kartat.seosPerus()
        Dim kartta = paaikkuna.MdiChildren.OfType(Of chartForm).Single()
        Assert.Equal({nimet(16), nimet(2), nimet(4), nimet(18)}, {kartta.SeurantaToolStripMenuItem.Text, kartta.KopioiToolStripMenuItem.Text, kartta.MerkinnatToolStripMenuItem.Text, kartta.TyhjennaToolStripMenuItem.Text})
        StartTests.Odota(Function() kartta.DataGridView1(2, 3).Style.BackColor = Drawing.Color.Orange, 3)
        Assert.Equal(Drawing.Color.Orange, kartta.DataGridView1(2, 3).Style.BackColor)
        Assert.Equal(Drawing.Color.LightSkyBlue, kartta.DataGridView1(6, 10).Style.BackColor)

        kartta.SeurantaToolStripMenuItem.PerformClick()
        kartta.TyhjennaToolStripMenuItem.PerformClick()
        ' The 1.2 s wait gives the chart time to repaint after tracking stops and the marks are
        ' cleared.
        StartTests.Odota(Function() False, 1.2)
        cs.tilaOnline = False
        Assert.Equal(nimet(1), kartta.SeurantaToolStripMenuItem.Text)
        Assert.NotEqual(Drawing.Color.Orange, kartta.DataGridView1(2, 3).Style.BackColor)
        Assert.NotEqual(Drawing.Color.LightSkyBlue, kartta.DataGridView1(6, 10).Style.BackColor)
        Assert.False(cs.tiedonkeruuMerkkausTaulukko(6, 10))
        kartta.Close()
    End Sub
End Class
