''' <summary>
''' Packs a number into two characters, high byte first, and reads such a pair back into a number.
''' For whole values from 0 to 65535 the two functions undo each other.
''' </summary>
Module int16string
    Public Function int16toString(ByVal luku As Double) As String
        On Error Resume Next
        Dim korkea As Double
        Dim matala As Double
        If luku < 0 Then
            ' Negative input is clamped, so it encodes as two null characters.
            luku = 0
        End If
        If luku > 255 Then
            korkea = luku \ 256
        Else : korkea = 0
        End If
        korkea = Fix(korkea)
        ' Example: 300 gives korkea = 300 \ 256 = 1 and matala = 300 - 256 = 44, encoded as Chr(1)
        ' followed by Chr(44).
        matala = luku - korkea * 256
        matala = Fix(matala)

        If korkea = 0 Then
            int16toString = vbNullChar
        Else : int16toString = Chr(korkea)
        End If

        If matala = 0 Then
            int16toString = int16toString + vbNullChar
        Else : int16toString = int16toString + Chr(matala)
        End If
    End Function

    Public Function stringTo16Num(ByVal dataS As String) As Long
        On Error Resume Next
        Dim datC As String
        datC = Mid(dataS, 1, 1)
        If datC = vbNullChar Then
            stringTo16Num = 0
        Else
            stringTo16Num = Asc(datC)
            stringTo16Num = stringTo16Num * 256
        End If

        datC = Mid(dataS, 2, 1)
        If datC = vbNullChar Then
            stringTo16Num = stringTo16Num + 0
        Else
            ' The first character is the high byte: Chr(1) and Chr(44) give 1 * 256 + 44 = 300.
            stringTo16Num = stringTo16Num + Asc(datC)
        End If
    End Function

End Module
