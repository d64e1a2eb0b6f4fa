' Handles check changes in TreeView1 and writes a node's text to the debug output only when that
' node becomes checked.
Option Strict Off
Option Explicit On

Public Class menuForm

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, _
        ByVal e As TreeViewEventArgs) Handles TreeView1.AfterCheck
        ' Prevent using uninitialzed variables.
        On Error Resume Next
        Dim i As String = New String(Chr(0), 2)
        If e.Node.Checked = False Then
            Exit Sub
        End If
        System.Diagnostics.Debug.WriteLine("Current node selected: " + e.Node.Text)
        Dim s As String = e.Node.Text
    End Sub

End Class
