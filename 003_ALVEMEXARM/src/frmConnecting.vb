''' <summary>
''' Shown while a Bluetooth link opens.
''' </summary>
Public Class frmConnecting
End Class
