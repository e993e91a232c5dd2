''' <summary>
''' Controls and layout come from the designer partial; this part adds nothing.
''' </summary>
Public Class AdrUnterGruppeAuswahl

End Class
