''' <summary>
''' Checks a web server for a newer release of the program and, on request, downloads and runs its
''' installer or opens the release notes. One WebClient serves all three downloads: the load handler
''' fetches update.txt, and the link and button handlers fetch the setup file or versions.txt.
''' latausNo records which download is in flight, so the shared completion handler knows how to
''' treat the finished file. The progress handler reports each transfer in kilobytes, and the cancel
''' button stops a running download and closes the form.
''' </summary>
Public Class frmUpdate

    Dim result As DialogResult
    ''' <summary>
    ''' Tells the completion handler which download just ended: 1 the version file, 2 the installer,
    ''' 3 the version notes.
    ''' </summary>
    Dim latausNo As Integer

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Label2.Text = "Nykyinen ohjelmaversio" + My.Application.Info.Version.ToString
        Label3.Visible = False
        Dim weburl As String = "http://www.update-server.example/wy/update.txt"
        ' Every download is saved beside the program, and the completion handler reads it back
        ' from that same folder.
        Dim latauslevy As String = My.Application.Info.DirectoryPath.ToString + "\update.txt"
        Dim versionsfile As String = My.Application.Info.DirectoryPath.ToString + "\versions.txt"

        Try
            latausNo = 1
            ' Returns at once; the file is read only in WebClient1_DownloadFileCompleted, after
            ' the transfer has ended.
            WebClient1.DownloadFileAsync(New Uri(weburl), latauslevy)
            Label1.Text = "Etsitään uudempaa versiota internetistä"
        Catch ex As Exception

        End Try

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim weburl As String
        Dim latauslevy As String

        result = MessageBox.Show("haluatko hakea uusimman päivityksen?", "uusi päivitys", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If result = DialogResult.Yes Then
            weburl = "http://www.update-server.example/wy/AlvemexSetup.exe"
            latauslevy = My.Application.Info.DirectoryPath.ToString + "\AlvemexSetup.exe"
            Try
                WebClient1.DownloadFileAsync(New Uri(weburl), latauslevy)
                latausNo = 2
            Catch ex As Exception

            End Try
        Else
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Runs once for each finished, failed or cancelled download and branches on latausNo, so that
    ''' value must match the download most recently started.
    ''' </summary>
    Private Sub WebClient1_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles WebClient1.DownloadFileCompleted
        'Load the file which was downloaded. 

        Select Case latausNo
            Case 1   'Lataus 1, update tiedosto...
                ' a failed check leaves no update.txt, or an old one
                If e.Cancelled OrElse e.Error IsNot Nothing Then
                    Label1.Text = "Ei yhteyttä, tarkista internet asetukset ja yritä uudelleen!"
                    Exit Sub
                End If
                Dim strUppversio As String = System.IO.File.ReadAllText(My.Application.Info.DirectoryPath.ToString + "\update.txt")
                LinkLabel2.Visible = True
                Dim uusiVersio As Version = Nothing
                ' Compared as Version values, not as text, so 1.10 counts as newer than 1.9; text
                ' that does not parse falls through to the else branch.
                If Version.TryParse(strUppversio, uusiVersio) AndAlso uusiVersio > My.Application.Info.Version Then
                    Debug.WriteLine(My.Application.Info.Version.ToString)
                    Label1.Visible = False
                    Label3.Text = "Uusin säätöohjelma versio saatavilla:" + strUppversio
                    Label3.Visible = True
                    Button1.Visible = True
                    LinkLabel1.Text = "Lataa Alvemex uusin versio täältä!"
                Else
                    ' An empty file is reported as a failed connection; any other text that does
                    ' not parse, or is not newer, is reported as the current version.
                    If strUppversio = "" Then
                        Label1.Text = "Ei yhteyttä, tarkista internet asetukset ja yritä uudelleen!"
                    Else
                        Label1.Text = "Sinulla on uusin versio: " + My.Application.Info.Version.ToString
                    End If
                End If
            Case 2   'lataus 2, alvemex asennus
                If e.Cancelled OrElse e.Error IsNot Nothing Then
                    Exit Sub
                End If
                ' End stops the whole program, not just this form, right after the installer has
                ' been started.
                Process.Start(My.Application.Info.DirectoryPath.ToString + "\AlvemexSetup.exe")
                End

            Case 3
                If e.Cancelled OrElse e.Error IsNot Nothing Then
                    Exit Sub
                End If
                Dim versionsfile As String = My.Application.Info.DirectoryPath.ToString + "\versions.txt"
                ' The path is quoted so that a folder name containing spaces reaches WordPad as
                ' one argument.
                Process.Start("wordpad.exe", """" & versionsfile & """")
        End Select

    End Sub

    Private Sub WebClient1_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles WebClient1.DownloadProgressChanged
        HsProgressBar1.Value = e.ProgressPercentage
        LinkLabel1.Visible = False
        ' Sizes are shown in whole kilobytes, e.g. 51200 of 102400 bytes gives "( 50/ 100kB)",
        ' because Str puts a leading space before a positive number.
        Label1.Text = "(" & Str(Math.Round(e.BytesReceived / 1024, 0)) & "/" & Str(Math.Round(e.TotalBytesToReceive / 1024, 0)) & "kB)"
        Label1.Visible = True
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim weburl As String
        Dim latauslevy As String

        ' Hiding the button stops a second click from starting another download while this one
        ' runs.
        Button1.Visible = False

        weburl = "http://www.update-server.example/wy/AlvemexSetup.exe"
        latauslevy = My.Application.Info.DirectoryPath.ToString + "\AlvemexSetup.exe"

        Try
            Label1.Visible = False
            Label2.Visible = False
            Label3.Visible = False
            Label4.Visible = True
            WebClient1.DownloadFileAsync(New Uri(weburl), latauslevy)
            ' Set only after the call returns, so if the call throws, latausNo still names the
            ' earlier download.
            latausNo = 2
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        result = MessageBox.Show("Haluatko lopettaa lataamisen?", "Päivitys", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        Button1.Visible = False
        If result = DialogResult.Yes Then
            ' Cancelling makes the completion handler run with e.Cancelled set, and each of its
            ' branches exits before touching the file.
            WebClient1.CancelAsync()
            Me.Close()
        Else
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim weburl As String
        Dim latauslevy As String

        weburl = "http://www.update-server.example/wy/versions.txt"
        latauslevy = My.Application.Info.DirectoryPath.ToString + "\versions.txt"

        Try
            ' latausNo names the download only once it has started: the call fails while another
            ' download runs, and that one's completion must still be taken as its own
            WebClient1.DownloadFileAsync(New Uri(weburl), latauslevy)
            latausNo = 3
        Catch ex As Exception

        End Try

    End Sub
End Class
