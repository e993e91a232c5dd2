' Loads the commission number, number and label of every order header once, at construction, and
' offers the cached rows in two sort orders. Each property builds a new sorted list from the same
' DataTable.
Imports Quatero.Basis.Datenbank.SqlConnect

Public Class clsAlleBestellvorgaenge
    Private objDT As DataTable
    Public ReadOnly Property OrderByKommission As System.Collections.IList
        Get
            Return (From s In objDT Order By s("KommissionsNr").ToString Ascending Select s).ToList
        End Get
    End Property
    Public ReadOnly Property OrderByNummer As System.Collections.IList
        Get
            Return (From s In objDT Order By s("Nummer") Ascending Select s).ToList
        End Get
    End Property
    Public Sub New()
        objDT = OpenDataset("SELECT BestellKopf.KommissionsNr, BestellKopf.Nummer, BestellKopf.Bezeichnung " _
            & "FROM BestellKopf ORDER BY BestellKopf.Nummer").Tables(0)
    End Sub
End Class
