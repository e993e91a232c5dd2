Namespace Global.Belletra.Basis
    ''' <summary>
    ''' The register's calls to the branches' central voucher database. Here the program's own
    ''' database is that database (table Kasse_Gutschriften, see GutscheinOnline.vb): the register
    ''' writes its vouchers there itself, so loading copies nothing and the central writes have
    ''' nothing left to do; each reports success.
    ''' </summary>
    Partial Public Class GutscheinOnline
        ''' <summary>Which vouchers a list loads: all, only settled ones, or only open ones.</summary>
        Public Enum GutscheinErledigtEnum
            Alle = 0
            Both = 0
            OnlyDone = 1
            Ja = 1
            OnlyNotDone = 2
            Nein = 2
        End Enum

        Public Shared Sub loadGutschriften(Optional Erledigt As GutscheinErledigtEnum = GutscheinErledigtEnum.OnlyNotDone, Optional Anzahl As Integer = 0,
                                           Optional Suchtext As String = "", Optional Sortierung As String = "", Optional VonDatum As Date = Nothing,
                                           Optional BisDatum As Date = Nothing, Optional AdrNummer As Integer = 0)
        End Sub

        Public Shared Sub loadGutschriftNr(GutschriftNr As Long, FilialNr As String, Sperren As Boolean)
        End Sub

        Public Shared Function Update(FilialNr As Integer, GutschriftNr As Long, Betrag As Double, Erledigt As Boolean, Storno As Boolean,
                                      Bemerkung As String, Sperren As Boolean) As Boolean
            Return True
        End Function

        Public Shared Function Anlegen(KassenNr As Integer, GutschriftNr As Long, BelegNr As Integer, Bemerkung As String, AdrGruppe As Integer,
                                       AdrNummer As Integer, AdrSuchName As String, AdrStrasse As String, AdrPLZ As String, AdrOrt As String,
                                       Betrag As Double, Mwst As Short) As Boolean
            Return True
        End Function

        Public Shared Sub KundeZuordnen(GutschriftNr As Long, AdrGruppe As Integer, AdrNummer As Integer)
        End Sub
    End Class
End Namespace
