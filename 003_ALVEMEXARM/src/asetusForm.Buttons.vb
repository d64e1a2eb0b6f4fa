' Handles edits on a grid where each row is one setting: column 2 holds the row's unit text, and
' the row index also indexes dataTaulukko, which holds that setting's number. Each preset button
' ButtonN writes the code N−1 into the selected row's entry, sets muutettu, and rewrites column 1
' with the text naytaAsetuksenSelite returns for the unit and code. Button_ok_Click instead reads
' a typed number from MaskedTextBox1, picks a range from the unit, stores the result and hides the
' input box, while Button_cancel_Click only hides it. The box's Paint handler rebuilds its range
' caption from txtMin, txtMax and the unit.
Partial Public Class asetusForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Every handler here reads column 2 of a row as the unit text, which chooses both the range
    ''' and the description text, and writes the visible result back into the same row.
    ''' </summary>
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents txtMax As System.Windows.Forms.TextBox
    Friend WithEvents txtMin As System.Windows.Forms.TextBox
    Friend WithEvents mahdollisetArvot_napit As System.Windows.Forms.GroupBox
    Friend WithEvents groupInputText As System.Windows.Forms.GroupBox
    Friend WithEvents lblInputSelite As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage

    ''' <summary>
    ''' Set to True by every handler that changes a value, including each preset button and a
    ''' successful OK; nothing in this class sets it back to False.
    ''' </summary>
    Dim muutettu As Boolean
    ''' <summary>
    ''' Indexed directly by grid row number, so it must have at least as many elements as the grid
    ''' has rows, or the handlers throw an index error. Because it is Long, a fractional value
    ''' assigned to it is rounded to a whole number.
    ''' </summary>
    Dim dataTaulukko() As Long
    ''' <summary>
    ''' Caption texts read by position, 0 to 5, in AsetaKielitiedot.
    ''' </summary>
    Dim nimetTaul() As String
    ''' <summary>
    ''' These are fields rather than locals, so the range chosen in Button_ok_Click stays set after
    ''' the handler returns.
    ''' </summary>
    Dim arvoMaksimi, arvoMinimi As Double
    ''' <summary>
    ''' The preset handlers use RowSel and always write to column 1, whereas Button_ok_Click uses
    ''' Row and the current column. If the two differ, a preset and a typed value land on different
    ''' rows.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        muutettu = True
        ' The code overwrites whatever value the row had; the description is then rebuilt from
        ' this new code, not from the old cell text.
        dataTaulukko(C1FlexGrid1.RowSel) = 5
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 6
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 7
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub Button9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 8
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub Button10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button10.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 9
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    ''' <summary>
    ''' Runs when the user confirms a typed value. The range chosen below depends only on the unit
    ''' in column 2 of the current row, and any exception in the whole sequence is caught and shown
    ''' in a message box.
    ''' </summary>
    Private Sub Button_ok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_ok.Click
        Try
            Dim uusiarvo As Double
            Dim rivi, sarake As Integer
            Dim asetusNimi As String
            ' Row and Col are read once, so the value is written back to the cell that was current
            ' at the moment of the click.
            rivi = C1FlexGrid1.Row
            sarake = C1FlexGrid1.Col

            asetusNimi = C1FlexGrid1.GetData(rivi, 2)

            ' These defaults stay in force for any unit that no Case lists, since Case Else is
            ' empty.
            arvoMaksimi = 65535
            arvoMinimi = 0

            ' Worked example: unit "oC" gives the range −50 to 6553.5, and "%*" gives −100 to 100.
            Select Case asetusNimi
                Case "1/min", "us", "ms", "k"
                    arvoMaksimi = 65535
                    arvoMinimi = 0

                Case "V"
                    arvoMaksimi = 5
                    arvoMinimi = 0

                Case "*"
                    arvoMaksimi = 5
                    arvoMinimi = 0

                Case "hz.."
                    arvoMaksimi = 655
                    arvoMinimi = 0

                Case "oC"
                    arvoMaksimi = 6553.5
                    arvoMinimi = -50
                Case "s"
                    arvoMaksimi = 65.35
                    arvoMinimi = 0
                Case "AFR"
                    arvoMaksimi = 5
                    arvoMinimi = 0
                Case "bar"
                    ' When the word read at 7560 equals 1, the range comes from the words at 7562
                    ' and 7564, each divided by 1000 and then reduced by 1. Otherwise the fixed
                    ' range −1 to 3.15 applies.
                    If readInt16MemoryStream(7560) = 1 Then
                        Dim maxValue, minValue As Integer
                        Dim ma, mi As Double
                        minValue = readInt16MemoryStream(7562)
                        maxValue = readInt16MemoryStream(7564)
                        ' The "/" operator divides the integers as Double, so a stored 1500 gives
                        ' 1500 / 1000 − 1 = 0.5 and a stored 0 gives −1.
                        mi = minValue / 1000 - 1
                        ma = maxValue / 1000 - 1
                        arvoMaksimi = ma
                        arvoMinimi = mi
                        arvoMaksimi = ma
                        arvoMinimi = mi
                    Else
                        arvoMaksimi = 3.15
                        arvoMinimi = -1
                    End If
                Case "bar.x"
                    arvoMaksimi = 64.535
                    arvoMinimi = -1
                Case "0=off / bar"
                    If readInt16MemoryStream(7560) = 1 Then
                        Dim maxValue, minValue As Integer
                        Dim ma, mi As Double
                        minValue = readInt16MemoryStream(7562)
                        maxValue = readInt16MemoryStream(7564)
                        mi = minValue / 1000 - 1
                        ma = maxValue / 1000 - 1
                        arvoMaksimi = ma
                        arvoMinimi = mi
                    Else
                        arvoMaksimi = 3.15
                        arvoMinimi = -1
                    End If
                Case "bar."
                    arvoMaksimi = 4.15
                    arvoMinimi = 0
                    ' The maximum is computed the same way as for "bar", but the minimum stays 0
                    ' in both branches, so the value read at 7562 has no effect here.
                    If readInt16MemoryStream(7560) = 1 Then
                        Dim maxValue, minValue As Integer
                        Dim ma, mi As Double
                        minValue = readInt16MemoryStream(7562)
                        maxValue = readInt16MemoryStream(7564)
                        mi = minValue / 1000 - 1
                        ma = maxValue / 1000 - 1
                        arvoMaksimi = ma
                        arvoMinimi = 0
                    Else
                        arvoMaksimi = 4.15
                        arvoMinimi = 0
                    End If
                Case "%"
                    arvoMaksimi = 100
                    arvoMinimi = 0
                Case "%*"
                    arvoMaksimi = 100
                    arvoMinimi = -100
                Case "o"
                    arvoMaksimi = 51
                    arvoMinimi = 0
                Case Else

            End Select

            ' Empty input leaves the method before anything is stored, and the box stays open. The
            ' range fields have still been updated above.
            If MaskedTextBox1.Text = "" Then Exit Sub
            ' Val accepts only a period as the decimal separator and stops reading at a comma, so
            ' only the first comma is swapped for a period: "1,5" becomes "1.5" and parses as 1.5
            ' instead of 1.
            For a = 1 To Len(MaskedTextBox1.Text)
                If Mid(MaskedTextBox1.Text, a, 1) = "," Then
                    MaskedTextBox1.Text = Mid(MaskedTextBox1.Text, 1, a - 1) & "." & Mid(MaskedTextBox1.Text, a + 1, Len(MaskedTextBox1.Text) - a)
                    Exit For
                End If
            Next
            ' Val returns 0 for text that does not start with a number, so unparsable input
            ' reaches arvonSyotto as 0 rather than raising an error.
            uusiarvo = arvonSyotto(Val(MaskedTextBox1.Text), 0)
            ' Stored before the grid is updated, because the description is computed from the
            ' array element and not from uusiarvo.
            dataTaulukko(rivi) = uusiarvo
            ' Unlike the preset buttons, this writes to the current column, sarake, rather than
            ' always to column 1.
            C1FlexGrid1.SetData(rivi, sarake, naytaAsetuksenSelite(asetusNimi, dataTaulukko(rivi)), True)
            muutettu = True

            ' Hiding the box is the last step, so an exception anywhere above leaves the box open,
            ' and the error is shown.
            groupInputText.Visible = False
        Catch
            ' ErrorToString gives the message of the error just caught, so the user sees it while
            ' the input box is still open.
            MsgBox(ErrorToString())
        End Try
    End Sub

    ''' <summary>
    ''' Drops the typed value without storing it. Setting KeyPreview makes the form receive key
    ''' events before its focused control does.
    ''' </summary>
    Private Sub Button_cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_cancel.Click
        groupInputText.Visible = False
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' Whenever the box is hidden, any change to its text clears it, so hidden text cannot be
    ''' confirmed later.
    ''' </summary>
    Private Sub MaskedTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaskedTextBox1.TextChanged
        If MaskedTextBox1.Visible = False Then MaskedTextBox1.Text = ""
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 10
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 11
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 12
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 13
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    ''' <summary>
    ''' Sets the form and group captions from nimetTaul by position. If the array is missing or has
    ''' fewer than six entries, the exception stops the assignments at that point, the captions set
    ''' so far remain, and the message is shown.
    ''' </summary>
    Private Function AsetaKielitiedot()
        Try
            Me.Text = nimetTaul(0)

            GroupBox1.Text = nimetTaul(1)
            groupInputText.Text = nimetTaul(2)
            lblInputSelite.Text = nimetTaul(3)

            TabPage1.Text = nimetTaul(4)

            mahdollisetArvot_napit.Text = nimetTaul(5)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' The result is always 0 and carries no status; failures are reported only through the
        ' message box.
        Return 0
    End Function

    Private Sub groupInputText_PaddingChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles groupInputText.PaddingChanged
    End Sub

    ''' <summary>
    ''' Runs on every repaint of the input box, so the text clean-up and the range caption are
    ''' refreshed whenever the box is drawn.
    ''' </summary>
    Private Sub groupInputText_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles groupInputText.Paint
        ' A single leading "e" is removed: "e12" becomes "12", and a text of just "e" becomes
        ' empty.
        If Mid(MaskedTextBox1.Text, 1, 1) = "e" Then
            MaskedTextBox1.Text = Mid(MaskedTextBox1.Text, 2, Len(MaskedTextBox1.Text) - 1)
        End If



        ' Example: txtMin "0", txtMax "5" and unit "V" give the caption "0 - 5 V". It uses the
        ' current Row, like Button_ok_Click.
        lblInputSelite.Text = txtMin.Text + " - " + txtMax.Text + " " + C1FlexGrid1.GetData(C1FlexGrid1.Row, 2)
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 14
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 15
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 16
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 17
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 18
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 19
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub groupInputText_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles groupInputText.Enter

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub mahdollisetArvot_napit_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mahdollisetArvot_napit.Enter

    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 20
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 21
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 22
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 23
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 24
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 25
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 26
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        muutettu = True
        dataTaulukko(C1FlexGrid1.RowSel) = 27
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), _
        dataTaulukko(C1FlexGrid1.RowSel)), True)
    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click

        muutettu = True

        dataTaulukko(C1FlexGrid1.RowSel) = &H1C 'CSB = '1' ja suodatus
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), dataTaulukko(C1FlexGrid1.RowSel)), True)

    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click

        muutettu = True

        ' &H1D is 29, so this button follows the same N−1 pattern as Button29, whose &H1C is 28.
        dataTaulukko(C1FlexGrid1.RowSel) = &H1D
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), dataTaulukko(C1FlexGrid1.RowSel)), True)

    End Sub
End Class
