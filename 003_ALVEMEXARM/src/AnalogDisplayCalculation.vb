''' <summary>
''' Converts raw 16-bit channel readings into engineering values, with one function for each
''' measured quantity. Most functions apply a fixed linear scale and round to a set number of
''' decimals. A few add a character code taken from a data string at a given position, and calcIAT,
''' calcTempMotor and calcVoltage also store their result in analogiaTaulukko. calcAdvTot chooses
''' its formula from the version text in swVersio, calcMAP can take its range from two values read
''' through memory, and calcCustom takes its range from the per-channel minimum, maximum and decimal
''' settings.
''' </summary>
Module AnalogDisplayCalculation

 Const MIN As Integer = 0
  ''' <summary>
  ''' MAX is the full unsigned 16-bit raw range and is the divisor in calcMAP.
  ''' </summary>
  Const MAX As Integer = 65535

  ' Kuormituksen laskenta
  Public kuorma As Double = 0

  Function calcTPS(ByVal luku As Double) As Double
    ' Example: a raw value of 13107 gives 1.0.
    luku = (1 / 13107) * luku  ' eli 65535 -> 5
    kuorma = Math.Round(luku, 3)
    Return kuorma
  End Function

  Function calcMAP(ByVal luku As Double, ByVal tosi7560 As Integer) As Double
    ' When the flag is 1, the ends of the scale come from two 16-bit values read through memory at
    ' 7562 and 7564, each divided by 1000 and reduced by 1; otherwise a fixed span of 4.15 shifted
    ' by -1 is used.
    If tosi7560 = 1 Then
      Dim alimapmax As Integer = memory.readInt16MemoryStream(7562)
      Dim alimapmin As Integer = memory.readInt16MemoryStream(7564)
      Dim mapMax, mapMin As Double
      mapMin = (alimapmax / 1000 - 1)
      mapMax = (alimapmin / 1000 - 1)
      ' This is a linear map: raw 0 gives the end derived from 7562 and raw 65535 gives the end
      ' derived from 7564. For example, stored values 1000 and 3000 give 0 and 2, so raw 32768
      ' gives 1.0.
      luku = ((mapMax - mapMin) / MAX) * luku
      luku = luku + mapMin
      Return Math.Round(luku, 2)
    Else
      luku = (4.15 / MAX) * luku  ' eli 65535 -> 4.15
      luku = luku - 1
      Return Math.Round(luku, 2)
    End If
  End Function

  Function calcIAT(ByVal luku As Double, ByVal dataInput As String, ByVal an_ilampo As Integer) As Double
    ' Readings above 32767 are made negative by subtracting 65535, so 65000 becomes -535 and the
    ' result is -53.5.
    If luku > 32767 Then
      luku = luku - 65535
    End If
    luku = luku / 10
    luku = Math.Round(luku, 1)
    ' Besides being returned, the rounded temperature is also kept in slot 2 of analogiaTaulukko.
    analogiaTaulukko(2) = luku

    Return luku
  End Function

  Function calcLambdaNB(ByVal luku As Double) As Double
    ' Example: a raw value of 1024 gives 100.0; calcLambdaWB uses the same scale.
    luku = (1 / 10.24) * luku
    Return Math.Round(luku, 2)
  End Function

  Function calcLambdaWB(ByVal luku As Double) As Double
    luku = (1 / 10.24) * luku
    Return Math.Round(luku, 2)
  End Function

  Function calcTempMotor(ByVal luku As Double, ByVal dataInput As String, ByVal an_mlampo As Integer) As Double
    Dim kanava As New String(Chr(0), 100)
    kanava = dataInput
    Dim ok As Boolean
    ' An empty or missing data string makes the result 0 whatever luku is.
    If (kanava Is Nothing OrElse kanava.Length = 0) Then
      ok = True
    Else
      ok = False
    End If
    If (ok) Then
      luku = 0
    Else
      ' Mid is 1-based, so the +1 picks the character at zero-based position an_mlampo; its
      ' character code is added to the raw value before the sign check.
      luku = luku + Asc(Mid(kanava, an_mlampo + 1, 1))
      ok = (luku > 32767)
      If (ok) Then
        luku = luku - 65535
      End If
    End If
    ' The value in tenths is stored in slot 5 of analogiaTaulukko and returned without rounding.
    luku = luku / 10   ' kymmenyssija
    analogiaTaulukko(5) = luku
    Return luku
  End Function

  Function calcTempOil(ByVal luku As Double) As Double
    If luku > 32767 Then
      luku = luku - 65535
    End If
    luku = luku / 10
    Return luku
  End Function

  Function calcVoltage(ByVal luku As Double, ByVal dataInput As String, ByVal an_jannite As Integer) As Double
    Dim ok As Boolean
    If (dataInput Is Nothing OrElse dataInput.Length = 0) Then
      ok = True
    Else
      ok = False
    End If
    If (ok) Then
      luku = 0
    Else
      ' Example: raw 12345 plus a character code of 65 gives 12410, which becomes 12.41 after the
      ' division by 1000.
      luku = luku + Asc(Mid(dataInput, an_jannite + 1, 1))
      luku = luku / 1000
    End If
    ' Slot 6 gets the unrounded value, while the caller gets it rounded to two decimals.
    analogiaTaulukko(6) = luku
    ' luvun pyöristys
    Return Math.Round(luku, 2)
  End Function

  Function calcRPM(ByVal luku As Double, ByVal dataInput As String, ByVal an_rpm As Integer, ByVal analogiaTulot As String) As Double
    Dim ok As Boolean
    If (dataInput Is Nothing OrElse dataInput.Length = 0) Then
      ok = True
    Else
      ok = False
    End If
    If (ok) Then
      luku = 0
      Return luku
    Else
      ' If analogiaTulot has no character at this position, the raw value is returned unchanged;
      ' only otherwise is the character code from dataInput added.
      ok = (Mid(analogiaTulot, an_rpm + 1, 1) = "")
      If (ok) Then
        Return luku + 0
      Else
        Return luku + Asc(Mid(dataInput, an_rpm + 1, 1))
      End If
    End If
  End Function

  Function calcInjTot(ByVal luku As Double) As Double
    ' Example: 1500 becomes 1.5.
    Return Math.Round(luku / 1000, 3)
  End Function

  Function calcAdvTot(ByVal luku As Double) As Double
    ' versio1 is the first two characters times 1000 plus the digits from position 5 on: three of
    ' them when the text is seven characters long, and two otherwise.
    Dim pit As Integer = Len(swVersio)
    Dim versio_out, versio_out4 As Integer
    If (pit = 7) Then
      versio1 = Val(Mid(swVersio, 1, 2)) * 1000 + Val(Mid(swVersio, 5, 3))
    Else
      versio1 = Val(Mid(swVersio, 1, 2)) * 1000 + Val(Mid(swVersio, 5, 2))
    End If
    ' Above 7050, and from 6111 up to 7000, bit 256 of the rounded raw value chooses between two
    ' formulas; from 7001 to 7050 the result is never negated, and up to 6110 it is always
    ' negated.
    If versio1 > 7000 Then
      If versio1 > 7050 Then
        versio_out = (Math.Round(luku) And 256)
        If versio_out = 256 Then
          luku = luku / 256
          ' With bit 256 set, the two subtractions cancel to luku/256*0.2, so raw 2816 gives 11,
          ' then 48.8, then 2.2.
          luku = 51.0 - ((luku) * 0.2)
          luku = 51.0 - luku
        Else
          luku = luku / 256
          luku = 51.0 - ((luku) * 0.2)
          ' Without bit 256, raw 2560 gives 10 after scaling, then 51 - 2 = 49, and -49.0 after
          ' the negation.
          luku = luku * -1.0
        End If
      Else
        luku = luku / 256
        luku = 51.0 - ((luku) * 0.2)
      End If
    Else
      If versio1 > 6110 Then
        versio_out4 = (Math.Round(luku) And 256)
        If versio_out4 = 256 Then
          luku = luku / 256
          luku = 51.0 - ((luku) * 0.2)
          luku = 51.0 - luku
        Else
          luku = luku / 256
          luku = 51.0 - ((luku) * 0.2)
          luku = luku * -1.0
        End If
      Else
        luku = luku / 256
        luku = 51.0 - ((luku) * 0.2)
        luku = luku * -1.0
      End If
    End If
    Return Math.Round(luku, 1)
  End Function

  Function calcIAC_fac(ByVal luku As Double) As Double
    ' Example: 32767 gives 1.0, and four decimals are kept.
    luku = (1 / 32767) * luku   ' eli 65535 -> 2
    Return Math.Round(luku, 4)
  End Function

  Function calcECT_fac(ByVal luku As Double) As Double
    luku = (1 / 32767) * luku   ' eli 65535 -> 2
    Return Math.Round(luku, 4)
  End Function

  Function calcVoltage_fac(ByVal luku As Double) As Double
    Return luku
  End Function

  Function calcGeneral_fac(ByVal luku As Double) As Double
    luku = (1 / 32767) * luku   ' eli 65535 -> 2
    Return Math.Round(luku, 4)
  End Function

  Function calcLambda_fac(ByVal luku As Double) As Double
    luku = (1 / 32767) * luku
    Return Math.Round(luku, 4)
  End Function

  Function calcCounter(ByVal luku As Double) As Double
    Return luku
  End Function

  Function calcPwmTK(ByVal luku As Double) As Double
    ' Example: raw 32768 gives 50.0 after rounding to one decimal.
    luku = (1 / 655.35) * luku  ' eli 65535 -> 100
    Return Math.Round(luku, 1)
  End Function

  Function calcCustom(ByVal luku As Double, ByVal kanava As Integer) As Double
    ' Dividing by 256 brings the raw value down to the 0 to 255 range that the per-channel minimum
    ' and maximum span.
    luku = luku / 256
    ' mittauslukua verrataan ko.analogiakanavan min ja max arvoihin
    Dim laskettu As Double = (((analogChannelMax(kanava) - analogChannelMin(kanava)) / 255) * luku) + analogChannelMin(kanava)
    ' Example: with minimum 0, maximum 100, two decimals and raw 32768, 32768/256 = 128, then
    ' 100/255*128 = 50.196, which rounds to 50.2.
    Dim apu As Double = Math.Round(laskettu, analogChannelDes(kanava))
    Return apu
  End Function

  Function calcPwmAP(ByVal luku As Double) As Double
    luku = (1 / 655.35) * luku  ' eli 65535 -> 100
    Return Math.Round(luku, 1)
  End Function

  Function calcTriggerPulse(ByVal luku As Double) As Double
    Return (luku)
  End Function

  ''' <summary>
  ''' Uses the same character-code rule as calcRPM, with an_dutycycle as the position.
  ''' </summary>
  Function calcDutyCycle(ByVal luku As Double, ByVal dataInput As String, ByVal an_dutycycle As Integer, ByVal analogiaTulot As String) As Double
    Dim ok As Boolean
    If (dataInput Is Nothing OrElse dataInput.Length = 0) Then
      ok = True
    Else
      ok = False
    End If
    If (ok) Then
      luku = 0
      Return luku
    Else
      ok = (Mid(analogiaTulot, an_dutycycle + 1, 1) = "")
      If (ok) Then
        Return luku + 0
      Else
        Return luku + Asc(Mid(dataInput, an_dutycycle + 1, 1))
      End If
    End If
  End Function

  Function calcSwitchPosition(ByVal luku As Double) As Double
    Return (luku)
  End Function

  Function calcNokka1Target(ByVal luku As Double) As Double
    luku = (1 / 655.35) * luku  ' eli 65535 -> 100
    Return Math.Round(luku, 1)
  End Function

  Function calcNokka1Actualized(ByVal luku As Double) As Double
    luku = (1 / 655.35) * luku  ' eli 65535 -> 100
    Return Math.Round(luku, 1)
  End Function

  Function calcEXHTemp(ByVal luku As Double) As Double
    ' Example: raw 6425 gives 100.0.
    luku = (1 / 64.25) * luku
    Return Math.Round(luku, 1)
  End Function

End Module
