''' <summary>
''' The transfer window of a full read or write: the bar follows cs.nykyinenSiirtoOsoitin and the
''' window closes itself when the transfer is over (cs.tiedonsiirtoValinta back to 0).
''' </summary>
Public Class frmCommunication

    Private Sub frmCommunication_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim nimet() As String = frmMain.kielitiedot.frmCommunicationsLang()
        Me.Text = nimet(0)
        Label1.Text = nimet(1)
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ProgressBar1.Value = Math.Max(0, Math.Min(ProgressBar1.Maximum, cs.nykyinenSiirtoOsoitin))
        If cs.tiedonsiirtoValinta = 0 Then Me.Close()
    End Sub
End Class
