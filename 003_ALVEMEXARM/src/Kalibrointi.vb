''' <summary>
''' The ECU firmware version read at connect: the two version bytes and their value as a number.
''' </summary>
Public Class Kalibrointi
    Public EcuVersioByte1 As Integer
    Public EcuVersioByte2 As Integer
    Public EcuVersioDouble As Double
End Class
