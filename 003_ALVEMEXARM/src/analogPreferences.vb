''' <summary>
''' Holds one program-wide public Boolean flag, which starts as False.
''' </summary>
Module analogPreferences
    Public analogFileLoaded As Boolean = False
End Module
