''' <summary>
''' Public fields for the whole project; start sets neu and geladen before it navigates.
''' </summary>
Module variablen
    Public fehler, ausgabe As String
    Public neu, geladen, aendern As Boolean
End Module
