''' <summary>
''' Computes XOR checksums over packet strings and file contents, and converts between numbers and
''' two-character high-byte-first strings. laskePakettiinCS appends its checksum to the packet,
''' laskeCS returns a checksum seeded with 1 instead of 0, and lueTiedostonCS XORs a file's bytes.
''' The public fields are not used by these functions.
''' </summary>
Module Checksums
    Public sarjaPortti As String
    Public sulje As Boolean
    Public HWversio As String
    Public SWversio As String
    Public BLversio As String

    Public Function laskePakettiinCS(ByVal paketti As String) As String
        Dim summa As Integer = 0
        Dim tavu As Integer
        For Hcs = 1 To Len(paketti)
            tavu = Asc(Mid(paketti, Hcs, 1))
            summa = summa Xor tavu
        Next
        ' The appended character is the XOR of every character, e.g. "AB" gives 65 Xor 66 = 3, so
        ' the result is "AB" & Chr(3).
        paketti = paketti & Chr(summa)

        Return paketti

    End Function
    Public Function lueTiedostonCS(ByVal tiedostonKoko As Long, ByVal tiedostonNimi As String) As Integer
        Dim pakettiCS, tavu As Integer
        pakettiCS = 0
        Dim laskuri As Long = 1
        Dim indeksi As Long
        indeksi = 0
        Dim pilkottu As String
        pilkottu = New String(Chr(0), 1)
        ' Uses fixed file number 4, so that number must not already be open when this is called.
        FileOpen(4, tiedostonNimi, OpenMode.Binary, OpenAccess.Read)
        For k = 1 To tiedostonKoko
            ' Position laskuri + indeksi is the 1-based byte offset, reading one character per
            ' step.
            FileGet(4, pilkottu, laskuri + indeksi)
            If pilkottu = "" Then
                tavu = 0
            Else
                tavu = Asc(pilkottu)
            End If
            indeksi = indeksi + 1
            pakettiCS = pakettiCS Xor tavu
            ' Lets the window process events during a long file read.
            System.Windows.Forms.Application.DoEvents()
        Next
        FileClose(4)
        Return pakettiCS
    End Function
    Public Function laskeCS(ByVal paketti As String) As Integer
        Dim summa, tavu, paketin_koko As Integer
        ' Starting at 1 flips the low bit compared with laskePakettiinCS: "AB" gives 1 Xor 3 = 2.
        summa = 1
        paketin_koko = Len(paketti)
        For Hcs = 1 To paketin_koko
            tavu = Asc(Mid(paketti, Hcs, 1))
            summa = summa Xor tavu
        Next
        Return summa
    End Function
    Function int16toString(ByVal luku As Double) As String
        Dim korkea, tavu As Double
        Dim tavu16 As String
        ' Negative input is clamped to 0. For 300, korkea becomes Fix(1.17) = 1 and tavu = 44,
        ' giving Chr(1) & Chr(44).
        If luku < 0 Then luku = 0
        If luku > 255 Then
            korkea = luku / 256
        Else
            korkea = 0
        End If

        korkea = Fix(korkea)
        tavu = luku - (korkea * 256)
        tavu = Fix(tavu)

        If korkea = 0 Then
            tavu16 = Chr(0)
        Else
            tavu16 = Chr(CInt(korkea))
        End If

        If tavu = 0 Then
            tavu16 = tavu16 & Chr(0)
        Else
            tavu16 = tavu16 & Chr(CInt(tavu))
        End If

        int16toString = tavu16
    End Function

    Function stringTo16Num(ByVal dataS As String) As Long
        Dim isompi, pieni As String
        On Error Resume Next

        ' Reverses int16toString: Chr(1) & Chr(44) gives 1 * 256 + 44 = 300, and a missing
        ' character counts as 0.
        isompi = Mid(dataS, 1, 1)
        If isompi = "" Then
            stringTo16Num = 0
        Else
            stringTo16Num = Asc(isompi)
            stringTo16Num = stringTo16Num * 256
        End If

        pieni = Mid(dataS, 2, 1)
        If pieni = "" Then
            stringTo16Num = stringTo16Num + 0
        Else
            stringTo16Num = stringTo16Num + Asc(pieni)
        End If

    End Function
End Module
