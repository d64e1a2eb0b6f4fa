' Each timer tick pins the form to the screen's top-left and copies values from analogiaTaulukko
' into the gauges and text boxes, flagging two temperatures red above fixed limits.
Imports C1.Win.C1Gauge

Public Class frmMittarit
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The position is reset every tick, so a moved form snaps back.
        Me.Top = 0
        Me.Left = 0
        C1RadialGauge2.Value = analogiaTaulukko(7)
        txtRpm.Text = Str(analogiaTaulukko(7))

        C1RadialGauge3.Value = analogiaTaulukko(1)
        txtMap.Text = Str(analogiaTaulukko(1))

        C1RadialGauge4.Value = analogiaTaulukko(0)
        txtTps.Text = Str(analogiaTaulukko(0))

        C1RadialGauge1.Value = analogiaTaulukko(4)
        txtWB1.Text = Str(analogiaTaulukko(4))

        C1LinearGauge1.Value = analogiaTaulukko(5)
        txtECT.Text = "Engine temp : " & Str(analogiaTaulukko(5))

        C1LinearGauge2.Value = analogiaTaulukko(2)
        txtACT.Text = "Intake air temp : " & Str(analogiaTaulukko(2))

        ' Only values above 100 turn red, so exactly 100 stays black, and setting the colour each
        ' tick clears the red once the value falls.
        If analogiaTaulukko(5) > 100 Then
            txtECT.BackColor = Color.Red
        Else
            txtECT.BackColor = Color.Black
        End If

        ' Same rule, with a limit of 60.
        If analogiaTaulukko(2) > 60 Then
            txtACT.BackColor = Color.Red
        Else
            txtACT.BackColor = Color.Black
        End If


    End Sub

    Private Sub frmMittarit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub
End Class
