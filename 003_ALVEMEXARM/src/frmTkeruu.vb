' Shows a recorded log file, keruu.txt beside the executable, as two linked C1Chart plots.
' C1Chart1 is an overview of the current page that takes one record every 256 bytes. C1Chart2 is a
' zoomable detail window read record by record. The detail window is defined by
' recordSelectdChart1 (its start, in units of 8 records) and chart2zoom (its width in bytes);
' keys, wheel, buttons and mouse change these and then call lataakarttaChart2 to rebuild it. One
' checkbox per channel, created at load, supplies each series' name, colour, visibility (through
' kanavaTaulukko) and the converted value under the pointer, through naytaSelitteet and haeSelite.
' Colours, checked states and zoom are kept in the registry, and holding Shift while moving over
' the detail chart marks table cells from the rpm and load values at the pointer.
Imports C1.Win.C1Chart


Public Class frmTkeruu
    ''' <summary>
    ''' Set true when Shift is pressed and cleared by any key-up; while it is true, pointer moves
    ''' over C1Chart2 mark table cells.
    ''' </summary>
    Private shift_nappain As Boolean
    ''' <summary>
    ''' Channel count, set in frmTkeruu_Load: 16 for the 16-byte record layout and 39 for the
    ''' 32-byte layout. Both loaders create this many data series before adding the marker and
    ''' cursor series.
    ''' </summary>
    Dim numberOfSeries As Integer
    ''' <summary>
    ''' Only viiva is given a series in this form: a blue box series added last to each chart after
    ''' its data.
    ''' </summary>
    Dim viiva, d1, d2, d3, d4, d5, d6, d7, d8, d9, d10, d11, d12, d13, d14, d15, d16 As ChartDataSeries
    ''' <summary>
    ''' Marker series recreated by both loaders. lataaKartta calls lataakarttaChart2 last, so after
    ''' a full load this points at C1Chart2's series, and C1Chart2_MouseMove appends its marks
    ''' there.
    ''' </summary>
    Dim d_merkkaus As ChartDataSeries
    ''' <summary>
    ''' Channel names, indexed like the series. Each name is also the Name of its checkbox, so the
    ''' loaders fetch a channel's colour with Me.Controls.Item(name).
    ''' </summary>
    Public checkboxHeaderTable() As String
    Dim Dataseries As ChartDataSeries
    ''' <summary>
    ''' Point index under the pointer in the detail chart, used to read the series Y values.
    ''' </summary>
    Dim rivi As Integer
    Dim kaynnistys As Boolean
    ''' <summary>
    ''' Page number. It shifts the overview read position by 4000 bytes per page and the elapsed
    ''' time by 750 records per page, and it selects the row of cs.kartanMerkkausTaulukko that is
    ''' read.
    ''' </summary>
    Dim keruuSivu As Integer
    ''' <summary>
    ''' Page count from tiedostonPituus, shown together with the page number in MaskedTextBox1.
    ''' </summary>
    Dim sivumaksimi As Long
    ''' <summary>
    ''' Raw value from readInt16MemoryStream(4162). lataaKartta divides it by 3, but then calls
    ''' lataakarttaChart2, which reloads it undivided, so after any full load it holds the raw
    ''' value. C1Chart2_MouseMove divides it by 1000 to get seconds per record.
    ''' </summary>
    Dim naytteenottoVali As Long
    ''' <summary>
    ''' Series drawn 3 px thick. It takes the index of the checkbox most recently checked, and is
    ''' set to 99 at chart load, which matches no series.
    ''' </summary>
    Dim curveIndexSelected As Integer
    ''' <summary>
    ''' Start of the detail window in units of 8 records: the first record read is at 1000 +
    ''' recordSelectdChart1 * 8 * record size. Overview X values use the same unit, so both charts
    ''' share this one value.
    ''' </summary>
    Dim recordSelectdChart1 As Long
    ''' <summary>
    ''' Width of the detail window in bytes: records are read until the offset passes this value.
    ''' The zoom handlers change it only while it is above 2000 (narrowing) or below 15000
    ''' (widening).
    ''' </summary>
    Dim chart2zoom As Int16 = 4000
    ''' <summary>
    ''' Last overview X under the pointer, rounded.
    ''' </summary>
    Private chart1cursor As Integer
    ''' <summary>
    ''' Visibility flag per channel index, 0 to 39, refilled from every checkbox by
    ''' CommonCheckedChangeHandler and by the preset commands. An entry left False draws its series
    ''' transparent in both charts.
    ''' </summary>
    Private kanavaTaulukko(39) As Boolean
    Dim edellinenHiiriX, edellinenHiiriY As Integer
    ''' <summary>
    ''' Localised strings, read when the form instance is created; AsetaKielitiedot uses entries 0
    ''' to 3.
    ''' </summary>
    Dim nimetTaul() As String = frmMain.kielitiedot.frmTkeruuLang()


    ''' <summary>
    ''' Counts the pages of keruu.txt by stepping 16 bytes at a time from position 1000 until EOF,
    ''' then divides the stepped size by 8000, rounds and adds one. For example, a stepped size of
    ''' 24000 gives 3 + 1 = 4. Math.Round rounds halves to even, so 4000 gives 1 and 12000 gives 3.
    ''' The result is also written to the form title.
    ''' </summary>
    Private Function tiedostonPituus() As Long
        Dim size As Long = 0
        ' In binary mode the buffer's 16 characters set how many bytes each FileGet reads; the
        ' bytes read are discarded and only the number of steps counts.
        Dim pituusString As String = New String(vbNullChar, 8 * 2)
        Dim countoftestbytes As Integer

        ' File number 1 is also used by both loaders; each caller closes it before the next one
        ' opens it, so these calls must run one after another.
        FileOpen(1, Application.StartupPath & "\" & "keruu.txt", OpenMode.Binary, OpenAccess.Read)

        countoftestbytes = 0

        While Not EOF(1)
            ' FileGet positions are 1-based. EOF turns true once a read reaches the end of the
            ' file, which ends the count.
            FileGet(1, pituusString, 1000 + size)
            size += 16
        End While
        FileClose(1)
        Dim tulos As Double = Math.Abs(size / 8000)
        tulos = Math.Round(tulos, 0)
        tulos += 1
        Me.Text = Str(tulos)
        tiedostonPituus = CType(tulos, Long)


    End Function
    ''' <summary>
    ''' Rebuilds the detail chart C1Chart2 from keruu.txt, starting at recordSelectdChart1 and
    ''' spanning chart2zoom bytes. After the call the series are ordered as data series 0 to
    ''' numberOfSeries − 1, then d_merkkaus, then viiva. Any failing step, such as a missing series,
    ''' a missing checkbox or a file error, is skipped and the reload carries on.
    ''' </summary>
    Private Sub lataakarttaChart2()
        On Error Resume Next
        ' A start moved back past the first record (Page Down, zoom out, full view) stays at it.
        If recordSelectdChart1 < 0 Then recordSelectdChart1 = 0

        Dim i As Integer
        Dim colorArray() As Integer
        Dim Value1 As Double
        Dim valueString As String

        Dim yAxelDescription As Double
        Dim yAxelWidth As Integer
        Dim linecount As Integer
        Dim linecount2 As Integer
        Dim recordStart, recordOffset As Long
        Dim arvotaulukko(), nimitaulukko() As Double
        Dim recordKoko As Integer
        Dim datavaluestring1, datavaluestring2 As String
        Dim adresskirjain As String
        Dim adressi2 As String
        Dim valfix As Integer

        Dim testMin1, testmax1, minValue, maxValue As Double
        arvotaulukko = New Double() {2004, 2005, 2006, 2007}
        nimitaulukko = New Double() {50, 100, 150, 200}
        ' recordKoko is 32 here, so both buffers are 32 characters long. The 16-byte branch later
        ' sets recordKoko to 16, but the buffer stays 32 long, so each read takes 32 bytes and
        ' only the first numberOfSeries are plotted.
        recordKoko = 32
        datavaluestring1 = New String(vbNullChar, recordKoko)
        datavaluestring2 = New String(vbNullChar, recordKoko)

        ' Clearing removes the old data, marker and cursor series, so the indices below start
        ' again from 0.
        C1Chart2.ChartGroups(0).ChartData.SeriesList.Clear()
        colorArray = New Integer(16) {}

        If numberOfSeries > 0 Then
            For i = 0 To numberOfSeries - 1
                Dataseries = C1Chart2.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
                Dataseries.FitType = C1.Win.C1Chart.FitTypeEnum.Line
                Dataseries.SymbolStyle.Size = 2
            Next
        End If

        ' Created right after the data series, so its index equals numberOfSeries.
        d_merkkaus = C1Chart2.ChartGroups(0).ChartData.SeriesList.AddNewSeries()

        naytteenottoVali = readInt16MemoryStream(4162)
        naytteenottoVali /= 1

        'chart2 kartta lataus
        FileOpen(1, Application.StartupPath & "\" & "keruu.txt", OpenMode.Binary, OpenAccess.Read)


        ' True selects the 16-byte layout, with one byte per channel. False selects the 32-byte
        ' layout: 12 raw bytes, one flag byte, then 19 more raw bytes.
        Select Case KeruuModedefault
            Case True

                recordStart = 1000
                recordKoko = 16
                recordOffset = 0
                linecount = 0
                While Not EOF(1)
                    ' With recordSelectdChart1 = 3 in this layout the window begins at position
                    ' 1000 + 3 * 16 * 8 = 1384, and each pass moves 16 bytes on.
                    FileGet(1, datavaluestring1, recordStart + recordOffset + recordSelectdChart1 * recordKoko * 8)
                    ' The check runs after the read, so the record at the first offset above
                    ' chart2zoom is read but not plotted. With chart2zoom 6000, offsets 0 to 6000
                    ' give 376 points.
                    If recordOffset > chart2zoom Then Exit While

                    For valfix = 0 To numberOfSeries - 1
                        ' Each channel value is the character code of one byte, 0 to 255, which is
                        ' why the Y axis maximum is set to 256 below.
                        Value1 = Asc(Mid(datavaluestring1, (valfix + 1), 1))
                        maxValue = Asc(Mid(datavaluestring2, (valfix + 1), 1))

                        ' X is the point index inside the window (0, 1, 2, …), not an absolute
                        ' record number; C1Chart2_MouseMove adds recordSelectdChart1 * 8 to get
                        ' the absolute one.
                        C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).X.Add(linecount)
                        C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).Y.Add(Value1)
                        ' Hidden channels keep their points but are drawn transparent with size 0
                        ' symbols, so every series keeps the same point indices and naytaSelitteet
                        ' can still read them.
                        If kanavaTaulukko(valfix) = False Then
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).LineStyle.Color = System.Drawing.Color.Transparent
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.Color = System.Drawing.Color.Transparent
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.OutlineColor = System.Drawing.Color.Black
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.Size = 0
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.OutlineWidth = 0
                        Else
                            ' The colour comes from the checkbox whose Name is this channel's
                            ' name; right-clicking that checkbox changes it.
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).LineStyle.Color = Me.Controls.Item(checkboxHeaderTable(valfix)).BackColor
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.Color = Me.Controls.Item(checkboxHeaderTable(valfix)).BackColor
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.Size = 1
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.OutlineWidth = 1
                            ' Only the curve whose index equals curveIndexSelected is drawn thick;
                            ' the value 99 set after load matches none.
                            If valfix = curveIndexSelected Then
                                C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).LineStyle.Thickness = 3
                            Else
                                C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).LineStyle.Thickness = 1
                            End If
                        End If
                    Next

                    C1Chart2.ChartArea.AxisX.AutoMin = True
                    C1Chart2.ChartArea.AxisY.Max = 256

                    ' Markers come from cs.kartanMerkkausTaulukko for the current page, indexed by
                    ' the window's point index, and are drawn at Y = −10, below the data.
                    If cs.kartanMerkkausTaulukko(keruuSivu, linecount) = True Then
                        d_merkkaus.X.Add(linecount)
                        d_merkkaus.Y.Add(-10)
                    End If

                    linecount += 1
                    recordOffset += recordKoko
                End While


            Case False
                recordStart = 1000
                recordKoko = 32
                recordOffset = 0
                linecount = 0
                While Not EOF(1)
                    ' Same position rule with 32-byte records: recordSelectdChart1 = 3 begins at
                    ' 1000 + 3 * 32 * 8 = 1768.
                    FileGet(1, datavaluestring1, recordStart + recordOffset + recordSelectdChart1 * recordKoko * 8)
                    Debug.WriteLine("joku" & Str(Len(datavaluestring1)))
                    ' With 32-byte records, chart2zoom 6000 gives offsets 0 to 5984, which is 188
                    ' points.
                    If recordOffset > chart2zoom Then Exit While

                    ' Characters 1 to 12 map directly to series 0 to 11.
                    For valfix = 0 To 11
                        Value1 = Asc(Mid(datavaluestring1, (valfix + 1), 1))
                        maxValue = Asc(Mid(datavaluestring2, (valfix + 1), 1))

                        C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).X.Add(linecount)
                        C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).Y.Add(Value1)
                        If kanavaTaulukko(valfix) = False Then
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).LineStyle.Color = System.Drawing.Color.Transparent
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.Color = System.Drawing.Color.Transparent
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.OutlineColor = System.Drawing.Color.Black
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.Size = 0
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.OutlineWidth = 0
                        Else
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).LineStyle.Color = Me.Controls.Item(checkboxHeaderTable(valfix)).BackColor
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.Color = Me.Controls.Item(checkboxHeaderTable(valfix)).BackColor
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.Size = 1
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.OutlineWidth = 1
                            If valfix = curveIndexSelected Then
                                C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.OutlineWidth = 1
                                C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).LineStyle.Thickness = 3
                            Else
                                C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).LineStyle.Thickness = 1
                            End If

                        End If

                    Next


                    ' Character 13 is a bit field, spread over series 12 to 19, one bit each.
                    Value1 = Asc(Mid(datavaluestring1, 12 + 1, 1))
                    For valfix = 12 To 19
                        linecount2 = Value1
                        ' Bit n is isolated with 2 ^ n. A set bit is drawn at 50 + 2n, so the
                        ' eight flags sit at separate heights, and a clear bit is drawn at 0. For
                        ' example, byte value 5 puts series 12 at 50, series 13 at 0 and series 14
                        ' at 54.
                        linecount2 = linecount2 And (2 ^ (valfix - 12))

                        If linecount2 = 0 Then
                        Else
                            linecount2 = 50 + (valfix - 12) * 2
                        End If

                        C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).X.Add(linecount)
                        C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).Y.Add(linecount2)
                        If kanavaTaulukko(valfix) = False Then
                            Debug.Write("kx false")
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).LineStyle.Color = System.Drawing.Color.Transparent
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.Color = System.Drawing.Color.Transparent
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.OutlineColor = System.Drawing.Color.Black
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.Size = 0
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.OutlineWidth = 0
                        Else
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).LineStyle.Color = Me.Controls.Item(checkboxHeaderTable(valfix)).BackColor
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.Color = Me.Controls.Item(checkboxHeaderTable(valfix)).BackColor
                            ' Flag points use size 2 symbols, larger than the size 1 symbols of
                            ' the byte channels.
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.Size = 2
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.OutlineWidth = 1

                            If valfix = curveIndexSelected Then
                                C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.OutlineWidth = 1
                                C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).LineStyle.Thickness = 3
                            Else
                                C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix).LineStyle.Thickness = 1
                            End If
                        End If
                    Next

                    ' Characters 14 to 32 go to series 20 to 38 (index + 6); 38 is the last of the
                    ' 39 channels.
                    For valfix = 14 To 32
                        Value1 = Asc(Mid(datavaluestring1, valfix, 1))

                        maxValue = Asc(Mid(datavaluestring2, valfix, 1))

                        C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix + 6).X.Add(linecount)
                        C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix + 6).Y.Add(Value1)
                        If kanavaTaulukko(valfix + 6) = False Then
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix + 6).LineStyle.Color = System.Drawing.Color.Transparent
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix + 6).SymbolStyle.Color = System.Drawing.Color.Transparent
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix + 6).SymbolStyle.OutlineColor = System.Drawing.Color.Black
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix + 6).SymbolStyle.Size = 0
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix + 6).SymbolStyle.OutlineWidth = 0
                        Else

                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix + 6).LineStyle.Color = Me.Controls.Item(checkboxHeaderTable(valfix + 6)).BackColor
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix + 6).SymbolStyle.Color = Me.Controls.Item(checkboxHeaderTable(valfix + 6)).BackColor
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix + 6).SymbolStyle.Size = 1
                            C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix + 6).SymbolStyle.OutlineWidth = 1
                            If (valfix + 6 = curveIndexSelected) Then
                                C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix + 6).SymbolStyle.OutlineWidth = 1
                                C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix + 6).LineStyle.Thickness = 3
                            Else
                                C1Chart2.ChartGroups(0).ChartData.SeriesList(valfix + 6).LineStyle.Thickness = 1
                            End If
                        End If
                    Next

                    C1Chart2.ChartArea.AxisX.AutoMin = True
                    C1Chart2.ChartArea.AxisY.Max = 256
                    If cs.kartanMerkkausTaulukko(keruuSivu, linecount) = True Then
                        d_merkkaus.X.Add(linecount)
                        d_merkkaus.Y.Add(-10)
                    End If

                    linecount += 1
                    recordOffset += recordKoko
                End While

        End Select

        C1Chart2.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.XYPlot
        ' File number 1 is released here so that the next loader or tiedostonPituus can open it
        ' again.
        FileClose(1)

        ' The cursor series is added last, so it takes the index after d_merkkaus.
        viiva = C1Chart2.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
        viiva.SymbolStyle.Color = Color.Blue
        viiva.SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.Box
        viiva.SymbolStyle.Size = 10

    End Sub
    ''' <summary>
    ''' Rebuilds the overview chart C1Chart1 for the current page. It takes one record every 256
    ''' bytes and plots only its first 16 characters, as channels 0 to 15. It then styles the marker
    ''' series, fills the checkbox captions and finally calls lataakarttaChart2, so callers that
    ''' change colours, checks or the file use this to refresh both charts.
    ''' </summary>
    Private Sub lataaKartta()
        On Error Resume Next
        C1Chart1.ChartArea.ResetStyle()
        Dim i As Integer
        Dim ax As C1.Win.C1Chart.Area
        Dim colorArray() As Integer
        Dim Value1 As Double
        Dim maxValue As Double
        Dim valueString As String
        Dim Value As Double

        Dim yAxelDescription As Double
        Dim yAxelWidth As Integer
        Dim recordStart, recordOffset As Long
        Dim arvotaulukko(), nimitaulukko() As Double
        Dim recordKoko As Integer
        Dim datavaluestring1, datavaluestring2 As String
        Dim adresskirjain As String
        Dim adressi2 As String
        Dim valfix As Integer
        arvotaulukko = New Double() {2004, 2005, 2006, 2007}
        nimitaulukko = New Double() {50, 100, 150, 200}

        ' Same series order as the detail chart: data series, then d_merkkaus, then viiva.
        C1Chart1.ChartGroups(0).ChartData.SeriesList.Clear()

        colorArray = New Integer(16) {}

        If numberOfSeries > 0 Then
            For i = 0 To numberOfSeries - 1
                Dataseries = C1Chart1.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
                Dataseries.FitType = C1.Win.C1Chart.FitTypeEnum.Line
                Dataseries.SymbolStyle.Size = 2
            Next
        End If
        d_merkkaus = C1Chart1.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
        ' Buffers of 16 characters make each FileGet read exactly 16 bytes.
        datavaluestring1 = New String(vbNullChar, 16)
        datavaluestring2 = New String(vbNullChar, 16)
        naytteenottoVali = readInt16MemoryStream(4162)
        naytteenottoVali /= 3
        'chart kartta lataus
        FileOpen(1, Application.StartupPath & "\" & "keruu.txt", OpenMode.Binary, OpenAccess.Read)
        'asetetaan chart alkamaan sivun alusta (nousevalla järjestyksellä) koska mittarit näyttävät viimeisimmän arvon kartassa
        recordStart = 1000
        recordKoko = 16
        ' The second assignment wins, so the overview steps 8 * 32 = 256 bytes in both layouts.
        ' That is every 16th record with 16-byte records and every 8th record with 32-byte
        ' records.
        recordKoko = 32
        recordOffset = 0
        ' X counts the detail chart's start units (8 records: 128 bytes, 256 in the 32-byte
        ' layout), as the mouse handler reads it.
        Dim alkuYksikko As Integer = If(KeruuModedefault, 128, 256)
        While Not EOF(1)
            ' keruuSivu moves the whole read by 4000 bytes per page.
            FileGet(1, datavaluestring1, recordStart + recordOffset + keruuSivu * 4000)
            FileGet(1, datavaluestring2, recordStart + recordOffset + 16 + keruuSivu * 4000)

            ' In the 32-byte layout, characters 13 to 16 are the flag byte and the first three
            ' bytes that the detail chart shows as series 20 to 22. Overview series 12 to 15
            ' therefore plot those raw bytes.
            For valfix = 0 To 15
                Value1 = Asc(Mid(datavaluestring1, (valfix + 1), 1))
                maxValue = Asc(Mid(datavaluestring2, (valfix + 1), 1))
                C1Chart1.ChartGroups(0).ChartData.SeriesList(valfix).X.Add(recordOffset / alkuYksikko)
                C1Chart1.ChartGroups(0).ChartData.SeriesList(valfix).Y.Add(Value1)
                ' Hidden channels are made transparent here as well; the overview sets no line
                ' thickness for the selected curve.
                If kanavaTaulukko(valfix) = False Then
                    C1Chart1.ChartGroups(0).ChartData.SeriesList(valfix).LineStyle.Color = System.Drawing.Color.Transparent
                    C1Chart1.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.Color = System.Drawing.Color.Transparent
                    C1Chart1.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.OutlineColor = System.Drawing.Color.Black
                    C1Chart1.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.Size = 0
                    C1Chart1.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.OutlineWidth = 0
                Else
                    C1Chart1.ChartGroups(0).ChartData.SeriesList(valfix).LineStyle.Color = Me.Controls.Item(checkboxHeaderTable(valfix)).BackColor
                    C1Chart1.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.Color = Me.Controls.Item(checkboxHeaderTable(valfix)).BackColor

                    C1Chart1.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.Size = 1
                    C1Chart1.ChartGroups(0).ChartData.SeriesList(valfix).SymbolStyle.OutlineWidth = 1

                End If

            Next

            C1Chart1.ChartArea.AxisY.Max = 256
            recordOffset += 8 * recordKoko

        End While

        ' After N points recordOffset is 256 N, so the X maximum is 2 N (N in the 32-byte layout).
        ' For example, 100 points give an axis up to 200.
        C1Chart1.ChartArea.AxisX.Max = recordOffset / alkuYksikko


        C1Chart1.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.XYPlot

        'lisätään karttaan punaiset palikat
        d_merkkaus.SymbolStyle.Color = Color.Red
        ' This styling applies to C1Chart1's marker series. lataakarttaChart2 later points
        ' d_merkkaus at C1Chart2's new series and gives it no style of its own.
        d_merkkaus.SymbolStyle.OutlineColor = Color.Red
        d_merkkaus.SymbolStyle.Size = 6
        d_merkkaus.SymbolStyle.OutlineWidth = 1
        FileClose(1)

        ax = C1Chart1.ChartArea

        viiva = C1Chart1.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
        viiva.SymbolStyle.Color = Color.Blue
        viiva.SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.Box
        viiva.SymbolStyle.Size = 10

        ' naytaSelitteet reads C1Chart2's series, which are rebuilt only on the next line, so
        ' these captions show values from the detail chart as it was before this reload.
        naytaSelitteet(1)

        ' The detail chart is rebuilt last, which also leaves d_merkkaus pointing at C1Chart2's
        ' marker series.
        lataakarttaChart2()
        kaynnistys = True


    End Sub

    ''' <summary>
    ''' Applies value labels, a dotted major grid, grey text, on-top drawing and a major unit of 10
    ''' to the given axis. The returned 0 carries no information.
    ''' </summary>
    Function AddChartAxisMarker(ByVal ax As Axis) As Double
        ax.AnnoMethod = AnnotationMethodEnum.ValueLabels
        ax.GridMajor.Pattern = LinePatternEnum.Dot
        ax.ForeColor = Color.DimGray
        ax.OnTop = True
        ax.UnitMajor = 10
        Return 0
    End Function


    Private Sub C1Chart1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1Chart1.KeyDown

    End Sub



    ''' <summary>
    ''' Moving over the overview sets the detail start to the overview X under the pointer, rounded
    ''' to a whole unit, and reloads the detail chart on every move. For example, X = 37.4 becomes
    ''' 37, so in the 32-byte layout the detail reads from 1000 + 37 * 256 = 10472.
    ''' </summary>
    Private Sub C1Chart1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1Chart1.MouseMove
        On Error Resume Next

        Dim dataX, dataY As Single
        Dim success As Boolean
        success = C1Chart1.ChartGroups(0).CoordToDataCoord(e.X, e.Y, dataX, dataY)
        'mitataan hiiren osoittaman kohdan tarkka sijainti ja lasketaan siitä uudet arvot
        dataX = Math.Round(dataX, 0)
        dataY = Math.Round(dataY, 0)
        ' rivi and chart1cursor both receive the same rounded X that becomes the new start.
        rivi = CType(dataX, Integer)
        chart1cursor = CType(dataX, Integer)
        recordSelectdChart1 = CType(dataX, Long)
        lataakarttaChart2()
    End Sub

    ''' <summary>
    ''' Components are written in hex without zero padding, so R 5, G 255, B 0 gives "#5FF0".
    ''' </summary>
    Private Function GetHexColor(ByVal colorObj As System.Drawing.Color) As String
        Return "#" & Conversion.Hex(colorObj.R) & Conversion.Hex(colorObj.G) & _
            Conversion.Hex(colorObj.B)
    End Function
    ''' <summary>
    ''' Clears the X scroll bar's scale menu, counts pages, draws both charts, then applies the
    ''' saved colours and checks. kaynnistys is set False after lataaKartta has set it True.
    ''' </summary>
    Public Sub C1Chart1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Chart1.Load
        On Error Resume Next

        Dim ax As C1.Win.C1Chart.AxisScrollBar
        ax = C1Chart1.ChartArea.AxisX.ScrollBar
        ax.ScaleMenuItems.Clear()
        ax = Nothing
        sivumaksimi = tiedostonPituus()
        lataaKartta()
        kaynnistys = False
        haeVarit()
        haeValinnat()
        ' Set last, after haeValinnat: its Checked changes may have fired
        ' CommonCheckedChangeHandler and selected a curve, and this clears that choice.
        curveIndexSelected = 99

    End Sub

    ''' <summary>
    ''' Writes each checkbox caption as its channel name plus the value of point rivi in the
    ''' matching C1Chart2 series; the checkbox TabIndex serves as the series index. A first pass
    ''' writes raw values, then a pass for the current layout replaces them with haeSelite
    ''' conversions chosen per channel. If an error occurs, for example rivi beyond the series, that
    ''' caption keeps its earlier text.
    ''' </summary>
    Private Sub naytaSelitteet(ByVal rivi As Integer)
        On Error Resume Next
        Dim value1 As Integer
        For Each c As CheckBox In Me.Controls.OfType(Of CheckBox)()
            c.Text = checkboxHeaderTable(c.TabIndex) & " " & Str(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi))
        Next
        If KeruuModedefault = True Then

            ' When an analog file is loaded, channels 11, 13 and 14 take their names and scaling
            ' from the kartat analog settings instead of the fixed codes.
            If analogPreferences.analogFileLoaded = False Then
                For Each c As CheckBox In Me.Controls.OfType(Of CheckBox)()
                    Select Case c.TabIndex
                        Case 0
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 1)
                        Case 2
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 2)
                        Case 1
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 3)
                        Case 3
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 4)
                        Case 4
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 4)
                        Case 5
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 4)
                        Case 6
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 5)
                        Case 7
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 5)
                        Case 8
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 6)
                        Case 9
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 7)
                        ' Channel 10's conversion depends on the value at 4840: 1 selects the ×60
                        ' code 2, and any other value selects code 8.
                        Case 10
                            value1 = readInt16MemoryStream(4840)
                            If value1 = 1 Then
                                c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 2)
                            Else
                                c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 8)
                            End If
                        Case 11
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 19)
                        Case 12
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 9)

                        ' When the value at 4474 is 1, channels 13 and 14 get fixed captions
                        ' instead of their names; both use code 3.
                        Case 13
                            value1 = readInt16MemoryStream(4474)
                            If value1 = 1 Then
                                c.Text = "DBW_target: " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 3)
                            Else
                                c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 3)
                            End If

                        Case 14
                            value1 = readInt16MemoryStream(4474)
                            If value1 = 1 Then
                                c.Text = "DBW_actual: " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 3)
                            Else
                                c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 3)
                            End If

                        Case 15
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 10)
                    End Select
                Next
                value1 = readInt16MemoryStream(4840)
                If value1 = 1 Then 'sensorcalculator2 on käytössä
                End If
                value1 = readInt16MemoryStream(4474)
                If value1 = 1 Then 'onko dbw_enable päällä
                    Exit Sub
                End If
            Else 'jos analogy file on ladattu niin asetetaan sitte datalogxull analog riveille nimiksi anq147 kirjaimien tilalle

                For Each c As CheckBox In Me.Controls.OfType(Of CheckBox)()
                    Select Case c.TabIndex
                        Case 0
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 1)
                        Case 2
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 2)
                        Case 1
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 3)
                        Case 3
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 4)
                        Case 4
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 4)
                        Case 5
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 4)
                        Case 6
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 5)
                        Case 7
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 5)
                        Case 8
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 6)
                        Case 9
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 7)
                        Case 10
                            value1 = readInt16MemoryStream(4840)
                            If value1 = 1 Then
                                c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 2)
                            Else
                                c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 8)
                            End If
                        Case 11
                            ' Code 11 scales with the limits of analog slot 4 and is paired with
                            ' analog name 4.
                            c.Text = kartat.analogChannelNames(4) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 11)

                        Case 12
                            c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 9)
                        Case 131
                        Case 13
                            ' Channel 13 uses analog slot 1 through code 14, and channel 14 uses
                            ' slot 2 through code 15.
                            c.Text = kartat.analogChannelNames(1) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 14)
                        Case 14
                            c.Text = kartat.analogChannelNames(2) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 15)
                        Case 15
                            value1 = readInt16MemoryStream(4474)
                            If value1 = 1 Then 'onko dbw_enable päällä

                                c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 3)
                            Else
                                c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 10)
                            End If

                        Case Else

                    End Select
                Next

                value1 = readInt16MemoryStream(4840)
                If value1 = 1 Then 'sensorcalculator2 on käytössä
                    Exit Sub
                End If

            End If

        Else 'Mikäli tiedonkeruu tehty datalogx2 kanta

            ' In the 32-byte layout, channels 12 to 19 are the flag bits, shown as 1 or 0 through
            ' code 99. Channels 20 to 38 take their code from cs.haeCustomKanavanLaskenta at 4166
            ' + 2 * (channel − 20), the same addresses from which frmTkeruu_Load reads their
            ' names.
            For Each c As CheckBox In Me.Controls.OfType(Of CheckBox)()
                Select Case c.TabIndex
                    Case 0
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 1)
                    Case 2
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 2)
                    Case 1
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 3)

                    Case 3
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 4)
                    Case 4
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 4)
                    Case 5
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 4)
                    Case 6
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 5)
                    Case 7
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 5)
                    Case 8
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 6)
                    Case 9
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 7)
                    Case 10
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 9)
                    Case 11
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 10)
                    Case 12
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 99)
                    Case 13
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 99)
                    Case 14
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 99)
                    Case 15
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 99)
                    Case 16
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 99)
                    Case 17
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 99)
                    Case 18
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 99)
                    Case 19
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), 99)
                    Case 20
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), cs.haeCustomKanavanLaskenta(4166))
                    Case 21
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), cs.haeCustomKanavanLaskenta(4168))
                    Case 22
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), cs.haeCustomKanavanLaskenta(4170))
                    Case 23
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), cs.haeCustomKanavanLaskenta(4172))
                    Case 24
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), cs.haeCustomKanavanLaskenta(4174))
                    Case 25
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), cs.haeCustomKanavanLaskenta(4176))
                    Case 26
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), cs.haeCustomKanavanLaskenta(4178))
                    Case 27
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), cs.haeCustomKanavanLaskenta(4180))
                    Case 28
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), cs.haeCustomKanavanLaskenta(4182))
                    Case 29
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), cs.haeCustomKanavanLaskenta(4184))
                    Case 30
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), cs.haeCustomKanavanLaskenta(4186))
                    Case 31
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), cs.haeCustomKanavanLaskenta(4188))
                    Case 32
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), cs.haeCustomKanavanLaskenta(4190))
                    Case 33
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), cs.haeCustomKanavanLaskenta(4192))
                    Case 34
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), cs.haeCustomKanavanLaskenta(4194))
                    Case 35
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), cs.haeCustomKanavanLaskenta(4196))
                    Case 36
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), cs.haeCustomKanavanLaskenta(4198))
                    Case 37
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), cs.haeCustomKanavanLaskenta(4200))
                    Case 38
                        c.Text = checkboxHeaderTable(c.TabIndex) & " " & haeSelite(CType(C1Chart2.ChartGroups(0).ChartData.SeriesList(c.TabIndex).Y(rivi), Integer), cs.haeCustomKanavanLaskenta(4202))
                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' Converts a raw 0–255 channel value to text according to a conversion code; an unknown code
    ''' returns the raw number. Str puts a space before non-negative numbers and always uses a dot
    ''' as decimal separator, so a caller can read the number back with Val, as C1Chart2_MouseMove
    ''' does with code 5.
    ''' </summary>
    Private Function haeSelite(ByVal arvo As Integer, ByVal numero As Integer) As String
        On Error Resume Next
        Dim value As Double
        haeSelite = ""
        Select Case numero
            Case 1
                ' For example, 100 gives 0.7 + 11.0546875 = 11.7546875, shown as " 11.8 V".
                value = 0.7 + (0.110546875 * (arvo))
                haeSelite = Str(System.Math.Round(value, 1)) & " V"

            Case 2
                ' For example, 50 gives " 3000 RPM".
                value = arvo * 60
                haeSelite = Str(value) & " RPM"
            Case 3
                ' The factor equals 1/51, so 255 gives " 5 V" and 102 gives " 2 V".
                value = (0.0196078431372549 * (arvo))
                haeSelite = Str(System.Math.Round(value, 2)) & " V"
            Case 4
                ' For example, 90 gives " 40 °C"; raw values below 50 give negative temperatures.
                value = (-50 + (arvo))


                haeSelite = Str(System.Math.Round(value, 2)) & " °C"
            Case 5
                ' For example, 150 gives 14.6484375, shown as " 14.65".
                value = (0.09765625 * (arvo))
                haeSelite = Str(System.Math.Round(value, 2))
            Case 6
                Dim versiotaso As Integer
                Dim versionlength As Integer
                ' versio1 is built from cs.swVersio: characters 1–2 times 1000, plus characters
                ' 5–7 for a 7-character string or characters 5–6 otherwise. The comparisons below
                ' use it to pick one of three formulas.
                versionlength = Len(cs.swVersio)
                If versionlength = 7 Then
                    cs.versio1 = CType(Val(Mid(cs.swVersio, 1, 2)) * 1000 + Val(Mid(cs.swVersio, 5, 3)), Integer)
                Else
                    cs.versio1 = CType(Val(Mid(cs.swVersio, 1, 2)) * 1000 + Val(Mid(cs.swVersio, 5, 2)), Integer)
                End If


                If cs.versio1 > +7000 Then
                    If cs.versio1 > 7050 Then
                        ' Above 7050, and again from 6111 to 7000, the lowest bit selects the
                        ' sign. An odd value gives 51 − round(51 − 0.2·arvo), so 101 → 51 − 31 =
                        ' 20; an even value gives the negated rounded term, so 100 → −31. CType to
                        ' Integer rounds, which turns 30.8 into 31.
                        versiotaso = arvo And 1

                        If versiotaso = 1 Then
                            arvo = CType((51 - (arvo * 0.2)), Integer)
                            arvo = 51 - arvo
                        Else
                            arvo = CType((51 - (arvo * 0.2)), Integer)
                            arvo = CType(arvo * -1, Integer)
                        End If
                    Else
                        ' From 7001 to 7050 only the rounded term is kept, so 100 gives 31.
                        arvo = CType((51 - (arvo * 0.2)), Integer)
                    End If

                Else : If cs.versio1 > 6110 Then
                        versiotaso = arvo And 1
                        If versiotaso = 1 Then
                            arvo = CType((51 - (arvo * 0.2)), Integer)
                            arvo = 51 - arvo
                        Else
                            arvo = CType((51 - (arvo * 0.2)), Integer)
                            arvo = CType(arvo * -1, Integer)
                        End If
                    Else
                        ' At 6110 and below every value is negated, so 100 gives −31.
                        arvo = CType((51 - (arvo * 0.2)), Integer)
                        arvo = CType(arvo * -1, Integer)
                    End If
                End If

                haeSelite = Str(arvo) & " °"
            Case 7
                ' For example, 10 gives " 2560 us".
                value = (arvo * 256)
                haeSelite = Str(value) & " us"


            Case 8
                ' The factor is 2/255, so 255 gives " 2".
                value = (0.00784313725490196 * arvo)
                haeSelite = Str(System.Math.Round(value, 2))
            Case 9
                If memory.readInt16MemoryStream(7560) = 1 Then
                    Dim topPoint, botptPoint As Integer
                    Dim testMin1, testmax1 As Double
                    ' The value at 7562 sets the result at raw 0 and the value at 7564 the result
                    ' at raw 255, each divided by 1000 minus 1. For example, 1500 and 4000 give
                    ' 0.5 and 3.0, so raw 102 gives 1.5.
                    topPoint = CType(memory.readInt16MemoryStream(7562), Integer)
                    botptPoint = CType(memory.readInt16MemoryStream(7564), Integer)
                    testMin1 = (topPoint / 1000) - 1
                    testmax1 = (botptPoint / 1000) - 1
                    value = System.Math.Round(((testmax1 - testMin1) / 255) * arvo + testMin1, 2)
                    haeSelite = Str(value)
                    ' Leaving here skips the shared rounding below; the value is already rounded
                    ' to 2 places.
                    Exit Function
                Else
                    ' Without that option, raw 0 gives −1 and raw 255 gives 3.15.
                    value = (0.01627450980392157 * arvo) - 1
                End If

                haeSelite = Str(System.Math.Round(value, 2))
            Case 10
                haeSelite = Str(arvo) & " %"

            Case 11
                If analogPreferences.analogFileLoaded = True Then
                    ' Linear from analogChannelMin(4) at raw 0 to analogChannelMax(4) at raw 255,
                    ' rounded to analogChannelDes(4) places; without an analog file the code falls
                    ' back to ×4 with " C".
                    value = ((kartat.analogChannelMax(4) - kartat.analogChannelMin(4)) / 255) * arvo + kartat.analogChannelMin(4)
                    haeSelite = Str(System.Math.Round(value, kartat.analogChannelDes(4)))
                Else
                    value = arvo * 4
                    haeSelite = Str(value) & " C"
                End If
            ' Codes 14, 15, 17 and 18 map to analog slots 1, 2, 3 and 0, and return an empty
            ' string when no analog file is loaded.
            Case 14
                'analog tiedosto otettu käyttöön
                If analogPreferences.analogFileLoaded = True Then
                    value = ((kartat.analogChannelMax(1) - kartat.analogChannelMin(1)) / 255) * arvo + kartat.analogChannelMin(1)
                    haeSelite = Str(System.Math.Round(value, kartat.analogChannelDes(1)))
                End If
            Case 15
                'analog tiedosto otettu käyttöön
                If analogPreferences.analogFileLoaded = True Then
                    value = ((kartat.analogChannelMax(2) - kartat.analogChannelMin(2)) / 255) * arvo + kartat.analogChannelMin(2)
                    haeSelite = Str(System.Math.Round(value, kartat.analogChannelDes(2)))
                End If
            Case 17
                'analog tiedosto otettu käyttöön
                If analogPreferences.analogFileLoaded = True Then
                    value = ((kartat.analogChannelMax(3) - kartat.analogChannelMin(3)) / 255) * arvo + kartat.analogChannelMin(3)
                    haeSelite = Str(System.Math.Round(value, kartat.analogChannelDes(3)))
                End If
            Case 18
                'analog tiedosto otettu käyttöön
                If analogPreferences.analogFileLoaded = True Then
                    value = ((kartat.analogChannelMax(0) - kartat.analogChannelMin(0)) / 255) * arvo + kartat.analogChannelMin(0)
                    haeSelite = Str(System.Math.Round(value, kartat.analogChannelDes(0)))
                End If

            Case 999
                Exit Function
            Case 1001
                ' The four address sets are 16 apart; lueSeliteTiedostosta reads each set the same
                ' way.
                haeSelite = lueSeliteTiedostosta(arvo, 13654, 13656, 13658, 13659)
            Case 1002
                haeSelite = lueSeliteTiedostosta(arvo, 13670, 13672, 13674, 13675)
            Case 1003
                haeSelite = lueSeliteTiedostosta(arvo, 13686, 13688, 13690, 13691)
            Case 1004
                haeSelite = lueSeliteTiedostosta(arvo, 13702, 13704, 13706, 13707)
            Case 19
                value = arvo * 4
                haeSelite = Str(value) & " C"
            Case 20
                ' The factor is 100/255, so 255 gives " 100".
                value = (0.39215686274509803 * arvo)
                haeSelite = Str(System.Math.Round(value, 1))
            Case 21
                value = (0.00784313725490196 * arvo)
                haeSelite = Str(System.Math.Round(value, 2))
            Case 24
                ' The function value is a string, so arvo * 0.2 is stored as text and converted
                ' back to a number for the division: 100 → "20" → 5 → "5".
                haeSelite = arvo * 0.2
                haeSelite = haeSelite / 4
            Case 99
                ' Any non-zero value, such as 52 from a set flag bit, shows as "1".
                If arvo > 0 Then haeSelite = "1" Else haeSelite = "0"
            Case Else

                haeSelite = Str(arvo)

        End Select

    End Function
    ''' <summary>
    ''' Attached to each checkbox's MouseDown at load. A right click opens a colour dialog. The
    ''' chosen colour becomes the checkbox's BackColor, which both loaders read as the series
    ''' colour; colours are then saved and both charts rebuilt. Cancel leaves everything unchanged.
    ''' For any button, the numeric MouseButtons value is shown in the title.
    ''' </summary>
    Private Sub CommonCheckboxMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim cBox As CheckBox = CType(sender, CheckBox)
        Me.Text = CStr(CInt(e.Button))
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Dim ColorDlg As New System.Windows.Forms.ColorDialog
            If ColorDlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            cBox.BackColor = ColorDlg.Color
            Debug.WriteLine(ColorDlg.Color)
            tallennaVarit()
            lataaKartta()
        End If

    End Sub
    ''' <summary>
    ''' Stores each checkbox colour as "color" + TabIndex, the overview plot background and the X
    ''' scroll-bar scale, all under one key below HKEY_LOCAL_MACHINE. An exception, such as refused
    ''' write access, ends the save silently and leaves the remaining values unwritten.
    ''' </summary>
    Private Sub tallennaVarit()
        Try
            For Each C As CheckBox In Me.Controls.OfType(Of CheckBox)()
                If C.TabIndex = C.TabIndex Then Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\datalog", ("color" & Trim(Str(C.TabIndex))), C.BackColor.ToArgb)
            Next
            Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\datalog", ("plotAreaBackcolor"), C1Chart1.ChartArea.PlotArea.BackColor.ToArgb)
            ' The scale is stored as text made by Str and read back with Val in haeValinnat.
            Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\datalog", ("plotZoom"), Str(C1Chart1.ChartArea.AxisX.ScrollBar.Scale))
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Saves each checkbox state as "checked" + TabIndex. A Boolean is stored as its text, "True"
    ''' or "False", which CType converts back in haeValinnat.
    ''' </summary>
    Private Sub tallennaValinnat()
        Try
            For Each C As CheckBox In Me.Controls.OfType(Of CheckBox)()
                If C.TabIndex = C.TabIndex Then Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\datalog", ("checked" & Trim(Str(C.TabIndex))), C.Checked)
            Next
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Restores checked states; a missing value returns "0", which converts to False. Each Checked
    ''' value that changes fires CommonCheckedChangeHandler.
    ''' </summary>
    Private Sub haeValinnat()
        Dim temPvalue1 As Double
        Try
            For Each C As CheckBox In Me.Controls.OfType(Of CheckBox)()
                If C.TabIndex = C.TabIndex Then C.Checked = CType(Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\datalog", ("checked" & Trim(Str(C.TabIndex))), "0"), Boolean)
            Next
            temPvalue1 = Val(Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\datalog", ("plotZoom"), "0.01"))
            ' The label shows the reciprocal of the stored scale: a scale of 0.25 reads "Zoom:
            ' 4x", and the default 0.01 reads "Zoom: 100x".
            Label3.Text = "Zoom:" & Str(System.Math.Round(1 / temPvalue1, 2)) & "x"

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Restores colours; a missing value gives ARGB 0, which is fully transparent black. The saved
    ''' overview plot background is applied to both charts, as BackColor and BackColor2.
    ''' </summary>
    Private Sub haeVarit()
        Try
            For Each C As CheckBox In Me.Controls.OfType(Of CheckBox)()
                If C.TabIndex = C.TabIndex Then C.BackColor = Color.FromArgb(CType(Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\datalog", ("color" & Trim(Str(C.TabIndex))), "0"), Integer))
            Next
            C1Chart1.ChartArea.PlotArea.BackColor = Color.FromArgb(CType(Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\datalog", ("plotAreaBackcolor"), "0"), Integer))
            C1Chart1.ChartArea.PlotArea.BackColor2 = Color.FromArgb(CType(Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\datalog", ("plotAreaBackcolor"), "0"), Integer))
            C1Chart2.ChartArea.PlotArea.BackColor = Color.FromArgb(CType(Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\datalog", ("plotAreaBackcolor"), "0"), Integer))
            C1Chart2.ChartArea.PlotArea.BackColor2 = Color.FromArgb(CType(Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\datalog", ("plotAreaBackcolor"), "0"), Integer))

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One-shot deferred reload, enabled by checkbox changes and by opening a file. Enabling an
    ''' already running timer does not restart it, so changes made before it fires lead to a single
    ''' rebuild of both charts and one save of the checked states.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        lataaKartta()
        tallennaValinnat()
        Timer1.Enabled = False
    End Sub
    ''' <summary>
    ''' Walks kokoX 16-bit entries starting at recordStart, 2 bytes apart, counting those not above
    ''' rpm until the first larger one, then subtracts one. The result is the index of the last
    ''' entry at or below rpm, which needs an ascending table. For example, axis 500, 1000, 1500
    ''' with rpm 1200 gives 1; an rpm below the first entry gives 0, and one above every entry gives
    ''' kokoX − 1.
    ''' </summary>
    Private Function rpmIndeksi(ByVal rpm As Integer, ByVal kokoX As Integer, ByVal recordStart As Long)
        Dim rpmVartaulukko As Integer
        Dim rpm_formaatti As String
        rpm_formaatti = New String(vbNullChar, 2)
        Dim recordStart2 As Long = 0
        Dim i As Integer
        Dim rpmIndex As Integer
        rpmIndex = 0
        For i = 0 To kokoX - 1
            rpmVartaulukko = memory.readInt16MemoryStream(recordStart + recordStart2)
            If rpm < rpmVartaulukko Then
                Exit For
            Else
                recordStart2 += 2

                rpmIndex += 1
            End If
        Next
        rpmIndex -= 1
        If rpmIndex < 0 Then rpmIndex = 0
        Return rpmIndex
    End Function
    ''' <summary>
    ''' Like rpmIndeksi, but at the first entry not below kuorma it moves one step up when kuorma is
    ''' closer to that entry than half the gap to the following entry. For example, with entries 0,
    ''' 20, 40, 60, kuorma 35 is 5 below 40 and half the next gap is 10, which gives index 2; kuorma
    ''' 25 is 15 below and gives 1. A kuorma above every entry gives kokoX − 1.
    ''' </summary>
    Private Function kuormaIndeksi(ByVal kuorma As Integer, ByVal kokoX As Integer, ByVal recordStart As Long)
        Dim i, kuormaVartaulukko As Integer
        Dim kuormaformaatti As String
        Dim kuormaIndex As Integer
        Dim recordStart2 As Long
        Dim kuormaVartaulukko2, kuormaeroVartaulukko As Integer
        kuormaformaatti = New String(vbNullChar, 2)
        recordStart2 = 0
        kuormaIndex = 0
        For i = 0 To kokoX - 1

            kuormaVartaulukko = memory.readInt16MemoryStream(recordStart + recordStart2)
            ' At the last entry no new value is read, so kuormaVartaulukko2 still holds this
            ' entry, read as the next entry one step earlier. The half gap is then 0 and no step
            ' up happens; with the example axis, 55 gives 2.
            If i < (kokoX - 1) Then
                kuormaVartaulukko2 = memory.readInt16MemoryStream(recordStart + recordStart2 + 2)
            End If

            If kuorma <= kuormaVartaulukko Then
                kuormaeroVartaulukko = kuormaVartaulukko - kuorma
                kuormaVartaulukko2 = kuormaVartaulukko2 - kuormaVartaulukko
                kuormaVartaulukko2 = CType(kuormaVartaulukko2 / 2, Integer)
                If kuormaeroVartaulukko < kuormaVartaulukko2 Then
                    kuormaIndex += 1
                Else
                End If
                Exit For
            Else
                recordStart2 += 2
                kuormaIndex += 1
            End If

        Next
        kuormaIndex -= 1
        If kuormaIndex < 0 Then kuormaIndex = 0
        Return kuormaIndex
    End Function
    ''' <summary>
    ''' Keyboard control of the detail window and the marks. Add and Subtract work like Button3 and
    ''' Button4, and PageUp and PageDown move the window by 8 units; each is followed by a detail
    ''' reload. Delete clears all marks and reloads both charts; Escape saves colours and checks and
    ''' closes the form.
    ''' </summary>
    Private Sub frmTkeruu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Debug.WriteLine(e.KeyCode)
        Select Case e.KeyCode
            Case Keys.ShiftKey
                shift_nappain = True
            Case Keys.Delete
                ' Clears the cell marks for indices 0–26 in both tables, and the per-record marks
                ' 1–1000 for pages 0–40.
                For i As Integer = 0 To 26
                    For c As Integer = 0 To 26
                        cs.tiedonkeruuMerkkausTaulukko(i, c) = False
                        cs.tiedonkeruuMerkkausTaulukko_Lambda(i, c) = 0
                    Next
                Next
                For i As Integer = 0 To 40
                    For c As Integer = 1 To 1000
                        cs.kartanMerkkausTaulukko(i, c) = False
                    Next
                Next
                lataaKartta()
            Case Keys.Add
                ' Narrows by 1000 bytes while moving the start 4 units forward. With 16-byte
                ' records, 4 units are 512 bytes, so both edges move in by about 500 and the
                ' centre stays put.
                If chart2zoom > 2000 Then
                    chart2zoom -= 1000
                    recordSelectdChart1 += 4
                End If


                lataakarttaChart2()
            Case Keys.Subtract
                If chart2zoom < 15000 Then
                    chart2zoom += 1000
                    ' The start can drop below 0 here; lataakarttaChart2 clamps it.
                    recordSelectdChart1 -= 4
                End If


                lataakarttaChart2()

            Case Keys.PageUp
                recordSelectdChart1 += 8 'näytä seuraava kartta
                lataakarttaChart2()
            Case Keys.PageDown
                ' From 3 this gives −5, which lataakarttaChart2 clamps to 0.
                If recordSelectdChart1 > 0 Then recordSelectdChart1 -= 8
                lataakarttaChart2()
            Case Keys.Escape
                tallennaVarit()
                tallennaValinnat()
                Me.Close()
            Case Else

        End Select
    End Sub

    Private Sub frmTkeruu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    ''' <summary>
    ''' Releasing any key, not only Shift, ends marking.
    ''' </summary>
    Private Sub frmTkeruu_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        shift_nappain = False
    End Sub

    ''' <summary>
    ''' Sets the channel count and names for the current layout, clears the mark tables and builds
    ''' one checkbox per channel. Timer2 is started first, so the saved colours and the chart layout
    ''' are applied once loading is done.
    ''' </summary>
    Private Sub frmTkeruu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Timer2.Enabled = True
        Me.WindowState = FormWindowState.Maximized

        C1Chart2.Height = Me.Height - 250

        If KeruuModedefault = True Then
            numberOfSeries = 16
            ' Sixteen fixed names, one for each byte of the 16-byte record.
            checkboxHeaderTable = New String() {"VCC", "TPS", "RPM", "ACT", "ECT", "OIL", "02WB", "02NB", "IGN_ADV", "INJ_us", "RPM2", "EXH", "MAP", "an1", "an2", "%"}
        Else
            Dim tahti1, tahti2 As String
            Dim ecuName() As String
            Dim name1 As Integer
            ' The 32-byte layout has 39 channels: 12 byte channels, 8 flag bits and 19 channels
            ' named through haeCustomKanavanNimi.
            numberOfSeries = 39
            tahti1 = "1"
            tahti2 = "2"

            ReDim ecuName(21)
            For name1 = 0 To 21
                ' Names are read for 22 slots at 4166 + 2n, but only slots 0 to 18 are used, for
                ' channels 21 to 39. naytaSelitteet reads the conversion codes from the same
                ' addresses.
                ecuName(name1) = haeCustomKanavanNimi(readInt16MemoryStream(4166 + (name1 * 2)))
            Next

            ' The leading number keeps every name unique even when two custom names match. This
            ' matters because the name is also the checkbox's key in Me.Controls.
            checkboxHeaderTable = New String() {"1\VOLTAGE=", "2\THROTTLE", "3\ENG_RPM", "4\AIR_TEMP", "5\ENG_TEMP", _
            "6\OIL_TEMP", "7\02WB_AFR", "8\02WB_AFR2", "9\IGN_ADV", "10\INJ_us", _
            "11\MAP", "12\INJDUTY%", "13\BIT_ALS", "14\BIT_LAUNCH", "15\BIT_FUELCUT", _
            "16\BIT_ENGMODE", "17\BIT_ACCENRICH", "18\BIT_LAMBDA_FB", "19\BIT_SHIFTCUT", "20\BIT_LIMP", _
            "21\" & ecuName(0), "22\" & ecuName(1), "23\" & ecuName(2), "24\" & ecuName(3), "25\" & ecuName(4) _
            , "26\" & ecuName(5), "27\" & ecuName(6), "28\" & ecuName(7), "29\" & ecuName(8), "30\" & ecuName(9) _
            , "31\" & ecuName(10), "32\" & ecuName(11), "33\" & ecuName(12), "34\" & ecuName(13), "35\" & ecuName(14) _
            , "36\" & ecuName(15), "37\" & ecuName(16), "38\" & ecuName(17), "39\" & ecuName(18)}
        End If

        ' Makes the array length equal to numberOfSeries, dropping extra names or adding empty
        ' ones.
        ReDim Preserve checkboxHeaderTable(numberOfSeries - 1)

        'alustetaan merkkaustaulukot
        For i As Integer = 0 To 40
            ' Clears the per-record marks 1–1000 for pages 0–40, the same range that the Delete
            ' key clears.
            For c As Integer = 1 To 1000
                cs.kartanMerkkausTaulukko(i, c) = False
            Next
        Next
        For i As Integer = 0 To 26
            For c As Integer = 0 To 26
                cs.tiedonkeruuMerkkausTaulukko(i, c) = False
                cs.tiedonkeruuMerkkausTaulukko_Lambda(i, c) = 0
            Next
        Next

        Dim top, spaces As Integer
        Dim namerower As String
        spaces = 10
        top = 0
        spaces = 50

        ' Checkboxes stack 15 px apart from y = 50, so channel 38 sits at 50 + 38 × 15 = 620.
        For Each cBoxName As String In checkboxHeaderTable
            Dim cBox As CheckBox
            cBox = New CheckBox
            Me.Controls.Add(cBox)
            ' added last it would lie under MenuStrip1, which fills the form
            cBox.BringToFront()
            ' TabIndex serves as the channel index everywhere else: series index, kanavaTaulukko
            ' index and registry key suffix.
            cBox.TabIndex = top
            cBox.Name = cBoxName
            cBox.Location = New Point(1, spaces)
            cBox.Text = cBoxName
            ' Set before the handlers are attached, so this does not fire
            ' CommonCheckedChangeHandler and kanavaTaulukko is not filled here.
            cBox.Checked = True
            cBox.Size = New Size(180, 15)
            cBox.Font = New Font("Arial", 8, FontStyle.Bold)
            spaces += 15
            namerower = Str(top)
            namerower = Trim(namerower)
            namerower = "color" & namerower
            AddHandler cBox.CheckedChanged, AddressOf CommonCheckedChangeHandler
            AddHandler cBox.MouseDown, AddressOf CommonCheckboxMouseClick

            top += 1

            ' Applies the saved colour stored as "color" + index; a missing entry gives ARGB 0.
            Me.Controls.Item(cBoxName).BackColor = Color.FromArgb(CType(Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\datalog", namerower, "0"), Integer))
        Next
        AsetaKielitiedot()


        ' Overrides the field's initial value of 4000: the detail window opens 6000 bytes wide,
        ' one unit from the start.
        chart2zoom = 6000
        recordSelectdChart1 = 1
    End Sub

    ''' <summary>
    ''' Any change refills every kanavaTaulukko flag from the current checkbox states and starts
    ''' Timer1. The charts are therefore redrawn once even when many boxes change together, as in
    ''' the preset commands.
    ''' </summary>
    Private Sub CommonCheckedChangeHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cBox As CheckBox = CType(sender, CheckBox)

        If cBox.Checked = True Then
            ' Checking a box moves the highlight to it. Unchecking leaves curveIndexSelected
            ' alone, so the selected index can belong to a curve that is now drawn transparent.
            curveIndexSelected = cBox.TabIndex
            Me.Text = Str(curveIndexSelected)
        End If
        For Each C As CheckBox In Me.Controls.OfType(Of CheckBox)()
            If C.TabIndex = C.TabIndex Then
                'näytä checkboxin valitut käyrät
                If C.Checked = False Then
                    kanavaTaulukko(C.TabIndex) = False

                Else
                    kanavaTaulukko(C.TabIndex) = True
                End If
            End If
        Next

        Timer1.Enabled = True

    End Sub
    ''' <summary>
    ''' A right click sets the overview plot background; haeVarit later applies the saved colour to
    ''' both charts. On any exception the background falls back to black.
    ''' </summary>
    Private Sub C1Chart1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1Chart1.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Try
                Dim ColorDlg As New System.Windows.Forms.ColorDialog
                If ColorDlg.ShowDialog() <> DialogResult.OK Then Exit Sub
                C1Chart1.ChartArea.PlotArea.BackColor = ColorDlg.Color
                C1Chart1.ChartArea.PlotArea.BackColor2 = ColorDlg.Color
                Debug.WriteLine(ColorDlg.Color)
                tallennaVarit()
                lataaKartta()
            Catch
                C1Chart1.ChartArea.PlotArea.BackColor = Color.Black
                C1Chart1.ChartArea.PlotArea.BackColor2 = Color.Black
            End Try
        End If

    End Sub


    Private Sub C1Chart1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1Chart1.KeyPress

    End Sub
    ''' <summary>
    ''' Copies the chosen log over keruu.txt beside the executable, so every reader in this form
    ''' sees the new data; the file filter follows the record layout. If the copy fails a message is
    ''' shown, but the reload still runs on the old keruu.txt. InitialDirectory is set after the
    ''' dialog has closed, so it applies only from the next opening.
    ''' </summary>
    Public Sub avaaTiedosto()
        If KeruuModedefault = True Then
            OpenFileDialog1.Filter = "Alvatra map (*.dt2) | *.dt2"
        Else
            OpenFileDialog1.Filter = "Alvatra map (*.dt3) | *.dt3"
        End If

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then


            Try
                OpenFileDialog1.InitialDirectory = cs.installDir
                Dim nimi As String = OpenFileDialog1.FileName
                Try
                    FileCopy(nimi, Application.StartupPath & "\" & "keruu.txt")
                    sivumaksimi = tiedostonPituus()
                Catch
                    MsgBox("Cannot open filename", MsgBoxStyle.Critical)
                End Try
                haeVarit()
                haeValinnat()
                kaynnistys = False
                lataaKartta()
                ' Timer1 causes a second rebuild and also saves the checked states.
                Timer1.Enabled = True

            Catch exc As Exception
                MessageBox.Show("Cannot read file from disk. Original error: " & exc.Message)

            End Try
        Else

        End If
    End Sub
    ''' <summary>
    ''' Saves the log by copying keruu.txt unchanged to the chosen path.
    ''' </summary>
    Public Sub tallennaTiedosto()
        If KeruuModedefault = True Then
            SaveFileDialog1.Filter = "Alvatra map (*.dt2) | *.dt2"
        Else
            SaveFileDialog1.Filter = "Alvatra map (*.dt3) | *.dt3"
        End If
        SaveFileDialog1.InitialDirectory = cs.installDir
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then


            Try
                Dim nimi As String = SaveFileDialog1.FileName
                FileCopy(Application.StartupPath & "\" & "keruu.txt", nimi)
                MessageBox.Show("Datalog saved:" & nimi)

            Catch exc As Exception
                MessageBox.Show("Cannot save file. Error: " & exc.Message)

            End Try

        Else

        End If

    End Sub
    Private Sub C1Chart1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles C1Chart1.Paint

    End Sub

    ''' <summary>
    ''' One-shot, started in frmTkeruu_Load: applies the saved colours and lays out the charts once.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        haeVarit()

        Timer2.Enabled = False
        skaalaaChart1()
    End Sub

    Private Sub TallennaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TallennaToolStripMenuItem.Click
        tallennaTiedosto()
    End Sub

    Private Sub AvaaTiedonkeruuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvaaTiedonkeruuToolStripMenuItem.Click
        avaaTiedosto()
    End Sub

    Private Sub frmTkeruu_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick


    End Sub

    Private Sub frmTkeruu_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

    End Sub

    Private Sub frmTkeruu_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        skaalaaChart1()
    End Sub
    ''' <summary>
    ''' Places C1Chart2 at (150, 50), sized to the form minus 200 px each way, and gives C1Chart1
    ''' the same width, a height of 100 px and a top at C1Chart2's height plus 20. For example, a
    ''' 1200 × 900 form gives a 1000 × 700 detail chart and an overview top of 720. Runs on every
    ''' resize and once from Timer2.
    ''' </summary>
    Private Sub skaalaaChart1()


        C1Chart2.Top = 50
        C1Chart2.Left = 150

        C1Chart2.Width = Me.Width - 200
        C1Chart2.Height = Me.Height - 200
        C1Chart2.ChartArea.Size = C1Chart2.Size


        C1Chart1.Left = 150
        C1Chart1.Top = C1Chart2.Height + 20
        C1Chart1.Height = 100
        C1Chart1.Width = Me.Width - 200

        C1Chart1.ChartArea.Size = C1Chart1.Size

    End Sub
    Private Sub C1Command4_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command4.Click
        avaaTiedosto()
    End Sub
    Private Sub C1Command5_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command5.Click
        tallennaTiedosto()

    End Sub
    ''' <summary>
    ''' If a string is missing, for example when nimetTaul has fewer than four entries, a message
    ''' box is shown and the remaining texts stay unchanged.
    ''' </summary>
    Private Function AsetaKielitiedot()
        Try
            'Kielitiedot menustripistä
            Me.Text = nimetTaul(0)
            Me.C1CommandAvaa.Text = nimetTaul(1)
            Me.C1Command4.Text = nimetTaul(2)
            Me.C1Command5.Text = nimetTaul(3)
        Catch W As Exception
            MsgBox(W.Message, MsgBoxStyle.Critical, "error!")
        End Try
        Return 0
    End Function


    ''' <summary>
    ''' Moves 16 units (128 records) back. From a start below 16 the value goes negative, and
    ''' lataakarttaChart2 clamps it to 0.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If recordSelectdChart1 > 0 Then recordSelectdChart1 -= 16
        lataakarttaChart2()
    End Sub

    ''' <summary>
    ''' Moves 16 units forward; nothing in this form limits the start at the end of the file.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        recordSelectdChart1 += 16 'näytä seuraava kartta
        lataakarttaChart2()
    End Sub

    ''' <summary>
    ''' Widens the window in the same way as the Subtract key.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If chart2zoom < 15000 Then
            chart2zoom += 1000
            recordSelectdChart1 -= 4
        End If
        lataakarttaChart2()
    End Sub

    ''' <summary>
    ''' Narrows the window in the same way as the Add key.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If chart2zoom > 2000 Then
            chart2zoom -= 1000
            recordSelectdChart1 += 4
        End If
        lataakarttaChart2()
    End Sub

    ''' <summary>
    ''' Same as C1Chart1_MouseDown: a right click picks the overview plot background, saves and
    ''' reloads, and falls back to black on error.
    ''' </summary>
    Private Sub Label6_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Debug.Write(e.Button)
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Try
                Dim ColorDlg As New System.Windows.Forms.ColorDialog
                If ColorDlg.ShowDialog() <> DialogResult.OK Then Exit Sub

                C1Chart1.ChartArea.PlotArea.BackColor = ColorDlg.Color
                C1Chart1.ChartArea.PlotArea.BackColor2 = ColorDlg.Color

                Debug.WriteLine(ColorDlg.Color)
                tallennaVarit()
                lataaKartta()
            Catch
                C1Chart1.ChartArea.PlotArea.BackColor = Color.Black
                C1Chart1.ChartArea.PlotArea.BackColor2 = Color.Black
            End Try
        End If
    End Sub
    ''' <summary>
    ''' A left click recentres the window on the clicked point, counting 16 bytes per point and 128
    ''' bytes per start unit. For example, start 10, chart2zoom 6000 and a click at X 300 give 1280
    ''' − (187.5 − 300) × 16 = 3080, then 3080 / 128 = 24.06, stored in the Long as 24.
    ''' </summary>
    Private Sub C1Chart2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1Chart2.MouseDown

        Dim dataX, dataY As Single
        Dim success As Boolean
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            success = C1Chart2.ChartGroups(0).CoordToDataCoord(e.X, e.Y, dataX, dataY)
            dataX = Math.Round(dataX, 0)

            ' The title shows the rounded X of the click.
            Me.Text = Str(dataX)
            dataY = Math.Round(dataY, 0)

            recordSelectdChart1 = (recordSelectdChart1 * 16 * 8) - ((chart2zoom / 16) / 2 - (dataX)) * 16

            recordSelectdChart1 = recordSelectdChart1 / 16 / 8
            lataakarttaChart2()
        End If
    End Sub

    Private Sub C1Chart2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Chart2.MouseHover
    End Sub

    ''' <summary>
    ''' Tracks the pointer in the detail chart: shows the absolute record number, the elapsed time,
    ''' a yellow cursor and the converted values in the checkbox captions. With Shift held it also
    ''' marks the table cell for the rpm and load at the pointer and adds a marker point.
    ''' </summary>
    Private Sub C1Chart2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1Chart2.MouseMove
        On Error Resume Next

        Dim rpmIndex, kuormaIndex As Integer

        Dim dataX, dataY As Single
        Dim success As Boolean

        success = C1Chart2.ChartGroups(0).CoordToDataCoord(e.X, e.Y, dataX, dataY)
        'mitataan hiiren osoittaman kohdan tarkka sijainti ja lasketaan siitä uudet arvot
        dataX = Math.Round(dataX, 0)
        dataY = Math.Round(dataY, 0)
        rivi = CType(dataX, Integer)

        ' The absolute record is the point index plus 8 × start; for example, start 24 and X 100
        ' give 292.
        Label2.Text = "DATALOG_CURRENT" + ":" + Str(dataX + (recordSelectdChart1 * 8))
        ' Outside the X axis range only this label is updated.
        If dataX < C1Chart2.ChartArea.AxisX.Max And dataX > C1Chart2.ChartArea.AxisX.Min Then

            Dim testMin1, testmax1, minValue, maxValue As Double
            Dim ChartXaxisMarker1 As Double = AddChartAxisMarker(C1Chart2.ChartArea.AxisX)
            Dim ChartYaxisMarker1 As Double = AddChartAxisMarker(C1Chart2.ChartArea.AxisY)
            Dim ax As C1.Win.C1Chart.Axis
            C1Chart2.ChartArea.AxisX.ValueLabels.Clear()

            Dim unit As Double = C1Chart2.ChartArea.AxisX.ScrollBar.Scale
            unit = System.Math.Round(1 / unit, 2)

            ' Seconds = (8 × start + X) × interval / 1000, plus 750 records for each page. For
            ' example, interval 50, start 24 and X 100 give 292 × 0.05 = 14.6 s; 3000 records give
            ' 150 s, shown as 2 min / 30 s.
            Dim datalogtime As Double = (((recordSelectdChart1 * 8) + (dataX)) * (naytteenottoVali / 1000)) + (keruuSivu * 750 * (naytteenottoVali / 1000))

            MaskedTextBox1.Text = Str(keruuSivu) & "/" & Str(sivumaksimi)
            Dim minutes, sekunnit As Double
            ' Exactly 60 s is not above 60, so it is shown as 60 s.
            If datalogtime > 60 Then
                minutes = datalogtime / 60
                minutes = Math.Truncate(minutes)
            Else
                minutes = 0
            End If
            sekunnit = datalogtime - (minutes * 60)
            sekunnit = Math.Round(sekunnit, 2)


            If minutes > 0 Then
                C1Chart2.ChartArea.AxisX.Text = "Time:" & Str(minutes) & " min /" & Str(sekunnit) & " s"
            Else : C1Chart2.ChartArea.AxisX.Text = "Time:" & Str(sekunnit) & " s"
            End If


            Dim chartPointer As C1.Win.C1Chart.ValueLabel
            ' The label list was cleared above, so only one cursor label exists at a time.
            chartPointer = C1Chart2.ChartArea.AxisX.ValueLabels.AddNewLabel

            chartPointer.Appearance = ValueLabelAppearanceEnum.CircleMarker
            chartPointer.GridLine = True
            chartPointer.Color = System.Drawing.Color.Yellow
            chartPointer.NumericValue = dataX


            ' The rounded Single X is passed as the Integer point index.
            naytaSelitteet(dataX)
            If shift_nappain = True Then
                ' haeSelite code 2 shows series 2 multiplied by 60; the same factor is applied
                ' here before the lookup in the 26-entry axis at 3756.
                rpmIndex = rpmIndeksi(C1Chart2.ChartGroups(0).ChartData.SeriesList(2).Y(rivi) * 60, 26, 3756)
                Debug.WriteLine("rpm_i:", Str(rpmIndex))

                ' The value at 7554 selects the load source. 0 uses series 1 against the axis at
                ' 3704; otherwise series 12 (16-byte layout) or series 10 (32-byte layout) is used
                ' against the axis at 7502. Each byte is multiplied by 256 to match the 16-bit
                ' table entries.
                Dim v5 As Integer = memory.readInt16MemoryStream(7554)
                'kuormaindeksin laskenta interpoloimaton
                If v5 = 0 Then
                    kuormaIndex = kuormaIndeksi(C1Chart2.ChartGroups(0).ChartData.SeriesList(1).Y(rivi) * 256, 26, 3704)
                    Debug.WriteLine("kuorma_i:", Str(kuormaIndex))
                Else
                    If KeruuModedefault = True Then
                        kuormaIndex = kuormaIndeksi(C1Chart2.ChartGroups(0).ChartData.SeriesList(12).Y(rivi) * 256, 26, 7502)
                    Else
                        kuormaIndex = kuormaIndeksi(C1Chart2.ChartGroups(0).ChartData.SeriesList(10).Y(rivi) * 256, 26, 7502)
                    End If

                    Debug.WriteLine("kuorma_i:", Str(kuormaIndex))
                End If


                ' The value at 7376 selects series 7 or series 6 as the stored value, converted by
                ' code 5 and parsed back with Val.
                Dim v2 As Integer = memory.readInt16MemoryStream(7376)
                If v2 = 0 Then
                    cs.tiedonkeruuMerkkausTaulukko_Lambda(rpmIndex, kuormaIndex) = (Val(haeSelite(C1Chart2.ChartGroups(0).ChartData.SeriesList(7).Y(rivi), 5)))
                Else
                    cs.tiedonkeruuMerkkausTaulukko_Lambda(rpmIndex, kuormaIndex) = (Val(haeSelite(C1Chart2.ChartGroups(0).ChartData.SeriesList(6).Y(rivi), 5)))
                End If
                ' The cell mark and the new marker point are not written to
                ' cs.kartanMerkkausTaulukko, so the point disappears from the chart at the next
                ' detail reload while the cell mark remains.
                cs.tiedonkeruuMerkkausTaulukko(rpmIndex, kuormaIndex) = True
                d_merkkaus.X.Add(rivi)
                d_merkkaus.Y.Add(-10)
            Else

            End If
        End If
    End Sub

    ''' <summary>
    ''' Half-size zoom steps of 500 bytes and 2 units: wheel up narrows the window, wheel down
    ''' widens it.
    ''' </summary>
    Private Sub C1Chart2_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1Chart2.MouseWheel
        If e.Delta > 0 Then
            If chart2zoom > 2000 Then
                chart2zoom -= 500
                recordSelectdChart1 += 2
            End If
        Else
            If chart2zoom < 15000 Then
                chart2zoom += 500
                recordSelectdChart1 -= 2
            End If
        End If
        lataakarttaChart2()
    End Sub

    Private Sub MaskedTextBox2_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs)

    End Sub

    ''' <summary>
    ''' On every detail repaint, redraws two markers on the overview: green at the window start, and
    ''' red at the start plus chart2zoom / 128, capped at the overview's X maximum. With chart2zoom
    ''' 6000 the red marker is 46.875 units after the green one.
    ''' </summary>
    Private Sub C1Chart2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles C1Chart2.Paint


        C1Chart1.ChartArea.AxisX.ValueLabels.Clear()

        Dim chartPointer1 As C1.Win.C1Chart.ValueLabel
        Dim chartPointer2 As C1.Win.C1Chart.ValueLabel
        chartPointer1 = C1Chart1.ChartArea.AxisX.ValueLabels.AddNewLabel
        chartPointer2 = C1Chart1.ChartArea.AxisX.ValueLabels.AddNewLabel

        chartPointer1.MarkerSize = 10
        chartPointer1.Appearance = ValueLabelAppearanceEnum.CircleMarker
        chartPointer1.GridLine = True
        chartPointer1.Color = System.Drawing.Color.Green
        chartPointer1.NumericValue = recordSelectdChart1


        chartPointer2.MarkerSize = 10
        chartPointer2.Appearance = ValueLabelAppearanceEnum.CircleMarker
        chartPointer2.GridLine = True
        chartPointer2.Color = System.Drawing.Color.Red
        If (recordSelectdChart1 + (chart2zoom / 128)) < C1Chart1.ChartArea.AxisX.Max Then

            chartPointer2.NumericValue = recordSelectdChart1 + (chart2zoom / 128)
        Else
            chartPointer2.NumericValue = C1Chart1.ChartArea.AxisX.Max
        End If
    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Widens to 15000 and moves the start back by half the added width, in 128-byte units. For
    ''' example, from 6000 with start 40: 40 − 9000 / 256 = 4.84, stored as 5.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        'näytä koko kartta

        recordSelectdChart1 = recordSelectdChart1 - (15000 - chart2zoom) / 128 / 2
        chart2zoom = 15000
        lataakarttaChart2()
    End Sub

    ''' <summary>
    ''' Jumps to the first record; a start already below 0 is left for lataakarttaChart2 to clamp.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If recordSelectdChart1 > 0 Then recordSelectdChart1 = 0
        lataakarttaChart2()
    End Sub

    ''' <summary>
    ''' Preset: channels 0–6, 10, 16 and 20 are checked and all others cleared. Each box that
    ''' changes fires CommonCheckedChangeHandler, which starts the deferred redraw; the last box
    ''' turned on, in control order, becomes the highlighted curve.
    ''' </summary>
    Private Sub C1Command6_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command6.Click
        For Each C As CheckBox In Me.Controls.OfType(Of CheckBox)()
            If C.TabIndex = 0 Or C.TabIndex = 1 Or C.TabIndex = 2 Or C.TabIndex = 3 Or C.TabIndex = 4 Or C.TabIndex = 5 Or C.TabIndex = 6 Or C.TabIndex = 16 Or C.TabIndex = 20 Or C.TabIndex = 10 Then

                C.Checked = True
                kanavaTaulukko(C.TabIndex) = True
            Else
                C.Checked = False
                kanavaTaulukko(C.TabIndex) = (False)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clears every channel. Boxes that were checked fire CommonCheckedChangeHandler, which starts
    ''' the deferred redraw with every series transparent.
    ''' </summary>
    Private Sub C1Command7_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command7.Click
        For Each C As CheckBox In Me.Controls.OfType(Of CheckBox)()
            If C.TabIndex = C.TabIndex Then
                C.Checked = False
                kanavaTaulukko(C.TabIndex) = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Scales a 0–255 value linearly between a minimum and a maximum read at minAdress and
    ''' maxAdress, each stored in tenths and offset by 32768. It then rounds to the number of
    ''' decimals read at decAdress and appends the unit text from unitAddress. For example, raw
    ''' values 32768 and 33768 give 0.0 and 100.0, so 51 gives " 20".
    ''' </summary>
    Public Function lueSeliteTiedostosta(ByVal value As Integer, ByVal minAdress As Integer, ByVal maxAdress As Integer, ByVal decAdress As Integer, ByVal unitAddress As Integer) As String
        Dim minValue, maxValue As Double
        Dim desValue As Integer

        minValue = (memory.readInt16MemoryStream(minAdress) - 32768) / 10
        maxValue = (memory.readInt16MemoryStream(maxAdress) - 32768) / 10

        desValue = CType(Val(cs.readStringFromStream(decAdress, decAdress)), Integer)
        lueSeliteTiedostosta = Str(System.Math.Round((((maxValue) - (minValue)) / 255) * value + minValue, (desValue)))
        lueSeliteTiedostosta = lueSeliteTiedostosta + " " + cs.readStringFromStream(unitAddress, unitAddress + 2)

    End Function

End Class
