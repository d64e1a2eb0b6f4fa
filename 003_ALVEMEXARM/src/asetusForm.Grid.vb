' These form handlers keep dataTaulukko, an array indexed by the grid's selected row, in step with
' the settings grid, a track bar, a text box and a panel of choice buttons. When the selected cell
' changes, the unit text in column 2 of that row sets the allowed range in txtMin/txtMax, or
' switches the form to button mode and labels the choice buttons. Typed grid edits, slider moves
' and button clicks all write dataTaulukko at RowSel. Slider and button changes then redisplay
' column 1 through naytaAsetuksenSelite from the unit and the new value. Typed edits, slider drags
' and button clicks set muutettu. Clicking a row loads its stored value into the track bar, whose
' ValueChanged handler writes it back and refreshes the grid, text box and group title.
Option Strict Off
Option Explicit On

Partial Public Class asetusForm
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Works only while lataus is False. The typed value in column 1 is compared with the limits in
	''' txtMin and txtMax. A value outside them is not stored, and a message from nimetTaul goes to
	''' the form caption. For example, with the "%" range of 0 to 100, an entry of 150 is above the
	''' maximum, so nimetTaul(44) is shown and dataTaulukko keeps its old value.
	''' </summary>
	Private Sub C1FlexGrid1_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid1.AfterEdit
		Dim virhe As Exception ' Declare variable.
		Dim kurrentti As String
		If lataus = False Then
			' saatu arvo tarkistus muuttuja
			Try
				' Text here is the form's own caption, so the entered value is echoed in the title
				' bar.
				Text = CType(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 1), String)
				kurrentti = Str(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 1))
				If Val(kurrentti) < Val(Str(txtMin.Text)) Then
					Text = nimetTaul(43)
				ElseIf Val(kurrentti) > Val(Str(txtMax.Text)) Then
					Text = nimetTaul(44)
				Else
					' CLng rounds a fractional entry to a whole number before it is stored.
					dataTaulukko(C1FlexGrid1.RowSel) = CLng(Str(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 1)))
				End If
				' This is reached after an out-of-range message too, so a rejected entry still
				' marks the form as modified.
				muutettu = True
			Catch virhe
				' Any conversion failure shows this fixed caption and skips setting muutettu.
				Text = "xxxx"
			End Try
		End If
	End Sub

	''' <summary>
	''' Assigning TrackBar1.Value raises ValueChanged when the number differs, and that handler
	''' rewrites the row and refreshes the displays. A stored value outside the track bar's
	''' Minimum..Maximum makes the assignment throw.
	''' </summary>
	Private Sub C1FlexGrid1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1FlexGrid1.Click
		Dim rivi, sarake As Integer
		Dim arvo As Double
		rivi = C1FlexGrid1.RowSel
		sarake = C1FlexGrid1.Col
		arvo = dataTaulukko(rivi)
		TrackBar1.Value = arvo
	End Sub

	''' <summary>
	''' This also fires when the Click handler sets the value in code. The grid cell, TextBox1 and
	''' the group title all follow the stored value. Column 0 of the row becomes GroupBox2's title.
	''' </summary>
	Private Sub TrackBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar1.ValueChanged
		dataTaulukko(C1FlexGrid1.RowSel) = TrackBar1.Value
		C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), dataTaulukko(C1FlexGrid1.RowSel)), True)
		TextBox1.Text = naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), dataTaulukko(C1FlexGrid1.RowSel))
		GroupBox2.Text = C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 0)
	End Sub

	Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

	End Sub


	''' <summary>
	''' Disables itself after one tick, so each enabling gives the grid focus exactly once.
	''' </summary>
	Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
		Call C1FlexGrid1.Focus()
		Timer2.Enabled = False
	End Sub

	''' <summary>
	''' Shows the text input group and puts the cursor in MaskedTextBox1.
	''' </summary>
	Private Sub C1FlexGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FlexGrid1.DoubleClick
		groupInputText.Visible = True
		MaskedTextBox1.Focus()
	End Sub

	''' <summary>
	''' Resets the form to slider mode with the widest range and with Button3..Button30 hidden, and
	''' only then lets the row's unit adjust it. Without this reset, a row with two choices would
	''' keep the extra buttons or limits of the previously selected row.
	''' </summary>
	Private Sub C1FlexGrid1_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FlexGrid1.RowColChange
		Dim versio2 As Integer

		mahdollisetarvot.Visible = True
		C1FlexGrid1.Top = 10
		GroupBox2.Visible = True
		mahdollisetArvot_napit.Visible = False

		' Units with no limits of their own keep this 0 to 65535 range, for example "1/min", "us",
		' "s", "ms", "k", "nMode1" and any unmatched text.
		txtMin.Text = "0"
		txtMax.Text = "65535"
		Button3.Hide()
		Button4.Hide()
		Button5.Hide()
		Button6.Hide()
		Button7.Hide()
		Button8.Hide()
		Button9.Hide()
		Button10.Hide()
		Button11.Hide()
		Button12.Hide()
		Button13.Hide()
		Button14.Hide()
		Button15.Hide()
		Button16.Hide()
		Button17.Hide()
		Button18.Hide()
		Button19.Hide()
		Button20.Hide()
		Button21.Hide()
		Button22.Hide()
		Button23.Hide()
		Button24.Hide()
		Button25.Hide()
		Button26.Hide()
		Button27.Hide()
		Button28.Hide()
		Button29.Hide()
		Button30.Hide()

		' Range cases only change txtMin/txtMax. Most choice cases hide the slider groups and show
		' mahdollisetArvot_napit. ".5" and ".6" show the buttons but leave the slider groups
		' visible. In the handlers below, Button1 stores 0, Button2 stores 1, Button3 stores 2,
		' Button4 stores 3, and Button5 stores 4.
		Select Case C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2)
			Case "%"
				txtMin.Text = "0"
				txtMax.Text = "100"
			Case "1/min"
			Case "us"
			Case "s"
			Case "ms"
			Case "k"
			Case "*"
				txtMin.Text = "0"
				txtMax.Text = "2.00"
			Case "V"
				txtMin.Text = "0"
				txtMax.Text = "5.00"
			Case "hz."
				txtMin.Text = "0.015"
				txtMax.Text = "1000"
			Case "AFR"
				txtMin.Text = "0"
				txtMax.Text = "25.00"
			Case "oC"
				txtMin.Text = "-50"
				txtMax.Text = "6503"
			Case "bar"
				txtMin.Text = "-1"
				txtMax.Text = "3,15"
			Case "bar."
				txtMin.Text = "0"
				txtMax.Text = "4,15"
			Case "o"
				txtMin.Text = "0"
				txtMax.Text = "51"
			Case "0=NB muu=WB"
				Button1.Text = "Narrowband Lambda"
				Button2.Text = "Wideband Lambda"
				mahdollisetarvot.Visible = False
				GroupBox2.Visible = False
				mahdollisetArvot_napit.Visible = True
			Case ".5"
				If kieliValinta = 1 Then
					Button1.Text = "Asetus F1.3 mukainen"
					Button2.Text = "Kaikki yhtäaikaisesti"
				Else
					Button1.Text = "From setting F1.3"
					Button2.Text = "All"
				End If
				mahdollisetArvot_napit.Visible = True
			Case ".6"
				If kieliValinta = 1 Then
					Button1.Text = "Odota tahdistusta"
					Button2.Text = "Heti"
				Else
					Button1.Text = "Wait sync"
					Button2.Text = "Don't wait sync"
				End If
				mahdollisetArvot_napit.Visible = True
			Case "s/p"
				Button1.Text = nimetTaul(10)
				Button2.Text = nimetTaul(9)
				mahdollisetarvot.Visible = False
				GroupBox2.Visible = False
				mahdollisetArvot_napit.Visible = True
			Case "0=falling else=rising"
				Button1.Text = nimetTaul(7)
				Button2.Text = nimetTaul(8)
				mahdollisetarvot.Visible = False
				GroupBox2.Visible = False
				mahdollisetArvot_napit.Visible = True
			' This is the only case that shows all buttons from Button3 to Button30.
			Case "t1"
				Button1.Text = "60-1, 60-2"
				Button2.Text = "36-1, 36-2"
				Button3.Show()
				Button3.Text = "Nissan optiset anturit 6-cyl. (skyline, 300zx)"
				Button4.Show()
				Button4.Text = "Toyota/Honda 24+1"
				Button5.Text = "Corvette 16-1 jakajassa"
				Button5.Show()
				Button6.Text = "Hei jakaja"
				Button6.Show()
				Button7.Text = "Alvatra 51ast hall anturi"
				Button7.Show()
				Button8.Text = "Jaguar V12 XJ-S"
				Button8.Show()
				Button9.Text = "Honda Civic ls/type-r"
				Button9.Show()
				Button10.Text = "Mitsubishi 3000"
				Button10.Show()
				Button11.Text = "Audi 5-cyl. 20V 135/1"
				Button11.Show()
				Button12.Text = "Ford Cosworth Marelli (4/2)"
				Button12.Show()
				Button13.Text = "Volvo/Fiat 5-cyl. (60-2)+1"
				Button13.Show()
				Button14.Text = "Honda S2000 (12&3)"
				Button14.Show()
				Button15.Text = "30-1 Marelli / Prospark"
				Button15.Show()
				Button16.Text = "Mitsubishi EVO 8"
				Button16.Show()
				Button17.Text = "18-1"
				Button17.Show()
				Button18.Text = "5-cyl."
				Button18.Show()
				Button19.Text = "Saab 4-1"
				Button19.Show()
				Button20.Text = "Subaru 6/7"
				Button20.Show()
				Button21.Text = "Subaru 36-2-2-2"
				Button21.Show()
				Button22.Text = "Denso 8/1"
				Button22.Show()
				Button23.Text = "Denso 24-2"
				Button23.Show()
				Button24.Text = "Volvo 22-2"
				Button24.Show()
				Button25.Text = "special"
				Button25.Show()
				Button26.Text = "Distributor v2"
				Button26.Show()
				Button27.Text = "Mercedes M111"
				Button27.Show()
				Button28.Text = "34-2"
				Button28.Show()
				Button29.Text = "12-1"
				Button29.Show()
				Button30.Text = "Mitsubishi EVO1-4"
				Button30.Show()
				mahdollisetarvot.Visible = False
				GroupBox2.Visible = False
				mahdollisetArvot_napit.Visible = True
			Case "0=OFF muu=ON"
				Button1.Text = "OFF"
				Button2.Text = "ON"
				mahdollisetarvot.Visible = False
				GroupBox2.Visible = False
				mahdollisetArvot_napit.Visible = True
			Case "d/e"
				Button1.Text = "Default -1...3.1bar"
				Button2.Text = "Custom (S2.4 & S2.5)"
				mahdollisetarvot.Visible = False
				GroupBox2.Visible = False
				mahdollisetArvot_napit.Visible = True
			Case "ON / OFF.."
				Button1.Text = "OFF"
				Button2.Text = "ON"
				mahdollisetarvot.Visible = False
				GroupBox2.Visible = False
				mahdollisetArvot_napit.Visible = True
			Case "ON / OFF"
				Button1.Text = "OFF"
				Button2.Text = "ON"
				mahdollisetarvot.Visible = False
				GroupBox2.Visible = False
				mahdollisetArvot_napit.Visible = True
			Case "1 / 2"
				Button1.Text = "1"
				Button2.Text = "2"
				mahdollisetarvot.Visible = False
				GroupBox2.Visible = False
				mahdollisetArvot_napit.Visible = True
			Case "(0 ruiskutus, 1 sytytys)"
				Button1.Text = "Ruiskutus"
				Button2.Text = "Sytytys"
				mahdollisetarvot.Visible = False
				GroupBox2.Visible = False
				mahdollisetArvot_napit.Visible = True
			Case "nMode1"
			Case "lmode"
				' versio1 is the first two characters of swVersio times 1000 plus the characters
				' from position 5. Three characters are taken when the string is 7 long, otherwise
				' two. The result selects the labels. Above 7050 gives four labels. From 7001 to
				' 7050 gives two labels from nimetTaul. From 6033 to 7000 gives four labels again.
				' Anything lower gives the two nimetTaul labels.
				versio2 = Len(swVersio)
				If versio2 = 7 Then
					versio1 = (Val(Mid(swVersio, 1, 2)) * 1000 + Val(Mid(swVersio, 5, 3)))
				Else
					versio1 = (Val(Mid(swVersio, 1, 2)) * 1000 + Val(Mid(swVersio, 5, 2)))
				End If
				If versio1 > 7000 Then
					Button1.Text = nimetTaul(24)
					Button2.Text = nimetTaul(25)
					If versio1 > 7050 Then
						If kieliValinta = 1 Then
							Button1.Text = "Ruiskutus"
							Button2.Text = "Sytytys %"
							Button3.Text = "Ruiskutus ja sytytys %"
							Button4.Text = "Ruiskutus %"
						Else
							Button1.Text = "Injection"
							Button2.Text = "Ignition %"
							Button3.Text = "Injection and ignition %"
							Button4.Text = "Injection %"
						End If
						Button3.Show()
						Button4.Show()
					End If
				Else
					If versio1 > 6032 Then
						If kieliValinta = 1 Then
							Button1.Text = "Ruiskutus"
							Button2.Text = "Sytytys %"
							Button3.Text = "Ruiskutus ja sytytys %"
							Button4.Text = "Ruiskutus %"
						Else
							Button1.Text = "Injection"
							Button2.Text = "Ignition %"
							Button3.Text = "Injection and ignition %"
							Button4.Text = "Injection %"
						End If
						Button3.Show()
						Button4.Show()
					Else
						Button1.Text = nimetTaul(24)
						Button2.Text = nimetTaul(25)
					End If
				End If
				mahdollisetarvot.Visible = False
				GroupBox2.Visible = False
				mahdollisetArvot_napit.Visible = True
			Case "0=tps, 1=map"
				Button1.Text = "tps"
				Button2.Text = "map"
				mahdollisetarvot.Visible = False
				GroupBox2.Visible = False
				mahdollisetArvot_napit.Visible = True
			Case "0=normal, muu=invertoitu"
				Button1.Text = "Normal"
				Button2.Text = "Inverted"
				mahdollisetarvot.Visible = False
				GroupBox2.Visible = False
				mahdollisetArvot_napit.Visible = True
			Case "100=ulkoinen, muu=normal"
				Button1.Text = "Asetusarvo ulkoinen säätötulo"
				Button2.Text = "Asetus option mukaan"
				mahdollisetarvot.Visible = False
				GroupBox2.Visible = False
				mahdollisetArvot_napit.Visible = True
			Case "hz.."
				Button1.Text = "150 hz"
				Button2.Text = "100 hz"
				Button3.Text = "75 hz"
				Button4.Text = "50 hz"
				Button3.Show()
				Button4.Show()
				mahdollisetarvot.Visible = False
				GroupBox2.Visible = False
				mahdollisetArvot_napit.Visible = True
			Case "0,1,2,3..."
				mahdollisetarvot.Visible = False
				GroupBox2.Visible = False
				mahdollisetArvot_napit.Visible = True
			Case Else
		End Select

	End Sub

	''' <summary>
	''' Stores 0, or 100 when the button carries the external-input label. Under the "hz.." labels
	''' the value is the period for 150 Hz in millionths: 1000000 / 150 = 6666.67, rounded to 6667.
	''' </summary>
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		If Button1.Text = "Asetusarvo ulkoinen säätötulo" Then
			dataTaulukko(C1FlexGrid1.RowSel) = 100
		Else
			dataTaulukko(C1FlexGrid1.RowSel) = 0
		End If
		If Button1.Text = "150 hz" Then
			dataTaulukko(C1FlexGrid1.RowSel) = Math.Round(1000000 / 150, 0)
		End If
		C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), dataTaulukko(C1FlexGrid1.RowSel)), True)
		muutettu = True
	End Sub

	''' <summary>
	''' Stores 1, or 10000 under the "hz.." labels, since 1000000 / 100 = 10000.
	''' </summary>
	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
		muutettu = True
		dataTaulukko(C1FlexGrid1.RowSel) = 1
		If Button2.Text = "100 hz" Then
			dataTaulukko(C1FlexGrid1.RowSel) = Math.Round(1000000 / 100, 0)
		End If
		C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), dataTaulukko(C1FlexGrid1.RowSel)), True)
	End Sub


	''' <summary>
	''' Grid editing is allowed only while the choice panel is hidden, so rows in button mode can be
	''' changed only through the buttons.
	''' </summary>
	Private Sub C1FlexGrid1_SelChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FlexGrid1.SelChange
		If mahdollisetArvot_napit.Visible = False Then
			C1FlexGrid1.AllowEditing = True
		Else
			C1FlexGrid1.AllowEditing = False
		End If

	End Sub

	''' <summary>
	''' Scroll fires only on user movement of the slider. ValueChanged does not set muutettu, so
	''' loading a value from a row click does not mark the form as modified.
	''' </summary>
	Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
		muutettu = True
	End Sub

	''' <summary>
	''' Sets this form's entry in kartat.naytaAsetusTaulukko, at index asetusLomakkeenIndeksi, to
	''' False once the form is disposed.
	''' </summary>
	Private Sub asetusForm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
		kartat.naytaAsetusTaulukko(asetusLomakkeenIndeksi) = False
	End Sub
	''' <summary>
	''' Stores 2, or 13333 under the "hz.." labels, since 1000000 / 75 = 13333.33 rounds down.
	''' </summary>
	Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

		muutettu = True
		dataTaulukko(C1FlexGrid1.RowSel) = 2
		If Button3.Text = "75 hz" Then
			dataTaulukko(C1FlexGrid1.RowSel) = Math.Round(1000000 / 75, 0)
		End If
		C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), dataTaulukko(C1FlexGrid1.RowSel)), True)
	End Sub

	''' <summary>
	''' "lmode" rows store 255 for this fourth choice instead of 3. Under the "hz.." labels the
	''' value is 1000000 / 50 = 20000.
	''' </summary>
	Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
		muutettu = True
		If C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2) = "lmode" Then
			dataTaulukko(C1FlexGrid1.RowSel) = 255
		Else
			dataTaulukko(C1FlexGrid1.RowSel) = 3
		End If
		If Button4.Text = "50 hz" Then
			dataTaulukko(C1FlexGrid1.RowSel) = Math.Round(1000000 / 50, 0)
		End If
		C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), dataTaulukko(C1FlexGrid1.RowSel)), True)

	End Sub

	''' <summary>
	''' Stores 4 for the fifth choice, which is shown only for "t1" rows.
	''' </summary>
	Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
		muutettu = True
		dataTaulukko(C1FlexGrid1.RowSel) = 4
		C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), dataTaulukko(C1FlexGrid1.RowSel)), True)
	End Sub

End Class
