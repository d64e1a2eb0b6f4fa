Imports Xunit
Imports ALVEMEX.ARM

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
        memory.saveInt16MemoryStream(1000 + (26 * 2 + 3) * 2, 2500)   ' rpm-sarake 2, kuorma-rivi 3
        memory.saveInt16MemoryStream(3756 + 4, 1500)                  ' rpm-otsikko 2
        kartat.seosPerus()
        Dim kartta = paaikkuna.MdiChildren.OfType(Of chartForm).Single()
        Assert.Equal(2.5, CDbl(kartta.DataGridView1(2, 3).Value))
        Assert.Equal("1500", kartta.DataGridView1.Columns(2).HeaderText)

        cs.tilaOnline = True
        cs.lahetysKirjoitusOsoitin = 0
        Array.Clear(cs.lahetysCircularBuffer, 0, cs.lahetysCircularBuffer.Length)
        kartta.DataGridView1(4, 1).Value = "3.2"
        StartTests.Kasittelija(kartta, "DataGridView1_CellEndEdit", Nothing, New Windows.Forms.DataGridViewCellEventArgs(4, 1))
        cs.tilaOnline = False
        Assert.Equal(3200, memory.readInt16MemoryStream(1000 + (26 * 4 + 1) * 2))
        Assert.Equal(Chr(1) & "a" & cs.laskePakettiinCS(Chr(1) & int16string.int16toString(0 + (26 * 4 + 1) * 2) & int16string.int16toString(3200)), Mid(cs.lahetysCircularBuffer(0), 2))
        StartTests.Offline()
    End Sub

    <Fact>
    Public Sub OneRowPageShowsOneRow()
        For k = 0 To 25
            memory.saveInt16MemoryStream(3756 + 2 * k, 500 + 300 * k)
        Next
        kartat.kartastojenRPMpisteet()
        Dim kartta = paaikkuna.MdiChildren.OfType(Of chartForm).Single()
        Assert.Equal(1, kartta.DataGridView1.RowCount)
        Assert.Equal(26, kartta.DataGridView1.ColumnCount)
    End Sub

    <Fact>
    Public Sub MenusCarryTheChartWindowTextsFollowTheLiveCellAndClearTheMarks()
        Dim nimet() As String = CType(paaikkuna.kielitiedot.chartFormLang(), String())
        cs.tiedonkeruuMerkkausTaulukko(6, 10) = True
        cs.analogiaTavuina = New Byte(40) {}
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
        StartTests.Odota(Function() False, 1.2)
        cs.tilaOnline = False
        Assert.Equal(nimet(1), kartta.SeurantaToolStripMenuItem.Text)
        Assert.NotEqual(Drawing.Color.Orange, kartta.DataGridView1(2, 3).Style.BackColor)
        Assert.NotEqual(Drawing.Color.LightSkyBlue, kartta.DataGridView1(6, 10).Style.BackColor)
        Assert.False(cs.tiedonkeruuMerkkausTaulukko(6, 10))
        kartta.Close()
    End Sub
End Class
