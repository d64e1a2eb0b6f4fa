' Saves the chosen COM port name and a bluetooth setting under one machine-wide registry key,
' showing the error text and returning False if either write fails.
Imports Microsoft.Win32

Module asetus

  Public Function tallennaComPortti(ByVal comPortti As String, ByVal bluetooth2 As Integer) As Boolean
    Dim ok As Boolean
    Try
      ok = True
      Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\communication", "comPort", comPortti)
      ' Str puts a leading space before non-negative numbers, so 1 is stored as " 1".
      Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ALVEMEX.32b\communication", "bluetooth", Str(bluetooth2))
    Catch
      MsgBox(ErrorToString())
      ok = False
    End Try
    Return ok
  End Function

End Module
