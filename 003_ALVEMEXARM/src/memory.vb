' Reads and writes single bytes and big-endian 16-bit values at 1-based addresses in
' cs.muistiStream, and copies a file or stream into a MemoryStream rewound to its start. It also
' computes a 16-bit additive sum and an 8-bit XOR over a fixed-size block of a given stream. Each
' address has one subtracted to give the stream position, so address 1 is the first byte.
Option Strict Off
Option Explicit On

Module memory

    Function readInt8MemoryStream(ByVal lukuOsoite)
        cs.muistiStream.Position = lukuOsoite - 1
        readInt8MemoryStream = cs.muistiStream.ReadByte
    End Function
    ''' <summary>
    ''' The byte at the lower address is the high byte: 0x12 at address 10 and 0x34 at address 11
    ''' give 0x1234 (4660).
    ''' </summary>
    Function readInt16MemoryStream(ByVal lukuOsoite)
        cs.muistiStream.Position = lukuOsoite - 1
        readInt16MemoryStream = cs.muistiStream.ReadByte << 8
        cs.muistiStream.Position = lukuOsoite

        readInt16MemoryStream = readInt16MemoryStream + cs.muistiStream.ReadByte
    End Function
    Function saveInt8MemoryStream(ByVal tallennusOsoite, ByVal Luku8)
        cs.muistiStream.Position = tallennusOsoite - 1
        cs.muistiStream.WriteByte(Luku8)
        saveInt8MemoryStream = 0
    End Function
    ''' <summary>
    ''' The value is split big-endian to match readInt16MemoryStream: 4660 writes 18 at position
    ''' address-1 and 52 at position address.
    ''' </summary>
    Function saveInt16MemoryStream(ByVal tallennusOsoite, ByVal Luku16)
        Dim eka As Int32 = Luku16 >> 8
        Dim toka As Int32 = Luku16 And 255

        cs.muistiStream.Position = tallennusOsoite - 1
        cs.muistiStream.WriteByte(eka)
        cs.muistiStream.Position = tallennusOsoite
        cs.muistiStream.WriteByte(toka)
        saveInt16MemoryStream = 0
    End Function

    Function memorystreamCS(ByVal inputMemoryStream As IO.Stream) As Integer
        'To load a file, it should be immediatly processed the checksum
        On Error Resume Next
        Dim checksum8 As Int16
        Dim checksum16 As Integer = 0
        Dim loop_ctr As Integer = 0
        loop_ctr = 1
        Dim j As Long
        Dim tempData1 As Byte
        Dim tempData2 As Double
        Dim inputStreamLength As Long
        Dim firstStart As Long = 1000
        Dim firstEnd As Long
        Dim secondEnd As Long

        inputStreamLength = 0
        checksum16 = 1

        ' Tarvitaan myös kuinka monta tavua luetaan
        If cs.KeruuModedefault = True Then
            tempData2 = 13200
        Else
            tempData2 = 16640
        End If

        firstEnd = firstStart - 1
        ' The loop covers positions 999 (address 1000) through 999 + tempData2 - 1, so it sums
        ' 13200 or 16640 bytes, fewer if the stream ends first.
        secondEnd = firstStart + (tempData2 - 2)

        ' luetaan lohkoja muistiin
        For j = firstEnd To secondEnd
            If j >= inputMemoryStream.Length Then
                Exit For
            End If
            'lopeta jos on menty ohjelmamuistiohjelman loppuun
            inputMemoryStream.Position = j
            tempData1 = inputMemoryStream.ReadByte
            checksum16 = checksum16 + tempData1
            ' This keeps the running sum within 16 bits after it starts from 1: a sum of 65600
            ' becomes 64.
            If checksum16 > 65535 Then
                checksum16 = checksum16 - 65536
            Else
            End If
            checksum8 = checksum8 Xor tempData1

        Next j
        cs.checksum16stream = checksum16
        memorystreamCS = checksum8
    End Function


    Function StreamToMemory2(ByVal input As System.IO.Stream) As _
        System.IO.MemoryStream
        Dim buff(1023) As Byte
        Dim c As Int32 = 1024
        ' Seekable input gets capacity equal to its length up front, and the final Position = 0
        ' lets callers read from the start.
        If input.CanSeek Then
            StreamToMemory2 = New System.IO.MemoryStream(CType(input.Length, Int32))
        Else
            StreamToMemory2 = New System.IO.MemoryStream
        End If
        Do
            c = input.Read(buff, 0, c)
            If c = 0 Then Exit Do
            StreamToMemory2.Write(buff, 0, c)
        Loop
        StreamToMemory2.Position = 0
    End Function

    Function StreamToMemory(ByVal path As String) As System.IO.MemoryStream
        Try
            Dim fs As New IO.FileStream(path, IO.FileMode.Open, _
                IO.FileAccess.Read, IO.FileShare.Read)
            StreamToMemory = StreamToMemory2(fs)
            fs.Close()
        Catch
            ' Any failure opening or reading the file returns Nothing, so callers must check the
            ' result.
            StreamToMemory = Nothing
        End Try
    End Function


End Module
