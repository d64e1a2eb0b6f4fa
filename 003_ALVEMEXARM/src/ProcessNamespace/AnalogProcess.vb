' Loads a channel configuration XML from the application folder into a DataSet kept in the
' instance. It then provides the names, units, minimum, maximum and decimal counts of five
' channels, read from the first row of the "channels" table. LoadAnalogXml must run on the same
' instance before the other functions, which read only from that DataSet. Each function reports a
' failure by setting analogPreferences.analogFileLoaded to False. Each lookup returns a 21-slot
' array in which only indexes 0 to 4 are filled.
Imports System.IO

Namespace ProcessNamespace
Public Class AnalogProcess

  ' XML-tiedoston käsittely analoggin yhteydessä
  Dim ds As New DataSet
  Dim analogTiedosto As String = "analog.xml"

  ' --- XML-tiedoston lataus ---
  Public Sub LoadAnalogXml()
    Dim fs As FileStream = Nothing

    Try
      ' FileMode.Open throws when the file is missing, and the Catch turns that into a False flag
      ' instead of an error.
      fs = New FileStream(Application.StartupPath & "\" & analogTiedosto, FileMode.Open)
      ds.ReadXml(fs)
      fs.Close()
      analogPreferences.analogFileLoaded = True
    Catch
      ' The stream is closed here only if it was opened, because ReadXml can throw after the open
      ' has succeeded.
      If fs IsNot Nothing Then fs.Close()
      analogPreferences.analogFileLoaded = False
    End Try
  End Sub

  ' -- Analogiakanavien nimet --
  Function channelNames()
    Dim names(20) As String
    Try
      ' A missing table, row or column throws here; slots filled before the failure keep their
      ' values and the rest stay Nothing.
      names(0) = ds.Tables("channels").Rows(0).Item("chan1_name")
      names(1) = ds.Tables("channels").Rows(0).Item("chan2_name")
      names(2) = ds.Tables("channels").Rows(0).Item("chan3_name")
      names(3) = ds.Tables("channels").Rows(0).Item("chan4_name")
      names(4) = ds.Tables("channels").Rows(0).Item("chan5_name")
    Catch ex As Exception
      analogPreferences.analogFileLoaded = False
    End Try
    Return names
  End Function

  ' -- Analogiakanavien yksiköt --
  Function channelUnits()
    Dim units(20) As String
    Try
      units(0) = ds.Tables("channels").Rows(0).Item("chan1_unit")
      units(1) = ds.Tables("channels").Rows(0).Item("chan2_unit")
      units(2) = ds.Tables("channels").Rows(0).Item("chan3_unit")
      units(3) = ds.Tables("channels").Rows(0).Item("chan4_unit")
      units(4) = ds.Tables("channels").Rows(0).Item("chan5_unit")
    Catch ex As Exception
      analogPreferences.analogFileLoaded = False
    End Try
    Return units
  End Function

  ' -- Analogiakanavien minimiarvo --
  Function channelMin()
    Dim minimit(20) As Double
    Try
      ' Val takes the leading numeric part of the field's text, so a non-numeric entry becomes 0
      ' instead of raising an error.
      minimit(0) = Val(ds.Tables("channels").Rows(0).Item("chan1_min"))
      minimit(1) = Val(ds.Tables("channels").Rows(0).Item("chan2_min"))
      minimit(2) = Val(ds.Tables("channels").Rows(0).Item("chan3_min"))
      minimit(3) = Val(ds.Tables("channels").Rows(0).Item("chan4_min"))
      minimit(4) = Val(ds.Tables("channels").Rows(0).Item("chan5_min"))
    Catch ex As Exception
      analogPreferences.analogFileLoaded = False
    End Try
    Return minimit
  End Function

  ' -- Analogiakanavien maksimiarvo --
  Function channelMax()
    Dim maksimit(20) As Double
    Try
      maksimit(0) = Val(ds.Tables("channels").Rows(0).Item("chan1_max"))
      maksimit(1) = Val(ds.Tables("channels").Rows(0).Item("chan2_max"))
      maksimit(2) = Val(ds.Tables("channels").Rows(0).Item("chan3_max"))
      maksimit(3) = Val(ds.Tables("channels").Rows(0).Item("chan4_max"))
      maksimit(4) = Val(ds.Tables("channels").Rows(0).Item("chan5_max"))
    Catch ex As Exception
      analogPreferences.analogFileLoaded = False
    End Try
    Return maksimit
  End Function

  ' -- Analogiakanavien desimaalien määrä --
  Function channelDes()
    Dim desimaalit(20) As Integer
    Try
      ' Val returns a Double, which is rounded to a whole number when it is stored in the Integer
      ' array.
      desimaalit(0) = Val(ds.Tables("channels").Rows(0).Item("chan1_des"))
      desimaalit(1) = Val(ds.Tables("channels").Rows(0).Item("chan2_des"))
      desimaalit(2) = Val(ds.Tables("channels").Rows(0).Item("chan3_des"))
      desimaalit(3) = Val(ds.Tables("channels").Rows(0).Item("chan4_des"))
      desimaalit(4) = Val(ds.Tables("channels").Rows(0).Item("chan5_des"))
    Catch ex As Exception
      analogPreferences.analogFileLoaded = False
    End Try
    Return desimaalit
  End Function


End Class
End Namespace
