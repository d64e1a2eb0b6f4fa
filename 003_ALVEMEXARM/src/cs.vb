''' <summary>
''' Yhteiset tiedot: the state that the forms share (memory image, serial link, transfer pointers,
''' ECU identity, checksums) and the checksum and memory-string helpers.
''' </summary>
Module cs
    ' muistikuva (ECU address A is image address 1000 + A)
    Public muistiStream As IO.MemoryStream
    Public installDir As String
    Public tiedostoAvattu As Boolean
    Public tiedostonnimiLyhyt As String
    Public tiedostonNimiMap As String
    Public kieliValinta As String = "0"

    ' sarjaportti
    Public sarjaPortti As String = "1"
    Public bluetooth As Integer
    Public tilaOnline As Boolean
    Public tilaOnline_valinta As Boolean

    ' ECU:n tunnistus
    Public MyCal As New Kalibrointi
    Public swVersio As String = ""
    Public hwVersio As String = ""
    Public versio1 As Integer
    Public sarjanumero As Long
    Public valmistusPaiva As Object
    Public valmistusKK As Object
    Public valmistusVuosi As Object
    Public KeruuModedefault As Boolean = True

    ' tiedonsiirto
    Public tiedonsiirtoValinta As Integer
    Public tiedonsiirto_online_lahetys As Boolean
    Public lahetysCircularBuffer(255) As String
    Public lahetysKirjoitusOsoitin As Integer
    Public lahetysLukuOsoitin As Integer
    Public lahetysPakettienKoko As Integer
    Public lahetysPakettienMaara As Integer
    Public lahetysTaulukko As String
    Public lahetysX As Integer
    Public lukuPakettienKoko As Integer
    Public lukuPakettienMaara As Integer
    Public nykyinenSiirtoOsoitin As Integer
    Public csOsoitin As Integer
    Public csTaulukko(1023) As Integer
    Public tiedonkeruuOsoite As Integer
    Public keruuluku_tapa As Boolean
    Public uudelleenLahetys As Boolean
    Public poltaFlash As Boolean
    Public valinta_an1 As Integer

    ' tarkistussummat
    Public checksum16stream As Integer
    Public ecuSramCS16 As Integer
    Public file_cs As Integer
    Public flashCS As Boolean
    Public flashCStext As String
    Public sramCStext As String

    ' analogianäyttö
    Public analogiaOK As Boolean
    Public analogiaTavuina() As Byte
    Public analogiaTaulukko(27) As Double

    ' lomakkeet ja kartat
    Public lomakeTaulukko(3) As Boolean
    Public closeAllMaps As Boolean
    Public tallennaKartat As Boolean
    Public paivitaKartat As Boolean
    Public paaikkunanKoko As Integer
    Public kartanMerkkausTaulukko(40, 1000) As Boolean
    Public tiedonkeruuMerkkausTaulukko(26, 26) As Boolean
    Public tiedonkeruuMerkkausTaulukko_Lambda(26, 26) As Double

    ''' <summary>
    ''' Appends one byte equal to the XOR of all characters, so the XOR of the returned string is 0.
    ''' </summary>
    Public Function laskePakettiinCS(ByVal paketti As String) As String
        Dim summa As Integer = 0
        For Hcs = 1 To Len(paketti)
            summa = summa Xor Asc(Mid(paketti, Hcs, 1))
        Next
        Return paketti & Chr(summa)
    End Function

    ''' <summary>
    ''' XOR of all characters with the seed 1: the value the ECU sends back for a packet.
    ''' </summary>
    Public Function laskeCS(ByVal paketti As String) As Integer
        Dim summa As Integer = 1
        For Hcs = 1 To Len(paketti)
            summa = summa Xor Asc(Mid(paketti, Hcs, 1))
        Next
        Return summa
    End Function

    ''' <summary>
    ''' The image bytes from alkuOsoite to loppuOsoite (1-based, both included) as characters.
    ''' </summary>
    Public Function readStringFromStream(ByVal alkuOsoite As Integer, ByVal loppuOsoite As Integer) As String
        Dim teksti As String = ""
        For osoite = alkuOsoite To loppuOsoite
            teksti = teksti & Chr(Math.Max(0, readInt8MemoryStream(osoite)))
        Next
        Return teksti
    End Function

    ''' <summary>
    ''' Writes the text's characters from alkuOsoite on, at most up to loppuOsoite.
    ''' </summary>
    Public Sub saveTextToStream(ByVal alkuOsoite As Integer, ByVal loppuOsoite As Integer, ByVal teksti As String)
        For osoite = alkuOsoite To loppuOsoite
            If osoite - alkuOsoite >= Len(teksti) Then Exit For
            saveInt8MemoryStream(osoite, Asc(Mid(teksti, osoite - alkuOsoite + 1, 1)))
        Next
    End Sub

    ''' <summary>
    ''' Writes the box's text into the field alkuOsoite..loppuOsoite, cut to the field and padded with spaces.
    ''' </summary>
    Public Sub saveStringToStream(ByVal alkuOsoite As Integer, ByVal loppuOsoite As Integer, ByVal laatikko As TextBox)
        saveTextToStream(alkuOsoite, loppuOsoite, Left(laatikko.Text & Space(loppuOsoite - alkuOsoite + 1), loppuOsoite - alkuOsoite + 1))
    End Sub

    ''' <summary>
    ''' A custom datalog channel setting selects one of the four user-defined channels (1 to 4), whose
    ''' 16-byte records start at 13646 + 16 * (n - 1): the name is its first 8 bytes.
    ''' </summary>
    Public Function haeCustomKanavanNimi(ByVal valinta As Integer) As String
        If valinta < 1 Or valinta > 4 Then Return Trim(Str(valinta))
        Return Trim(readStringFromStream(13646 + 16 * (valinta - 1), 13653 + 16 * (valinta - 1)).Replace(vbNullChar, ""))
    End Function

    ''' <summary>
    ''' The frmTkeruu.haeSelite conversion for the channel the setting at osoite selects: 1001 to 1004
    ''' for the user-defined channels, else 0 (the raw value).
    ''' </summary>
    Public Function haeCustomKanavanLaskenta(ByVal osoite As Integer) As Integer
        Dim valinta As Integer = readInt16MemoryStream(osoite)
        If valinta < 1 Or valinta > 4 Then Return 0
        Return 1000 + valinta
    End Function
    ''' <summary>
    ''' Online, queues words for the ECU address as frmAnalog's tallennaKommentit queues its block: the
    ''' reply checksum, the word count, then "a" and the packet with its checksum. Timer10 sends it.
    ''' </summary>
    Public Sub lisaaLahetysjonoon(ByVal ecuOsoite As Integer, ByVal sanat As String)
        If tilaOnline = False Then Exit Sub
        If lahetysCircularBuffer(lahetysKirjoitusOsoitin) <> "" Then Exit Sub
        Dim maara As String = Chr(Len(sanat) \ 2)
        lahetysCircularBuffer(lahetysKirjoitusOsoitin) = Chr(laskeCS(sanat)) + maara + "a" + laskePakettiinCS(maara + int16string.int16toString(ecuOsoite) + sanat)
        lahetysKirjoitusOsoitin = (lahetysKirjoitusOsoitin + 1) Mod 256
    End Sub
End Module
