''' <summary>
''' Holds two pairs of string properties, ChecklisteBezeichnung/ChecklisteHTMLTab and their
''' Individuell counterparts, each starting as an empty string rather than Nothing.
''' </summary>
Public Class clsRegieSpezialDruckvariablen

    Public Property ChecklisteBezeichnung As String = ""
    Public Property ChecklisteHTMLTab As String = ""

    Public Property ChecklisteIndividuellBezeichnung As String = ""
    Public Property ChecklisteIndividuellHTMLTab As String = ""

End Class
