''' <summary>
''' Holds the state of one analog display channel: its name, current measured value, unit, lower and
''' upper limits, a special-feature code and three auxiliary calculation values. The constructor
''' sets all of them at once and takes the column width from frmAnalog. After that, callers change
''' the measured value, limits and auxiliary values through the set functions and read them back
''' through the get functions, which return the stored fields unchanged except for the measured
''' value.
''' </summary>
Public Class AnalogDisplay
  ' Analogiakanava-luokka sisältää analogiakanavan muuttujat
  Private name As String
  Private value As Double
  Private unit As String
  Private valuemin As Double
  Private valuemax As Double
  Private specialfeature As Integer
  Private calcExtra1str As String
  Private calcExtra2int As Integer
  Private calcExtra3str As String
  Const MIN As Integer = 0
  Const MAX As Integer = 65535
  Private colwidth As Integer

  ''' <param name="arvo">Nykyinen mittausarvo</param>
  ''' <param name="yksikko">Yksikkötieto</param>
  ''' <param name="arvomin">Minimiarvo</param>
  ''' <param name="arvomax">Maksimiarvo</param>
  ''' <param name="erikoistoiminto">Suoritetaanko mittausarvon käsittelyn yhteydessä erikoistoimintoja</param>
  Public Sub New(ByVal nimi As String, _
                 Optional ByVal arvo As Double = 0, _
                 Optional ByVal yksikko As String = "", _
                 Optional ByVal arvomin As Double = 0, _
                 Optional ByVal arvomax As Double = 0, _
                 Optional ByVal erikoistoiminto As Integer = 0)

    ' The column width is read once and stored, so a later change on frmAnalog does not reach an
    ' instance that already exists.
    colwidth = frmAnalog.getColWidth()
    name = nimi
    value = arvo
    unit = yksikko
    valuemin = arvomin
    valuemax = arvomax
    specialfeature = erikoistoiminto
    ' The three auxiliary values start empty or zero whatever the other arguments are.
    calcExtra1str = ""
    calcExtra2int = 0
    calcExtra3str = ""
  End Sub

#Region "Set-funktiot"
  ''' <summary>
  ''' Each setter is a Function with no declared type that returns Nothing, so callers can ignore
  ''' its result; it only overwrites its one field.
  ''' </summary>
  Public Function setMeasureValue(ByVal arvo As Double)
    value = arvo
    Return Nothing
  End Function
  Public Function setMin(ByVal minimi As Double)
    valuemin = minimi
    Return Nothing
  End Function
  Public Function setMax(ByVal maksimi As Double)
    valuemax = maksimi
    Return Nothing
  End Function
  Public Function setExtra1str(ByVal apumuuttuja1 As String)
    calcExtra1str = apumuuttuja1
    Return Nothing
  End Function
  Public Function setExtra2int(ByVal apumuuttuja2 As Integer)
    calcExtra2int = apumuuttuja2
    Return Nothing
  End Function
  Public Function setExtra3str(ByVal apumuuttuja3 As Boolean)
    calcExtra3str = apumuuttuja3
    Return Nothing
  End Function
#End Region

#Region "Get-funktiot"
  Public Function getName() As String
    Return name
  End Function
  ''' <summary>
  ''' Int floors the stored Double before it is returned as an Integer, so 12.9 gives 12 and -3.2
  ''' gives -4.
  ''' </summary>
  Public Function getMeasureValue() As Integer
    Return Int(value)
  End Function
  Public Function getUnit() As String
    Return unit
  End Function
  Public Function getValueMin() As Double
    Return valuemin
  End Function
  Public Function getValueMax() As Double
    Return valuemax
  End Function
  Public Function getExtra1str() As String
    Return calcExtra1str
  End Function
  Public Function getExtra2int() As Integer
    Return calcExtra2int
  End Function
  Public Function getExtra3str() As String
    Return calcExtra3str
  End Function
#End Region

End Class
