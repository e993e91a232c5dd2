''' <summary>
''' The Buchbutler wholesaler as a catalogue source. Its service (an outside server) is not part of
''' this program and no interface to it is known here: the source never opens, so it is never
''' handed out as active and no article is read from it.
''' </summary>
Public Class clsBuchButlerAPI
    Inherits clsBaseLiBraSArtikelImport

    Public Function getArtikelViaResult(ISBN As String, LetztImportierteEintragen As Boolean, MitBild As Boolean) As clsBaseLiBraSArtikel
        Return Nothing
    End Function

    Public Overrides Function OpenDatabase() As Boolean
        Return False
    End Function

    Public Overrides Sub CloseDatabase()
    End Sub

    Public Overrides Function StartISBNSearch(ISBN As String) As Boolean
        Return False
    End Function

    Public Overrides Function EndISBNSearch(ISBN As String) As Boolean
        Return True
    End Function

    Public Overrides Function getVerlagsname(ISBN As String, ByRef Verlagsname As String) As String
        Return ""
    End Function

    Friend Overrides Sub GetVerlagsdaten(objAdr As clsBaseLiBraSAdresse)
    End Sub
End Class
