Imports Xunit
Imports ALVEMEX.ARM

Public Class SetupTests
    Private ReadOnly ohjattu As frmSetup
    Private ReadOnly kuittaus As Windows.Forms.Timer = StartTests.ViestitKuitataan()

    Public Sub New()
        StartTests.Kaynnissa()
        For kanava = 0 To 3
            memory.saveInt8MemoryStream(13658 + 16 * kanava, Asc("1"))   ' desimaalit
        Next
        cs.KeruuModedefault = False   ' a firmware from 9.0 up: the Datalog tab is shown
        ohjattu = New frmSetup
        ohjattu.Show()
    End Sub

    <Fact>
    Public Sub SensorPresetWritesTheFilesWordsAtTheCodesAddresses()
        Dim otsikot() As String = IO.File.ReadAllLines(IO.Path.Combine(cs.installDir, "sensors", "bosch_voltage_headers.txt"))
        Dim skaala() As String = IO.File.ReadAllLines(IO.Path.Combine(cs.installDir, "sensors", "bosch_linearization.txt"))
        ohjattu.ComboBox2.SelectedIndex = 1
        ' the preset button lies on a tab that is not shown
        StartTests.Kasittelija(ohjattu, "Button5_Click_1", ohjattu.Button5, EventArgs.Empty)
        For k = 0 To 25
            Assert.Equal(CInt(otsikot(k)), memory.readInt16MemoryStream(4616 + 2 * k))
            Assert.Equal(CInt(skaala(k)), memory.readInt16MemoryStream(4500 + 2 * k))
        Next
        ' Timer3 names each loaded preset again from the checksum of its tables
        For Each esiasetus In {Tuple.Create(ohjattu.ComboBox2, "Button5_Click_1", 5), Tuple.Create(ohjattu.ComboBox3, "Button6_Click", 4), Tuple.Create(ohjattu.ComboBox4, "Button10_Click", 5)}
            For valinta = 0 To esiasetus.Item3 - 1
                esiasetus.Item1.SelectedIndex = valinta
                StartTests.Kasittelija(ohjattu, esiasetus.Item2, Nothing, EventArgs.Empty)
                StartTests.Kasittelija(ohjattu, "Timer3_Tick", Nothing, EventArgs.Empty)
                Assert.Equal(valinta, esiasetus.Item1.SelectedIndex)
            Next
        Next
        ' a lambda sensor the user picks stays picked while its list has the focus
        ohjattu.TabControl1.SelectedTab = ohjattu.TabPage3
        ohjattu.ComboBox1.Focus()
        ohjattu.ComboBox1.SelectedIndex = 1
        StartTests.Kasittelija(ohjattu, "Timer3_Tick", Nothing, EventArgs.Empty)
        Assert.True(ohjattu.ComboBox1.Focused)
        Assert.Equal(1, ohjattu.ComboBox1.SelectedIndex)
        ohjattu.Close()
    End Sub

    <Fact>
    Public Sub DatalogChannelNameIsKeptInItsRecord()
        ' Timer2 fills the channel boxes from the image first
        StartTests.Odota(Function() False, 2)
        Dim laatikko = Function(sarake As String, kanava As Integer) ohjattu.TabPage1.Controls.OfType(Of Windows.Forms.TextBox)().First(Function(t) t.Name = sarake And t.TabIndex = kanava)
        Dim nimi = laatikko("name", 0)
        ' the box is left as the user leaves it: its Leave runs the handler
        ohjattu.TabControl1.SelectedTab = ohjattu.TabPage1
        nimi.Focus()
        nimi.Text = "BOOST"
        laatikko("name", 1).Focus()
        Assert.Equal("BOOST   ", cs.readStringFromStream(13646, 13653))
        ' a decimals box left empty is stored as 0
        laatikko("dec", 0).Text = ""
        StartTests.Kasittelija(ohjattu, "textboxNameTable_changed", nimi, EventArgs.Empty)
        Assert.Equal("0", cs.readStringFromStream(13658, 13658))
        ohjattu.Close()
    End Sub

    <Fact>
    Public Sub TpsCalibrationWritesTheHeaderRampBetweenTheTwoVoltages()
        ohjattu.CheckBox1.Checked = False
        ohjattu.CheckBox2.Checked = True
        ohjattu.CheckBox3.Checked = False
        ohjattu.TextBox1.Text = "0.5"
        ohjattu.TextBox2.Text = "4.5"
        ohjattu.Button3.PerformClick()
        Assert.Equal(CInt(Math.Round(0.5 / 5 * 65535)), memory.readInt16MemoryStream(3704))
        Assert.Equal(CInt(Math.Round(4.5 / 5 * 65535)), memory.readInt16MemoryStream(3704 + 50))
        ohjattu.Close()
    End Sub
End Class
