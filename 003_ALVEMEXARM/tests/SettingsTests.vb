Imports Xunit
Imports ALVEMEX.ARM

Public Class SettingsTests
    Private ReadOnly paaikkuna As frmMain

    Public Sub New()
        ' Language "0" makes the start load the English texts, so the asserted strings below
        ' ("Ignition", "Maximum", "1/min") are English ones.
        Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\Language", "Language", "0")
        ' xUnit builds a new instance for each test, so every test starts over a fresh zeroed
        ' memory image.
        paaikkuna = StartTests.Kaynnissa()
    End Sub

    Private Function avaaRajoittimet() As asetusForm
        ' All pages are closed first so that Single finds exactly one settings page; it throws if
        ' there are none or several.
        For Each sivu In paaikkuna.MdiChildren
            sivu.Close()
        Next
        kartat.rajoittimet()
        Return paaikkuna.MdiChildren.OfType(Of asetusForm).Single()
    End Function

    ' the page stores its edits every 3 s
    Private Sub odotaTallennus()
        ' The condition never holds, so this always pumps messages for the full 3.5 s and lets the
        ' store run once.
        StartTests.Odota(Function() False, 3.5)
    End Sub

    <Fact>
    Public Sub PageShowsTheImageWordsAsTexts()
        memory.saveInt16MemoryStream(5864, 6300)
        memory.saveInt16MemoryStream(5882, 1)
        Dim sivu = avaaRajoittimet()
        ' One is subtracted for the header row, so the page has 12 data rows.
        Assert.Equal(12, sivu.C1FlexGrid1.Rows.Count - 1)
        Assert.Equal("6300", Trim(sivu.C1FlexGrid1.GetData(1, 1)))
        Assert.Equal("1/min", sivu.C1FlexGrid1.GetData(1, 2))
        Assert.Equal("Ignition", sivu.C1FlexGrid1.GetData(10, 1))
        Assert.StartsWith("a:", sivu.Text)
        ' the Finnish limiter mode texts follow the firmware version as the English ones do
        Dim versio As String = cs.swVersio
        cs.kieliValinta = "1"
        cs.swVersio = "07. 20"
        Assert.Equal("-", sivu.naytaAsetuksenSelite("lmode", 2))
        cs.swVersio = "06. 50"
        Assert.Equal("Ruisku ja sytytys % rajoitin", sivu.naytaAsetuksenSelite("lmode", 2))
        cs.kieliValinta = "0"
        cs.swVersio = versio
    End Sub

    <Fact>
    Public Sub PresetAndTypedValuesAreStoredAndQueuedOnline()
        memory.saveInt16MemoryStream(5882, 1)
        Dim sivu = avaaRajoittimet()
        odotaTallennus()
        sivu.C1FlexGrid1.Row = 10
        Assert.Equal(10, sivu.C1FlexGrid1.RowSel)
        ' Zeroing both send pointers makes the queued messages start at the beginning of the
        ' buffer.
        cs.tilaOnline = True
        cs.lahetysKirjoitusOsoitin = 0
        cs.lahetysLukuOsoitin = 0
        sivu.C1FlexGrid1.Row = 10
        ' Button1 acts on row 10; afterwards the word at 5882 reads 0 instead of the 1 set above.
        StartTests.Kasittelija(sivu, "Button1_Click", sivu.Button1, EventArgs.Empty)
        sivu.C1FlexGrid1.Row = 2
        sivu.C1FlexGrid1.Focus()
        ' The number box is opened directly here; the double-click path is exercised in the next
        ' test.
        sivu.groupInputText.Visible = True
        sivu.MaskedTextBox1.Text = "5500"
        StartTests.Kasittelija(sivu, "Button_ok_Click", sivu.Button_ok, EventArgs.Empty)
        ' the form's 3 s store, at once: no ECU is here to take the queue, so no message is pumped meanwhile
        StartTests.Kasittelija(sivu, "Timer1_Tick", Nothing, EventArgs.Empty)
        ' The test goes back offline before asserting, so no main-window timer picks up the queue.
        cs.tilaOnline = False
        Assert.Equal(0, memory.readInt16MemoryStream(5882))
        Assert.Equal(5500, memory.readInt16MemoryStream(5866))
        ' Cleared slots hold Nothing, which VB compares equal to "", so only the queued messages
        ' remain.
        Dim jonossa = cs.lahetysCircularBuffer.Where(Function(s) s <> "").ToArray()
        Assert.Equal(2, jonossa.Length)
        ' The queued address is 4866, which is 5866 minus 1000. Mid skips the first character of
        ' the entry.
        Assert.Equal(Chr(1) & "a" & cs.laskePakettiinCS(Chr(1) & int16string.int16toString(4866) & int16string.int16toString(5500)), Mid(jonossa(0), 2))
        ' Offline clears the queue and flags so that no state leaks into the next test.
        StartTests.Offline()
    End Sub

    <Fact>
    Public Sub DoubleClickOnARowOpensTheNumberBoxWhoseVoltsAreStoredAsTheirWord()
        For Each auki In paaikkuna.MdiChildren
            auki.Close()
        Next
        kartat.seosAsetukset()
        Dim sivu = paaikkuna.MdiChildren.OfType(Of asetusForm).Single()
        Assert.Equal("V", sivu.C1FlexGrid1.GetData(9, 2))
        Dim ruutu = sivu.C1FlexGrid1.GetCellDisplayRectangle(1, 8, False)
        ' For mouse messages, lParam packs y in the high word and x in the low word, so this
        ' points at the cell's centre.
        Dim keski As Integer = (ruutu.Y + ruutu.Height \ 2) * 65536 + ruutu.X + ruutu.Width \ 2
        ' a click on the row, then a double-click on it; no press opens the grid's own editor, which
        ' would take the rest of the double-click
        For Each viesti In {&H201, &H202, &H201, &H202, &H203, &H202}
            StartTests.Viesti(sivu.C1FlexGrid1, viesti, 1, keski)
            Assert.False(sivu.C1FlexGrid1.IsCurrentCellInEditMode)
        Next
        Assert.True(sivu.groupInputText.Visible)
        sivu.MaskedTextBox1.Text = "2.5"
        StartTests.Kasittelija(sivu, "Button_ok_Click", sivu.Button_ok, EventArgs.Empty)
        StartTests.Kasittelija(sivu, "Timer1_Tick", Nothing, EventArgs.Empty)
        ' 2.5 of 5 volts gives 2.5/5×65535 = 32767.5, which is stored as 32768.
        Assert.Equal(32768, memory.readInt16MemoryStream(5906))
        Assert.Equal("2.5", Trim(sivu.C1FlexGrid1.GetData(9, 1)))
    End Sub

    <Fact>
    Public Sub ValueAboveTheRowsRangeIsRefused()
        memory.saveInt16MemoryStream(5864, 6300)
        Dim sivu = avaaRajoittimet()
        sivu.C1FlexGrid1.Row = 1
        ' 70000 lies above the row's range, so the edit is refused and the title shows "Maximum".
        sivu.C1FlexGrid1.SetData(1, 1, "70000", True)
        StartTests.Kasittelija(sivu, "C1FlexGrid1_AfterEdit", Nothing, Nothing)
        Assert.Equal("Maximum", sivu.Text)
        odotaTallennus()
        ' After a store cycle, the word still holds its earlier 6300.
        Assert.Equal(6300, memory.readInt16MemoryStream(5864))
    End Sub
End Class
