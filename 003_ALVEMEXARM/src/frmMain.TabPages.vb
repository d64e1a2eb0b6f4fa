' Adds numbered tab pages to TabControl1, removes them, and closes the Comm1 port when the form is
' disposed.
Option Strict Off
Option Explicit On
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

    Private Sub frmMain_Disposed(ByVal sender As Object, ByVal e As System.EventArgs)
        If cs.bluetooth = 1 Then
            If Comm1.PortOpen = True Then
                Comm1.PortOpen = False
            End If
        End If
    End Sub
    Friend Sub AddTabPage(ByVal tp As TabPage)
        With TabControl1
            .TabPages.Add(tp)
            ' TabCount already includes the new page and Str adds a leading space, so a third page
            ' titled Log becomes "F 3:Log".
            tp.Text = "F" & Str(TabControl1.TabCount) & ":" & tp.Text
            .SelectedTab = tp
        End With
    End Sub
    Friend Sub RemoveTabPage(ByVal tp As TabPage)
        TabControl1.TabPages.Remove(tp)
    End Sub
End Class
