' Runs the main window's periodic online polling over the Comm1 serial port and handles its menu
' and toolbar commands, most of which pass straight through to one kartat method. The memory read,
' memory write and the two log reads follow one pattern. Each stops Timer4 (the memory read and
' write also stop Timer10, Timer12 and Timer13), sets exactly one of the flags tiedonsiirto_luku,
' tiedonsiirto_lahetys and tiedonkeruu_luku, reconfigures Comm1, and then calls a routine ending
' in 64. Timer4_Tick reads those flags and cs.tiedonsiirtoValinta to decide whether to poll and
' whether to start Timer6. Other commands open child forms, convert or save files, store the
' language choice in the registry and start the flash loader.
Imports System.Threading
Imports C1.Win.C1Command

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' Any runtime error, such as a port that fails to open, skips to the next statement, so
        ' one bad tick never stops the timer.
        On Error Resume Next


        ' Nothing happens, not even the status spinner, while cs.tilaOnline_valinta is False.
        If cs.tilaOnline_valinta = False Then Exit Sub
        Timer10.Enabled = True
        ' Only mode 0 polls. Any other mode, including 1 (set by the transfer routines) and 4,
        ' just slows this timer to 1000 ms.
        If cs.tiedonsiirtoValinta = 0 Then

            Timer4.Interval = 300

            ' Sends a three-character request to lahetaData64: the letter "d", the character with
            ' code 1, and the character whose code is cs.valinta_an1. That value must be 0 to 255
            ' for Chr to accept it.
            lahetaData64(74, "d" & Chr(1) & Chr(cs.valinta_an1))
            ListBox1.Items.Add("Analogiakysely")


            ' While any of the three transfer flags is True, the tick ends here, which also skips
            ' the spinner and the Timer6/Timer7 start at the bottom.
            If tiedonsiirto_luku = True Then
                Exit Sub
            ElseIf tiedonsiirto_lahetys = True Then
                Exit Sub
            ElseIf tiedonkeruu_luku = True Then
                Exit Sub
            ElseIf tiedonkeruu_luku = False Then
                Timer6.Interval = 1000
                Timer6.Enabled = True
            End If


        Else


            Timer4.Interval = 1000

        End If

        ' Mode 4 is outside the polling branch above, so this path always runs with the 1000 ms
        ' interval.
        If cs.tiedonsiirtoValinta = 4 Then

            ' With no table in cs.lahetysTaulukko, the tick ends before the port is touched.
            If cs.lahetysTaulukko = "" Then Exit Sub

            ' A wired port (cs.bluetooth = 0) is closed so its settings can change and is reopened
            ' below. With Bluetooth, the settings are applied to the port while it stays open.
            If cs.bluetooth = 0 Then Comm1.PortOpen = False

            ' The settings string gives 115200 baud, no parity, 8 data bits and 1 stop bit, with
            ' no flow control. Both thresholds are 1 and InputLen is 0.
            Comm1.Settings = "115200,n,8,1"
            Comm1.Handshaking = Comm64.FLOWTYPES.comNone
            Comm1.OutBufferSize = 1024
            Comm1.sThreshold = 1
            Comm1.InBufferSize = 4096
            Comm1.rThreshold = 1
            Comm1.InputLen = 0
            Comm1.CommPort = cs.sarjaPortti
            If cs.bluetooth = 0 Then Comm1.PortOpen = True
            lahetaMuistiinSiirtotaulukko64()

        End If

        ' Steps the status text through | / - \ once per tick. For example, "ONLINE -" becomes
        ' "ONLINE \", and plain "ONLINE" starts the cycle at "|". Any other text is left alone.
        Select Case ToolStripStatusLabel1.Text

            Case "ONLINE |"
                ToolStripStatusLabel1.Text = "ONLINE /"
            Case "ONLINE /"
                ToolStripStatusLabel1.Text = "ONLINE -"
            Case "ONLINE -"
                ToolStripStatusLabel1.Text = "ONLINE \"
            Case "ONLINE \"
                ToolStripStatusLabel1.Text = "ONLINE |"
            Case "ONLINE"
                ToolStripStatusLabel1.Text = "ONLINE |"
            Case Else

        End Select


        ' Reached only when no early exit fired, so Timer6 and Timer7 are enabled again on every
        ' such tick.
        Timer6.Enabled = True
        Timer7.Enabled = True

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tallennaTiedosto()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        avaaTiedosto()


    End Sub

    ''' <summary>
    ''' Each menu command from here on, unless it has its own comment, calls one kartat method with
    ''' no arguments and does nothing else.
    ''' </summary>
    Private Sub C1Command21_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command21.Click
        kartat.seosPerus()
    End Sub

    Private Sub C1Command13_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command13.Click

        kartat.seosAsetukset()

    End Sub


    Private Sub C1Command8_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command8.Click
        kartat.sytytysPerus()
    End Sub

    Private Sub C1Command18_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command18.Click
        kartat.kaynnistysLampotilakerroin()
    End Sub

    Private Sub C1Command17_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command17.Click
        kartat.kaynnistysRuiskutusaika()
    End Sub

    Private Sub C1Command20_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command20.Click
        kartat.seosMoottorinLampotilakorjaus()
    End Sub

    Private Sub C1Command19_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command19.Click
        kartat.seosImuilmanLampotilakorjaus()
    End Sub

    Private Sub C1Command22_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command22.Click
        kartat.seosKorjausKierrosluvunMukaan()
    End Sub

    Private Sub C1Command14_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command14.Click
        kartat.seosRuiskutusMoottorijarrutuksessa()
    End Sub

    Private Sub C1Command29_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command29.Click
        kartat.seosSylinterikohtainenKorjaus()
    End Sub

    Private Sub C1Command24_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command24.Click
        kartat.seosKiihdytysrikastusLisays()
    End Sub

    Private Sub C1Command25_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command25.Click
        kartat.seosKiihdytysrikastusAika()
    End Sub

    Private Sub C1Command26_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command26.Click
        kartat.seosKiihdytysrikastusHerkkyys()
    End Sub

    Private Sub C1Command27_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command27.Click
        kartat.seosLambdaSaadonAsetukset()
    End Sub

    Private Sub C1Command28_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command28.Click
        kartat.lambdaSaadonTavoite()
    End Sub

    Private Sub C1Command30_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command30.Click
        kartat.seosLambdaSaadonVahvistus()
    End Sub

    Private Sub C1Command33_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command33.Click
        kartat.sytytysAsetukset()
    End Sub

    Private Sub C1Command32_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command32.Click
        kartat.kaynnistysEnnakko()
    End Sub

    Private Sub C1Command31_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command31.Click

        kartat.sytytysPuolanlatausaika()

    End Sub

    Private Sub C1Command35_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command35.Click
        kartat.perusAsetukset()
    End Sub

    Private Sub C1Command37_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command37.Click
        kartat.rajoittimet()
    End Sub

    Private Sub C1Command42_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command42.Click
        kartat.moottoriLampotilaSkaala()
    End Sub

    Private Sub C1Command44_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command44.Click
        kartat.imuilmanLampotilaSkaala()
    End Sub

    Private Sub C1Command45_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command45.Click
        kartat.lambdaAnturiLaajakaista()
    End Sub

    Private Sub C1Command43_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command43.Click
        kartat.lambdaAnturi()
    End Sub

    Private Sub C1Command47_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command47.Click
        kartat.lisailmaventtiiliAsetukset()
    End Sub

    Private Sub C1Command48_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command48.Click
        kartat.lisailmaventtiiliPulssisuhdeOletus()
    End Sub

    ''' <summary>
    ''' Calls the same kartat method as C1Command21.
    ''' </summary>
    Private Sub ToolStripButton6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        kartat.seosPerus()
    End Sub

    ''' <summary>
    ''' Calls the same kartat method as C1Command8.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        kartat.sytytysPerus()
    End Sub

    ''' <summary>
    ''' Calls the same kartat method as C1Command35.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        kartat.perusAsetukset()
    End Sub


    Private Sub PäivitysToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)



    End Sub

    Private Sub C1Command55_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command55.Click


        ' The form closes only when the user answers OK to msgClosing; Cancel leaves everything
        ' unchanged.
        If MsgBox(msgClosing, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then

            Me.Close()
            Return

        End If

    End Sub



    Private Sub C1Command53_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command53.Click

        ' The serial port settings window opens as an MDI child only while cs.lomakeTaulukko(1) is
        ' False.
        If cs.lomakeTaulukko(1) = True Then Exit Sub
        Dim x = New frmAsetusSarjaportti
        x.MdiParent = Me
        x.Show()


    End Sub

    Private Sub C1Command58_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command58.Click
        tallennaTiedosto()
    End Sub

    Private Sub C1Command54_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command54.Click
        muunnaVanhaTiedosto()
    End Sub


    ''' <summary>
    ''' Asks for a .map file, stores its path in cs.tiedostonNimiMap and then opens
    ''' frmMapTiedostonMuuntaminen as an MDI child.
    ''' </summary>
    Private Sub muunnaVanhaTiedosto()
        ' Entry slot 3 is set to True before the dialog shows and is not cleared here. A second
        ' call therefore does nothing until other code resets it.
        If cs.lomakeTaulukko(3) = False Then

            OpenFileDialog1.Filter = "Alvatra map (*.map) | *.map"
            OpenFileDialog1.InitialDirectory = "c:\"
            cs.lomakeTaulukko(3) = True
            ' If the dialog is cancelled, cs.tiedostonNimiMap keeps its earlier value.
            If OpenFileDialog1.ShowDialog = DialogResult.OK Then

                Try
                    Dim path As String = OpenFileDialog1.FileName
                    Try
                        cs.tiedostonNimiMap = OpenFileDialog1.FileName
                    Catch
                        MsgBox("Cannot open filename", MsgBoxStyle.Critical)
                    End Try

                Catch ex As Exception
                    MessageBox.Show("Cannot read file from disk. Original error: " & ex.Message)
                End Try
            Else
                'EI KÄYTETÄ
            End If
            ' The conversion form opens whether the dialog returned OK or not.
            Dim x = New frmMapTiedostonMuuntaminen
            x.MdiParent = Me
            x.Show()


        End If



    End Sub


    Private Sub C1Command50_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command50.Click

        avaaTiedosto()

    End Sub

    Private Sub C1Command59_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command59.Click
        ' Opens the update form as an MDI child of this window.
        Dim x = New frmUpdate
        x.MdiParent = Me
        x.Show()
    End Sub

    Private Sub C1Command60_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command60.Click

        ' Starts the flash loader from the program's own folder. The End statement then stops this
        ' process at once, without running any form closing handlers.
        Process.Start(My.Application.Info.DirectoryPath.ToString & "\ALVATRA FLASHLOADER.EXE")
        End


    End Sub

    Private Sub C1Command61_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command61.Click
        kartat.lahdotAsetukset()
    End Sub

    Private Sub C1Command38_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command38.Click
        kartat.kartastojenRPMpisteet()
    End Sub


    Private Sub C1Command40_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command40.Click
        kartat.kartastojenKuormituspisteetTPS()
    End Sub

    Private Sub C1Command39_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command39.Click
        kartat.kartastojenKuormituspisteetMap()
    End Sub


    Private Sub C1Command64_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command64.Click
        kartat.kartastojenKuormituspisteetTPSx13()
    End Sub

    Private Sub C1Command62_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command62.Click
        kartat.kartastojenKuormituspisteetMapx13()
    End Sub

    Private Sub C1Command63_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command63.Click
        kartat.kartastojenRPMpisteetx13()

    End Sub


    Private Sub C1Command67_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command67.Click
        kartat.ahtopSaatoPWMoletus()
    End Sub

    Private Sub C1Command68_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command68.Click
        kartat.joutokaynninSaatoRpmAsetus()
    End Sub

    Private Sub C1Command70_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command70.Click
        kartat.ahtopSaatoTavoite()
    End Sub

    Private Sub C1Command69_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command69.Click

        kartat.ahtopainesaadonAsetukset()

    End Sub

    ''' <summary>
    ''' Calls the same kartat method as C1Command70.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        kartat.ahtopSaatoTavoite()

    End Sub

    Private Sub C1Command71_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command71.Click
        kartat.triggerAsetukset()
    End Sub

    Private Sub C1Command72_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command72.Click
        kartat.lahtorajoitinSytytyksenMyohastys()
    End Sub

    Private Sub C1Command75_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command75.Click
        kartat.paukkuAsetukset()
    End Sub

    Private Sub C1Command76_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command76.Click
        kartat.paukkuSytytyksenMyohastys()
    End Sub

    Private Sub C1Command77_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command77.Click
        kartat.paukkuRuiskutuksenKatkaisu()
    End Sub

    Private Sub C1Command79_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command79.Click
        kartat.seosAkkujannitekorjaus()
    End Sub


    ''' <summary>
    ''' On each tick of tmr_checksum, cs.file_cs is recomputed from the current contents of
    ''' cs.muistiStream.
    ''' </summary>
    Private Sub tmr_checksum_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr_checksum.Tick
        lue_cs()

    End Sub

    Public Sub lue_cs()

        ' memory.memorystreamCS is given cs.muistiStream and its result replaces cs.file_cs.
        cs.file_cs = memory.memorystreamCS(cs.muistiStream)
    End Sub

    Private Sub C1Command80_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command80.Click
        kartat.referenssiJannite1()
    End Sub

    Private Sub C1Command81_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command81.Click
        kartat.referenssiJannite2()
    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Pairs each tab with the MDI child at the same index, so tabs and children must be in the
    ''' same order. For example, with three children and tab 1 selected, child 1 is maximized and
    ''' children 0 and 2 are minimized.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        ' If there are more children than tabs, the extra children are only ever minimized; with
        ' no tabs, nothing changes.
        If TabControl1.TabPages.Count > 0 Then
            For ix As Integer = 0 To MdiChildren.Length - 1
                If ix = TabControl1.SelectedIndex Then
                    MdiChildren(ix).WindowState = FormWindowState.Maximized
                Else
                    MdiChildren(ix).WindowState = FormWindowState.Minimized
                End If
            Next
        End If

    End Sub

    Private Sub C1Command82_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command82.Click
        kartat.seosKorjauskartta3D1()
    End Sub


    Private Sub C1Command84_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command84.Click
        kartat.ahtopaineSaadonVahvistusNegatiivinen()
    End Sub

    Private Sub C1Command83_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command83.Click
        kartat.ahtopaineSaadonVahvistusPositiivinen()
    End Sub

    Private Sub C1Command85_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command85.Click
        kartat.lisailmaventtiiliRpmKorjaus()
    End Sub

    Private Sub C1Command86_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command86.Click
        kartat.tkeruuAsetukset()
    End Sub

    ''' <summary>
    ''' Calls the same kartat method as C1Command48.
    ''' </summary>
    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        kartat.lisailmaventtiiliPulssisuhdeOletus()
    End Sub

    ''' <summary>
    ''' Calls the same kartat method as C1Command68.
    ''' </summary>
    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        kartat.joutokaynninSaatoRpmAsetus()
    End Sub

    ''' <summary>
    ''' Calls the same kartat method as C1Command67.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        kartat.ahtopSaatoPWMoletus()
    End Sub

    Private Sub Splitter1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Splitter1.MouseDoubleClick
        ' Either branch sets the width to 185 pixels, so a double click always restores that
        ' width.
        If Splitter1.Width > 100 Then
            Splitter1.Width = 185
        Else
            Splitter1.Width = 185

        End If
    End Sub

    Private Sub C1Command87_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command87.Click
        kartat.lahtorajoitin_aikaotsikot()
    End Sub

    Private Sub C1Command91_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command91.Click
        kartat.lahtorajoitin_sytytys_vs_aika()
    End Sub

    Private Sub C1Command89_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command89.Click
        kartat.lahtorajoitin_pwm_vs_aika()

    End Sub

    Private Sub C1Command88_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command88.Click
        kartat.lahtorajoitin_rpm_vs_aika()
    End Sub

    Private Sub cmdMonikartanValinta_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdMonikartanValinta.Click
        kartat.monikarttaValintaAsetukset()
    End Sub

    Private Sub cmdAnturiMoottorilampoJanniteOtsikot_Click(sender As Object, e As ClickEventArgs) Handles cmdAnturiMoottorilampoJanniteOtsikot.Click
        kartat.lampotila1janniteotsikot()
    End Sub

    Private Sub cmdAnturiImuilmalampoJanniteOtsikot_Click(sender As Object, e As ClickEventArgs) Handles cmdAnturiImuilmalampoJanniteOtsikot.Click
        kartat.lampotila2janniteotsikot()
    End Sub

    Private Sub cmdAnturi3LampotilaSkaala_Click(sender As Object, e As ClickEventArgs) Handles cmdAnturi3LampotilaSkaala.Click
        kartat.lampotilaAnturi3Skaala()
    End Sub

    Private Sub cmdAnturi3Janniteotsikot_Click(sender As Object, e As ClickEventArgs) Handles cmdAnturi3Janniteotsikot.Click
        kartat.lampotila3janniteotsikot()
    End Sub

    Private Sub cmdAhtopTavoite2_Click(sender As Object, e As ClickEventArgs) Handles cmdAhtopTavoite2.Click
        kartat.ahtopSaatoTavoite2()
    End Sub

    Private Sub cmdAhtopTavoite3_Click(sender As Object, e As ClickEventArgs) Handles cmdAhtopTavoite3.Click
        kartat.ahtopSaatoTavoite3()
    End Sub

    Private Sub cmdAhtopTavoite4_Click(sender As Object, e As ClickEventArgs) Handles cmdAhtopTavoite4.Click
        kartat.ahtopSaatoTavoite4()
    End Sub

    Private Sub cmdAhtopAsetus2_Click(sender As Object, e As ClickEventArgs) Handles cmdAhtopAsetus2.Click
        kartat.ahtopSaatoPWMoletus2()
    End Sub

    Private Sub cmdAhtopAsetus3_Click(sender As Object, e As ClickEventArgs) Handles cmdAhtopAsetus3.Click
        kartat.ahtopSaatoPWMoletus3()
    End Sub

    Private Sub cmdAhtopAsetus4_Click(sender As Object, e As ClickEventArgs) Handles cmdAhtopAsetus4.Click
        kartat.ahtopSaatoPWMoletus4()
    End Sub

    Private Sub cmdKerroinasetus1_Click(sender As Object, e As ClickEventArgs) Handles cmdKerroinasetus1.Click
        kartat.seosKorjausasetus1()
    End Sub

    Private Sub cmdKerroinasetus2_Click(sender As Object, e As ClickEventArgs) Handles cmdKerroinasetus2.Click
        kartat.seosKorjausasetus2()
    End Sub

    Private Sub cmdKerroinasetus3_Click(sender As Object, e As ClickEventArgs) Handles cmdKerroinasetus3.Click
        kartat.seosKorjausasetus3()
    End Sub

    Private Sub cmdKerroinasetus4_Click(sender As Object, e As ClickEventArgs) Handles cmdKerroinasetus4.Click
        kartat.seosKorjausasetus4()
    End Sub

    Private Sub cmdSytytyskorjaus1_Click(sender As Object, e As ClickEventArgs) Handles cmdSytytyskorjaus1.Click
        kartat.sytytysKorjausasetus1()
    End Sub

    Private Sub cmdSytytyskorjaus2_Click(sender As Object, e As ClickEventArgs) Handles cmdSytytyskorjaus2.Click
        kartat.sytytysKorjausasetus2()
    End Sub

    Private Sub cmdSytytyskorjaus3_Click(sender As Object, e As ClickEventArgs) Handles cmdSytytyskorjaus3.Click
        kartat.sytytysKorjausasetus3()
    End Sub

    Private Sub cmdSytytyskorjaus4_Click(sender As Object, e As ClickEventArgs) Handles cmdSytytyskorjaus4.Click
        kartat.sytytysKorjausasetus4()
    End Sub

    Private Sub cmdLambdaTavoite2_Click(sender As Object, e As ClickEventArgs) Handles cmdLambdaTavoite2.Click
        kartat.lambdaSaadonTavoite2()
    End Sub

    Private Sub C1cmdSahkokaasuAsetukset_Click(sender As Object, e As ClickEventArgs) Handles C1cmdSahkokaasuAsetukset.Click
        kartat.sahkokaasu_asetukset()
    End Sub

    Private Sub C1Command104_Click(sender As Object, e As ClickEventArgs) Handles C1Command104.Click
        kartat.sahkokaasuOtsikot()
    End Sub

    Private Sub C1Command103_Click(sender As Object, e As ClickEventArgs) Handles C1Command103.Click
        kartat.sahkokaasuTavoite()
    End Sub


    ''' <summary>
    ''' Repeats the memory read with the packet count and size already in cs, without touching the
    ''' flags, pointers or port settings that lueTiedostoEcusta prepares.
    ''' </summary>
    Public Sub lueUudelleen()

        lueArvotMuistista64(4, cs.lukuPakettienMaara, cs.lukuPakettienKoko)


    End Sub

    Private Sub C1Command111_Click(sender As Object, e As ClickEventArgs) Handles C1Command111.Click
        lueTiedostoEcusta()
    End Sub


    ''' <summary>
    ''' Reads the device memory into the program. It chooses the packet layout, stops the other
    ''' timers, sets the read flag, reconfigures Comm1 and then starts lueArvotMuistista64 at 4.
    ''' </summary>
    Sub lueTiedostoEcusta()


        ' The default mode reads 210 packets and the other mode reads 260, each of 64 bytes. The
        ' progress maximum below is count × size + size, which gives 13504 or 16704.
        If cs.KeruuModedefault = True Then
            cs.lukuPakettienMaara = 204 + 6
            cs.lukuPakettienKoko = 64
        Else
            cs.lukuPakettienMaara = 256 + 4
            cs.lukuPakettienKoko = 64
        End If


        ' Sets cs.closeAllMaps and starts Timer15 before the read begins.
        cs.closeAllMaps = True
        Timer15.Enabled = True
        ' Mode 1 keeps Timer4_Tick from polling if it is started again during the transfer.
        cs.tiedonsiirtoValinta = 1
        cs.lahetysKirjoitusOsoitin = 0
        ' The read and write pointers start equal, both at 0.
        cs.lahetysLukuOsoitin = cs.lahetysKirjoitusOsoitin
        ' Stops the periodic timers so their traffic does not mix with the bulk read on the same
        ' port.
        Timer4.Enabled = False
        Timer10.Enabled = False
        Timer12.Enabled = False
        Timer13.Enabled = False
        If Comm1.PortOpen = False Then

            Comm1.PortOpen = True
        Else

        End If

        Dim y = New frmCommunication
        y.Show()
        y.ProgressBar1.Maximum = cs.lukuPakettienMaara * cs.lukuPakettienKoko + cs.lukuPakettienKoko
        y.GroupBox1.Text = nimetTaul(9).ToString
        ' The main window title is cleared for the duration of the read.
        Me.Text = ""
        cs.nykyinenSiirtoOsoitin = 0
        tiedonkeruu_luku = False
        tiedonsiirto_lahetys = False
        ' Only the read flag is True, so Timer4_Tick returns early while it stays set.
        tiedonsiirto_luku = True


        ' The timeouts are 1 and the receive threshold is 66 for this read. A wired port is closed
        ' and reopened around the change, even though it was opened above.
        If cs.bluetooth = 0 Then Comm1.PortOpen = False
        Comm1.TxTimeout = 1
        Comm1.RxTimeout = 1
        Comm1.sThreshold = 1
        Comm1.rThreshold = 66
        If cs.bluetooth = 0 Then Comm1.PortOpen = True

        ' The read starts only after the flags, pointers, progress window and port settings are
        ' all in place.
        Me.lueArvotMuistista64(4, cs.lukuPakettienMaara, cs.lukuPakettienKoko)

    End Sub

    Private Sub C1Command110_Click(sender As Object, e As ClickEventArgs) Handles C1Command110.Click

        lahetaTiedosto()

    End Sub

    ''' <summary>
    ''' Writes the program's data to the device memory. The port is reconfigured first and
    ''' lahetaArvotMuistiin64 does the sending.
    ''' </summary>
    Sub lahetaTiedosto()
        ' Errors do not stop the routine. Err.Clear and the check after reopening the port make
        ' port failures the only errors that end it.
        On Error Resume Next


        ' Sets cs.tallennaKartat, starts Timer2 and then pauses the calling thread for 2000 ms
        ' before continuing.
        cs.tallennaKartat = True
        Timer2.Enabled = True

        Thread.Sleep(2000)

        cs.lahetysPakettienMaara = 414 + 6
        cs.lahetysPakettienKoko = 32
        ' The second pair of assignments is the one in effect: 520 packets of 32 bytes, so the
        ' progress maximum is 16640.
        cs.lahetysPakettienMaara = 520
        cs.lahetysPakettienKoko = 32

        ' The maps are closed and Timer15 starts even when the write ends on the next line because
        ' cs.tilaOnline is False.
        cs.closeAllMaps = True
        Timer15.Enabled = True

        If cs.tilaOnline = False Then Exit Sub

        Timer4.Enabled = False
        Timer10.Enabled = False
        Timer12.Enabled = False
        Timer13.Enabled = False
        cs.csOsoitin = 0
        cs.nykyinenSiirtoOsoitin = 0
        cs.lahetysX = 0
        cs.tiedonsiirtoValinta = 1

        Dim y = New frmCommunication
        y.Show()
        y.ProgressBar1.Maximum = cs.lahetysPakettienMaara * cs.lahetysPakettienKoko
        y.ProgressBar1.ForeColor = Color.Red
        y.GroupBox1.Text = nimetTaul(7).ToString

        Err.Clear()
        If cs.bluetooth = 0 Then Comm1.PortOpen = False

        Comm1.OutBufferSize = 1024

        Comm1.InBufferSize = 4096
        Comm1.InputLen = 0
        ' The write uses 2000 as both timeouts and a receive threshold of 1, unlike the reads,
        ' which use 1 and a larger threshold.
        Comm1.TxTimeout = 2000
        Comm1.RxTimeout = 2000
        Comm1.rThreshold = 1

        If cs.bluetooth = 0 Then Comm1.PortOpen = True
        ' A port that does not close, configure or open ends the write here, with its error shown.
        If Err.Number <> 0 Then
            MsgBox(ErrorToString())
            ' Returning to mode 0 undoes the mode 1 set above, because no transfer is running.
            cs.tiedonsiirtoValinta = 0
            Exit Sub
        End If

        tiedonsiirto_luku = False
        tiedonkeruu_luku = False
        ' Only the send flag is True during the write.
        tiedonsiirto_lahetys = True
        lahetaArvotMuistiin64()

    End Sub

    ''' <summary>
    ''' Reads the log with cs.keruuluku_tapa False and a receive threshold of
    ''' cs.lahetysPakettienKoko + 3. For example, after lahetaTiedosto sets that size to 32, the
    ''' threshold is 35.
    ''' </summary>
    Private Sub C1Command106_Click(sender As Object, e As ClickEventArgs) Handles C1Command106.Click
        Timer4.Enabled = False
        tiedonsiirto_luku = False
        tiedonsiirto_lahetys = False
        tiedonkeruu_luku = True
        cs.keruuluku_tapa = False
        On Error Resume Next
        ' Deletes keruu.txt in the startup folder. If the file is missing, the error is ignored
        ' and Err.Clear wipes it so it is not taken for a port failure.
        Kill(Application.StartupPath & "\keruu.txt")
        Err.Clear()
        If cs.bluetooth = 0 Then Comm1.PortOpen = False
        Comm1.TxTimeout = 1
        Comm1.RxTimeout = 1
        Comm1.sThreshold = 1
        Comm1.rThreshold = cs.lahetysPakettienKoko + 3
        Comm1.InBufferSize = 4096
        Comm1.InputLen = 0
        If cs.bluetooth = 0 Then Comm1.PortOpen = True
        ' but a port that does not reopen ends the read, with its error shown
        If Err.Number <> 0 Then
            MsgBox(ErrorToString())
            tiedonkeruu_luku = False
            Exit Sub
        End If
        ' The pointers are reset only after the port has reopened, just before tiedonkeruuluku64
        ' runs.
        cs.csOsoitin = 0
        cs.tiedonkeruuOsoite = 0
        cs.nykyinenSiirtoOsoitin = 0

        Me.tiedonkeruuluku64()
        ' Mode 1 is set only after tiedonkeruuluku64 returns.
        cs.tiedonsiirtoValinta = 1

    End Sub

    ''' <summary>
    ''' Same sequence as C1Command106, but with cs.keruuluku_tapa True and a fixed receive threshold
    ''' of 70.
    ''' </summary>
    Private Sub C1Command107_Click(sender As Object, e As ClickEventArgs) Handles C1Command107.Click
        cs.keruuluku_tapa = True
        Timer4.Enabled = False
        tiedonsiirto_luku = False
        tiedonsiirto_lahetys = False
        tiedonkeruu_luku = True
        On Error Resume Next
        Kill(Application.StartupPath & "\keruu.txt")
        Err.Clear()
        If cs.bluetooth = 0 Then Comm1.PortOpen = False
        Comm1.TxTimeout = 1
        Comm1.RxTimeout = 1
        Comm1.sThreshold = 1
        Comm1.rThreshold = 70
        Comm1.InBufferSize = 4096
        Comm1.InputLen = 0
        If cs.bluetooth = 0 Then Comm1.PortOpen = True
        ' As in C1Command106, the read flag is cleared when the port reports an error, so it does
        ' not stay set after a failed start.
        If Err.Number <> 0 Then
            MsgBox(ErrorToString())
            tiedonkeruu_luku = False
            Exit Sub
        End If
        cs.csOsoitin = 0
        cs.tiedonkeruuOsoite = 0
        cs.nykyinenSiirtoOsoitin = 0

        Me.tiedonkeruuluku64()
        cs.tiedonsiirtoValinta = 1
    End Sub

    Private Sub C1Command112_Click(sender As Object, e As ClickEventArgs) Handles C1Command112.Click
        ' Sends "u" through lahetaData; the returned string is not used.
        Dim s As String = lahetaData(0, "u")

    End Sub

    Private Sub C1CommandDatalogOpen_Click(sender As Object, e As ClickEventArgs) Handles C1CommandDatalogOpen.Click
        ' Opens the log window as a separate window rather than as an MDI child.
        Dim x As New frmTkeruu
        x.Show()
    End Sub

    Private Sub C1Command113_Click(sender As Object, e As ClickEventArgs) Handles C1Command113.Click
        ' Opens frmMittarit as a separate window rather than as an MDI child.
        Dim x As New frmMittarit
        x.Show()
    End Sub

    Private Sub C1Command114_Click(sender As Object, e As ClickEventArgs) Handles C1Command114.Click
        ' The check mark always follows the splitter's visibility, so each click flips both
        ' together.
        If C1Command114.Checked = True Then
            Splitter1.Visible = False
            C1Command114.Checked = False
        Else
            Splitter1.Visible = True
            C1Command114.Checked = True
        End If
    End Sub

    Private Sub C1Command105_Click(sender As Object, e As ClickEventArgs) Handles C1Command105.Click
        kartat.kartastojenAikaOtsikot8()
    End Sub

    Private Sub C1Command115_Click(sender As Object, e As ClickEventArgs) Handles C1Command115.Click
        kartat.ecuTulotAsetukset()
    End Sub

    Private Sub C1Command116_Click(sender As Object, e As ClickEventArgs) Handles C1Command116.Click
        ' Registry.SetValue creates the key if it is missing. Writing under HKEY_LOCAL_MACHINE
        ' needs write access there; otherwise the error is shown and the window stays open. The
        ' value is stored as the string "1" here and "0" in C1Command118, and the two check marks
        ' are kept opposite.
        Try
            Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\Language", "Language", "1")
        Catch
            MsgBox(ErrorToString())
            Exit Sub
        End Try
        C1Command116.Checked = True
        C1Command118.Checked = False
        ' cs.kieliValinta takes the value written to the registry only after the write succeeds.
        cs.kieliValinta = "1"
        Me.Close()


    End Sub

    Private Sub C1Command118_Click(sender As Object, e As ClickEventArgs) Handles C1Command118.Click
        Try
            Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\Language", "Language", "0")
        Catch
            MsgBox(ErrorToString())
            Exit Sub
        End Try
        C1Command116.Checked = False
        C1Command118.Checked = True
        ' The value "0" reaches cs.kieliValinta only after the registry write succeeds, and the
        ' form then closes.
        cs.kieliValinta = "0"
        Me.Close()
    End Sub

    Private Sub C1Command117_Click(sender As Object, e As ClickEventArgs) Handles C1Command117.Click

    End Sub

    Private Sub C1Command119_Click(sender As Object, e As ClickEventArgs) Handles C1Command119.Click
        kartat.rajoittimet2()
    End Sub
End Class
