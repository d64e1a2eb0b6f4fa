Partial Public Class asetusForm
    Inherits System.Windows.Forms.Form

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click

        muutettu = True

        dataTaulukko(C1FlexGrid1.RowSel) = &H1C 'CSB = '1' ja suodatus
        ' Store the code first, because the description is built from the row's dataTaulukko entry
        ' and would otherwise show the old setting.
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), dataTaulukko(C1FlexGrid1.RowSel)), True)

    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click

        muutettu = True

        dataTaulukko(C1FlexGrid1.RowSel) = &H1D
        C1FlexGrid1.SetData(C1FlexGrid1.RowSel, 1, naytaAsetuksenSelite(C1FlexGrid1.GetData(C1FlexGrid1.RowSel, 2), dataTaulukko(C1FlexGrid1.RowSel)), True)

    End Sub

End Class
