''' <summary>
''' Lets the user pick one serial port from a checked list, then probes the device on that port.
''' Button1_Click first saves the checked port through TALLENNA and opens frmMain.Comm1 on it. It
''' then asks for the firmware identity, sends the bootloader command and reads the bootloader
''' version. On success it closes the port and this form and calls frmMain.avaaTiedosto. haePortit
''' fills the list from frmMain.ports at load and re-checks the port held in the shared sarjaPortti,
''' while TALLENNA writes the checked port back there, so both must slice each item's text the same
''' way.
''' </summary>
Public Class frmAsetusSarjaportti
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim tulos As String
            ' TALLENNA has to run first, because sarjaPortti is read on the next line and must
            ' hold what is checked at click time.
            TALLENNA()

            If sarjaPortti = "" Then
                MsgBox("Valitse sarjaportti!")
                Exit Sub
            Else
                frmMain.Comm1.CommPort = sarjaPortti
            End If

            If frmMain.Comm1.PortOpen = False Then
                frmMain.Comm1.PortOpen = True
            End If

            'tarkastetaan onko herkinperustoiminto1 laitteessa (joka kerta kun avataan portti!!!!!!!!!!!!!!!!)
            tulos = frmMain.lahetaData(15, "v")

            ' With no reply the port is closed again, so that the next try sets it anew.
            If tulos = "" Then
                frmMain.Comm1.PortOpen = False
                MsgBox("Ei yhteyttä Hesteciin, tarkasta kaapeli ja sarjaportin asetus!")
                Exit Sub
            End If

            ' Only a reply longer than 13 characters is treated as a firmware identity; a shorter
            ' reply skips to the bootloader check below and is tested as it stands.
            If Len(tulos) > 13 Then
                If Mid(tulos, 1, 11) = "AlvatraARM3" Then 'jos AlvatraARM32 palautetaan
                    Debug.WriteLine(tulos)
                    ' Each version part is the character code of one reply character, and Str puts
                    ' a leading space before non-negative numbers, so codes 2 and 5 give " 2. 5".
                    SWversio = Str(Asc(Mid(tulos, 12, 1))) & "." & Str(Asc(Mid(tulos, 13, 1)))
                    HWversio = Str(Asc(Mid(tulos, 14, 1))) & "." & Str(Asc(Mid(tulos, 15, 1)))
                Else

                End If

                If frmMain.Comm1.PortOpen = False Then
                    frmMain.Comm1.PortOpen = True
                End If

                tulos = frmMain.lahetaData(1, "gobl") 'go bootloader
            End If
            If tulos = "" Then
                frmMain.Comm1.PortOpen = False
                MsgBox("Ei yhteyttä Hesteciin, tarkasta kaapeli ja sarjaportin asetus!")
                Exit Sub
            End If
            If tulos = "" Then
            ElseIf tulos = "a" Or Mid(tulos, 1, 11) = "AlvatraARMB" Then 'go bootloader palautettu...
                ' A bare "a" reply needs a separate version request, while a reply that already
                ' starts with the bootloader id is parsed as is.
                If Len(tulos) = 1 Then
                   tulos = frmMain.lahetaData(13, "v") 'bootloader version
                Else

                End If
                If Mid(tulos, 1, 11) = "AlvatraARMB" Then 'jos AlvatraARMBL palautetaan
                    ' Exactly 13 characters means the 11-character id plus two version bytes at
                    ' positions 12 and 13; every failure branch here uses End, which stops the
                    ' whole application instead of returning to the form.
                    If Len(tulos) = 13 Then
                        Debug.WriteLine(tulos)
                        BLversio = Str(Asc(Mid(tulos, 12, 1))) & "." & Str(Asc(Mid(tulos, 13, 1)))
                        MsgBox("Alvatra ecu, Bootloader versio:" & BLversio)

                    Else
                        MsgBox("Tiedonsiirtovirhe, yritä uudelleen.")
                        End
                    End If
                Else
                    MsgBox("Tiedonsiirtovirhe, yritä uudelleen.")
                    End
                End If
            Else
                MsgBox("Tiedonsiirtovirhe, yritä uudelleen.")
                End
            End If

            'sulje portti
            If frmMain.Comm1.PortOpen = True Then
                frmMain.Comm1.PortOpen = False
            End If
            Me.Close()
            frmMain.avaaTiedosto()

        Catch
            MsgBox(ErrorToString())
        End Try
    End Sub
    Public Sub haePortit()
        Try
            Me.CheckedListBox1.Items.Clear()
            Dim j As String
            For Each j In frmMain.ports
                Me.CheckedListBox1.Items.Add(j)

            Next
        Catch
            MsgBox(ErrorToString())
        End Try


        'merkitään valittu sarjaportti
        Dim I As Integer
        Dim T As String
        Try
            For I = 0 To Me.CheckedListBox1.Items.Count - 1
                T = Me.CheckedListBox1.Items(I).ToString
                ' Ports are matched on characters 4 and 5 of the item text after trimming, so
                ' "COM12" gives "12" and "COM3" gives "3"; TALLENNA uses the same slice, and the
                ' two must agree.
                T = Mid(T, 4, 2)
                T = Trim(T)
                If T = sarjaPortti Then
                    Me.CheckedListBox1.SetItemChecked(I, True)
                End If
            Next
        Catch ex As Exception
            MsgBox(ErrorToString())
        End Try

    End Sub

    Private Sub frmAsetusSarjaportti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        haePortit()
    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        'valitaan vain yksi!
        Dim I As Integer
        For I = 0 To Me.CheckedListBox1.Items.Count - 1
            ' Unchecks every other item whenever the selection changes, so at most one item stays
            ' checked.
            If I <> Me.CheckedListBox1.SelectedIndex Then Me.CheckedListBox1.SetItemChecked(I, False)
        Next
        
    End Sub
    Public Sub TALLENNA()
        Dim I As Integer
        Dim T As String
        T = ""
        Try
            For I = 0 To Me.CheckedListBox1.Items.Count - 1
                ' If several items are checked, the last one wins, and with none the saved port is
                ' empty.
                If Me.CheckedListBox1.GetItemCheckState(I) = CheckState.Checked Then
                    T = Me.CheckedListBox1.Items(I).ToString
                    T = Mid(T, 4, 2)
                End If
            Next
            T = Trim(T)
            sarjaPortti = T
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            ' Sets the shared sulje flag before closing; the path through Button1_Click never
            ' touches it.
            sulje = True
            Me.Close()
        Catch
            MsgBox(ErrorToString())
        End Try
    End Sub

End Class
