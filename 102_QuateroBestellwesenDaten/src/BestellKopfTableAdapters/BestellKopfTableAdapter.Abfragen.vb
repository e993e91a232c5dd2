' Read queries on BestellKopf. Heads made for a project or a small order are found by BestellInfo,
' which is "AB " or "RG " followed by the number, the same form KopfAnlegen writes. The last
' number of a range comes from MAX over the numbers with a given prefix. The search and print
' lists call stored procedures through Prozedur, passing parallel arrays of names and values.
' Those arrays are matched by position, so they must keep the same length and order.
Imports System.Data.SqlClient

Namespace BestellKopfTableAdapters

    ''' <summary>
    ''' The queries of the order heads that the callers use: by number and by the order they were
    ''' made for (BestellInfo "AB &lt;project&gt;", "RG &lt;small order&gt;"), the last number of a
    ''' number range, and the search and print lists, which are the database's procedures of the
    ''' same names.
    ''' </summary>
    Partial Public Class BestellKopfTableAdapter
        Private Const cSelect As String = "SELECT * FROM BestellKopf"

        Public Function GetDataBy_Nummer(ByVal Nummer As String) As BestellKopf.BestellKopfDataTable
            Return Lesen(cSelect & " WHERE Nummer = @p0", Nummer)
        End Function

        Public Function GetDataBy_BestellInfo(ByVal BestellInfo As String) As BestellKopf.BestellKopfDataTable
            Return Lesen(cSelect & " WHERE BestellInfo = @p0 ORDER BY Nummer", BestellInfo)
        End Function

        ''' <summary>
        ''' For project "P100" this reads the heads whose BestellInfo is "AB P100", sorted by
        ''' number.
        ''' </summary>
        Public Function GetData_By_BestellINFO_Projekt(ByVal Nummer As String) As BestellKopf.BestellKopfDataTable
            Return GetDataBy_BestellInfo("AB " & Nummer)
        End Function

        Public Function GetData_By_BestellInfo_Regie(ByVal Nummer As String) As BestellKopf.BestellKopfDataTable
            Return GetDataBy_BestellInfo("RG " & Nummer)
        End Function

        ''' <summary>
        ''' Gives one row, the head that sorts last by Nummer, or an empty table when there are no
        ''' heads. GetErsteBestellung does the same from the other end.
        ''' </summary>
        Public Function GetLetzteBestellung() As BestellKopf.BestellKopfDataTable
            Return Lesen("SELECT TOP 1 * FROM BestellKopf ORDER BY Nummer DESC")
        End Function

        Public Function GetErsteBestellung() As BestellKopf.BestellKopfDataTable
            Return Lesen("SELECT TOP 1 * FROM BestellKopf ORDER BY Nummer")
        End Function

        ''' <summary>
        ''' COUNT(*) always returns one row, so the result is a number, 0 when no head has that
        ''' number.
        ''' </summary>
        Public Function IsBestellungVorhanden(ByVal Nummer As String) As Integer?
            Return CInt(Wert("SELECT COUNT(*) FROM BestellKopf WHERE Nummer = @p0", Nummer))
        End Function

        ''' <summary>The highest number that begins with the prefix (and, if given, of the orders made for Info), Nothing for none.</summary>
        Private Function LetzteNummer(ByVal Prefix As String, Optional ByVal Info As String = Nothing) As String
            ' The prefix gets a trailing "%", so "Frei_" matches every number that starts with it.
            ' With Info left as Nothing, @p1 is bound as DBNull and "@p1 IS NULL" lets every head
            ' through, so only the prefix filters.
            Dim r = Wert("SELECT MAX(Nummer) FROM BestellKopf WHERE Nummer LIKE @p0 AND (@p1 IS NULL OR BestellInfo = @p1)", Prefix & "%", Info)
            ' MAX over no matching rows is NULL, which Wert passes on as DBNull and this turns
            ' into Nothing.
            Return If(IsDBNull(r), Nothing, CStr(r))
        End Function

        Public Function LetzteNummer_Lager() As String
            Return LetzteNummer("Lager_")
        End Function

        Public Function LetzteNummer_Frei() As String
            Return LetzteNummer("Frei_")
        End Function

        Public Function LetzteNummer_Projekt(ByVal Nummer As String) As String
            ' For project "P100" the pattern is "P100%", and only heads whose BestellInfo is "AB
            ' P100" count.
            Return LetzteNummer(Nummer, "AB " & Nummer)
        End Function

        Public Function LetzteNummer_Regie(ByVal Nummer As String) As String
            Return LetzteNummer(Nummer, "RG " & Nummer)
        End Function

        ''' <summary>The commission number of the latest order made for the project or small order.</summary>
        Public Function Get_KommissionsNummer_FromProjekt(ByVal ProjektNummer As String) As String
            ' Of the heads made for the project, takes the one with the highest number.
            Return CStr(Wert("SELECT TOP 1 KommissionsNr FROM BestellKopf WHERE BestellInfo = @p0 ORDER BY Nummer DESC", "AB " & ProjektNummer))
        End Function

        Public Function Get_KommissionsNummer_FromRegie(ByVal RegieNummer As String) As String
            Return CStr(Wert("SELECT TOP 1 KommissionsNr FROM BestellKopf WHERE BestellInfo = @p0 ORDER BY Nummer DESC", "RG " & RegieNummer))
        End Function

        Public Function GetBestellungen_Fuer_Suche(ByVal Nummer As String, ByVal BestellStatus As Integer, ByVal Art As Integer, ByVal VonDatum As Date, ByVal BisDatum As Date, ByVal SuchBegriff As String, ByVal Von_Lieferant_HKZ As String, ByVal Artikel_HKZ As String, ByVal Artikel_Bestellnr As String, ByVal MitDatum As Boolean) As BestellKopf.BestellKopfDataTable
            Dim dt As New BestellKopf.BestellKopfDataTable
            ' Each value goes to the name at the same index, so the two arrays must keep the same
            ' order.
            Prozedur(dt, "Get_Bestellungen_Fuer_Suche", {"@Nummer", "@BestellStatus", "@Art", "@VonDatum", "@BisDatum", "@SuchBegriff", "@Von_Lieferant_HKZ", "@Artikel_HKZ", "@Artikel_Bestellnr", "@MitDatum"},
                     {Nummer, BestellStatus, Art, VonDatum, BisDatum, SuchBegriff, Von_Lieferant_HKZ, Artikel_HKZ, Artikel_Bestellnr, MitDatum})
            Return dt
        End Function

        ''' <summary>
        ''' These are the nine parameters every print list shares. Each print method appends its own
        ''' names at the end, and its value array follows that same order.
        ''' </summary>
        Private Shared ReadOnly DruckParameter As String() = {"@Von_Nummer", "@Bis_Nummer", "@BestellStatus", "@Art", "@Von_Lieferant_HKZ", "@Bis_Lieferant_HKZ", "@MitDatum", "@VonDatum", "@BisDatum"}

        Public Function GetBestellungen_Fuer_DruckenVorschau(ByVal Von_Nummer As String, ByVal Bis_Nummer As String, ByVal BestellStatus As Integer, ByVal Art As Integer, ByVal Von_Lieferant_HKZ As String, ByVal Bis_Lieferant_HKZ As String, ByVal MitDatum As Boolean, ByVal VonDatum As Date, ByVal BisDatum As Date, ByVal MitEk As Boolean) As DataTable
            ' The result is filled into a fresh BestellKopf typed table but returned as a plain
            ' DataTable. Fill adds any columns the procedure returns beyond the typed schema.
            Return Prozedur(New BestellKopf.BestellKopfDataTable, "Get_Bestellungen_Fuer_DruckenVorschau", DruckParameter.Concat({"@MitEk"}).ToArray,
                            {Von_Nummer, Bis_Nummer, BestellStatus, Art, Von_Lieferant_HKZ, Bis_Lieferant_HKZ, MitDatum, VonDatum, BisDatum, MitEk})
        End Function

        Public Function Get_Bestellungen_Fuer_DruckenVorschau_FinanzPlanung(ByVal Von_Nummer As String, ByVal Bis_Nummer As String, ByVal BestellStatus As Integer, ByVal Art As Integer, ByVal Von_Lieferant_HKZ As String, ByVal Bis_Lieferant_HKZ As String, ByVal MitDatum As Boolean, ByVal VonDatum As Date, ByVal BisDatum As Date, ByVal MitEk As Boolean) As DataTable
            Return Prozedur(New BestellKopf.BestellKopfDataTable, "Get_Bestellungen_Fuer_DruckenVorschau_FinanzPlanung", DruckParameter.Concat({"@MitEk"}).ToArray,
                            {Von_Nummer, Bis_Nummer, BestellStatus, Art, Von_Lieferant_HKZ, Bis_Lieferant_HKZ, MitDatum, VonDatum, BisDatum, MitEk})
        End Function

        Public Function Get_Bestellungen_Fuer_DruckenVorschau_Überwachung(ByVal Von_Nummer As String, ByVal Bis_Nummer As String, ByVal BestellStatus As Integer, ByVal Art As Integer, ByVal Von_Lieferant_HKZ As String, ByVal Bis_Lieferant_HKZ As String, ByVal MitDatum As Boolean, ByVal VonDatum As Date, ByVal BisDatum As Date, ByVal NurAbrufAuftrag As Boolean, ByVal AnzahlTageVorTermin As Integer, ByVal MitEk As Boolean) As DataTable
            ' Here NurAbrufAuftrag and AnzahlTageVorTermin come before MitEk, the same order as
            ' the values below.
            Return Prozedur(New BestellKopf.BestellKopfDataTable, "Get_Bestellungen_Fuer_DruckenVorschau_Überwachung", DruckParameter.Concat({"@NurAbrufAuftrag", "@AnzahlTageVorTermin", "@MitEk"}).ToArray,
                            {Von_Nummer, Bis_Nummer, BestellStatus, Art, Von_Lieferant_HKZ, Bis_Lieferant_HKZ, MitDatum, VonDatum, BisDatum, NurAbrufAuftrag, AnzahlTageVorTermin, MitEk})
        End Function

    End Class

End Namespace
