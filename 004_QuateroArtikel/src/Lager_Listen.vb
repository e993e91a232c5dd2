Imports System.Data.SqlClient
Imports Quatero.Artikel.Daten

''' <summary>
''' The data of the stock lists (Lager_Auswertung): here the goods receipts of the stock articles,
''' per receipt or summed per article, narrowed by the article/stock condition WhereEingrenzung and
''' the movement condition handed to GetDruckDt_Wareneingang.
''' </summary>
Public Class Lager_Listen

    ''' <summary>The orders the list can be sorted in; the combo offers them by name, from 1 on.</summary>
    Public Enum DruckSortierung
        BestellNr = 1
        HKZ = 2
        ArtikelNummer = 3
        Matchcode = 4
        Lagerfach = 5
        EingangsDatum = 6
    End Enum

    ''' <summary>The print engine's form type of the stock lists; its templates are the lists (Vorlagen).</summary>
    Public Const FormularTyp As Integer = 5390

    Public Enum Vorlagen
        Bestandsliste = 1
        Wareneingang = 2
        Inventurliste = 3
    End Enum

    ''' <summary>
    ''' Brings the form type of the stock lists and the template of the list Vorlage, with the
    ''' variables of Kopf and the fields of Detail, into the database.
    ''' </summary>
    Public Shared Sub FormulartypAnlegen(ByVal Vorlage As Vorlagen, ByVal Kopf As DataSet, ByVal Detail As DataSet)
        Call New quatero.Druckengine.clsCreateFormulartyp().CreateFormularTyp(Artikel_SqlConnector.SqlConnector.GetSqlCon, FormularTyp, Vorlage, 2, "$Daten$FORMULAR\Lager_" & Vorlage.ToString & ".lst",
                                                                            "Lager.Listen", "Lagerlisten", Vorlage.ToString, Kopf, Detail)
    End Sub

    Public Property WhereEingrenzung As String = "1=1"
    ''' <summary>1 article EK, 2 cheapest EK, 3 written-down EK (grpEkWahl).</summary>
    Public Property EkArt As Integer = 1
    ''' <summary>Only receipts up to this date (01.01.1990 = no limit).</summary>
    Public Property BestandzuDatum As Date = #1/1/1990#
    Public Property NurLagerArtikel As Boolean
    Public Property ListenArt As Integer
    Public Property Sortierung As DruckSortierung = DruckSortierung.BestellNr
    Public Property Absteigend As Boolean
    ''' <summary>The values of the parameters that the two conditions name.</summary>
    Public Property Parameter As New Dictionary(Of String, Object)

    Private Shared ReadOnly SortierFelder As String() = {"", "Artikel.BestellNr", "Artikel.HKZ", "Artikel.ArtikelNummer", "Artikel.MatchCode", "LagerKopf.[Lagerfach Nr]", "b.Eingangsdatum"}

    ''' <summary>
    ''' The goods receipts (Zugang &gt; 0) with their article, store and price; OhneDetails sums them
    ''' per article (and commission when NachKommission), Absteigend sorts descending.
    ''' </summary>
    Public Function GetDruckDt_Wareneingang(ByVal BewegungsEingrenzung As String, ByVal Reihenfolge As DruckSortierung, ByVal Absteigend As Boolean,
                                            ByVal OhneDetails As Boolean, ByVal NachKommission As Boolean) As DataTable
        Dim Ek As String = Choose(Math.Max(1, Math.Min(3, EkArt)), "b.EK_PREIS", "ISNULL(Artikel.EK, b.EK_PREIS)", "ISNULL(LagerKopf.AbgewertetAuf, b.EK_PREIS)")
        Dim Gruppe As String = If(NachKommission, "ISNULL(b.Kommission, '')", "''")
        Dim Wo As String = "WHERE b.Zugang > 0 AND (" & If(String.IsNullOrEmpty(WhereEingrenzung), "1=1", WhereEingrenzung) & ") AND (" &
                           If(String.IsNullOrEmpty(BewegungsEingrenzung), "1=1", BewegungsEingrenzung) & ")" &
                           If(BestandzuDatum > #1/1/1990#, " AND b.Eingangsdatum <= @BisDatum", "")
        Dim Von As String = " FROM LagerBewegungsDaten b INNER JOIN LagerKopf ON LagerKopf.LagerArtikelIdent = b.LagerArtikelIdent " &
                            "INNER JOIN Artikel ON Artikel.HKZ = LagerKopf.HKZ AND Artikel.BestellNr = LagerKopf.BestellNr " &
                            "LEFT JOIN Lager ON Lager.Nummer = LagerKopf.Lagernummer "
        Dim Feld As String = SortierFelder(Math.Max(1, Math.Min(SortierFelder.Length - 1, CInt(Reihenfolge))))
        Dim Sql As String
        If OhneDetails Then
            If Feld = "b.Eingangsdatum" Then Feld = "MAX(b.Eingangsdatum)"
            Sql = "SELECT MAX(Lager.Bezeichnung) AS [Lager.Bezeichnung], Artikel.HKZ, Artikel.BestellNr, MAX(" & Ek & ") AS EK_Preis, " &
                  "MAX(LagerKopf.Lagerbestand) AS LagerBestand, MAX(Artikel.Text1) AS Text1, MAX(Artikel.Text2) AS Text2, MAX(Artikel.Text3) AS Text3, " &
                  "MAX(LagerKopf.[Lagerfach Nr]) AS Lagerfach_Nr, MAX(Artikel.ArtikelNummer) AS ArtikelNummer, MAX(Artikel.MatchCode) AS Matchcode, " &
                  "MAX(b.Eingangsdatum) AS Eingangsdatum, SUM(b.Zugang) AS GesamtZugang, SUM(ISNULL(b.Abgang, 0)) AS GesamtAbgang, " &
                  Gruppe & " AS Kommission" & Von & Wo & " GROUP BY Artikel.HKZ, Artikel.BestellNr, LagerKopf.[Lagerfach Nr], Artikel.ArtikelNummer, Artikel.MatchCode, " & Gruppe
        Else
            Sql = "SELECT Lager.Bezeichnung AS [Lager.Bezeichnung], Artikel.HKZ, Artikel.BestellNr, " & Ek & " AS EK_Preis, LagerKopf.Lagerbestand AS LagerBestand, " &
                  "Artikel.Text1, Artikel.Text2, Artikel.Text3, LagerKopf.[Lagerfach Nr] AS Lagerfach_Nr, Artikel.ArtikelNummer, Artikel.MatchCode AS Matchcode, " &
                  "b.Eingangsdatum, b.Zugang, b.Abgang, b.Kommission, b.Retoure, b.Retoure_Kosten" & Von & Wo
        End If
        Sql &= " ORDER BY " & Feld & If(Absteigend, " DESC", "")
        Using cmd As New SqlCommand(Sql)
            cmd.Parameters.AddWithValue("@BisDatum", BestandzuDatum)
            For Each Wert In Parameter
                cmd.Parameters.AddWithValue(Wert.Key, Wert.Value)
            Next
            cmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
            Return Artikel_SqlConnector.SqlConnector.GetData(cmd)
        End Using
    End Function

    ''' <summary>
    ''' The stock of the articles in WhereEingrenzung (columns as the Excel export names them), EK by EkArt:
    ''' 1 the article's, 2 the cheapest receipt, 3 the devalued one; Inventur lists the counted stock too.
    ''' </summary>
    Public Function GetDruckDt_Bestand(Optional ByVal Inventur As Boolean = False) As DataTable
        Dim Ek As String = Choose(Math.Max(1, Math.Min(3, EkArt)), "Artikel.EK",
            "ISNULL((SELECT MIN(b.EK_PREIS) FROM LagerBewegungsDaten b WHERE b.LagerArtikelIdent = LagerKopf.LagerArtikelIdent AND b.Zugang > 0), Artikel.EK)",
            "ISNULL(LagerKopf.AbgewertetAuf, Artikel.EK)")
        Dim Sql As String = "SELECT LagerKopf.Lagernummer AS LagerNummer, Artikel.HKZ, Artikel.BestellNr AS Bestellnr, " & Ek & " AS EK, LagerKopf.Lagerbestand AS LagerBestand, " &
                            If(Inventur, "LagerKopf.Inventurbestand AS InventurBestand, ", "") & "Artikel.Brutto AS VK, Artikel.Text1, Artikel.Text2, Artikel.Text3, LagerKopf.[Lagerfach Nr], " &
                            "Artikel.ArtikelNummer, Artikel.MatchCode AS Matchcode FROM LagerKopf INNER JOIN Artikel ON Artikel.HKZ = LagerKopf.HKZ AND Artikel.BestellNr = LagerKopf.BestellNr " &
                            "WHERE (" & If(String.IsNullOrEmpty(WhereEingrenzung), "1=1", WhereEingrenzung) & ") ORDER BY " &
                            SortierFelder(Math.Max(1, Math.Min(SortierFelder.Length - 2, CInt(Sortierung)))) & If(Absteigend, " DESC", "")
        Using cmd As New SqlCommand(Sql)
            For Each Wert In Parameter
                cmd.Parameters.AddWithValue(Wert.Key, Wert.Value)
            Next
            cmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
            Return Artikel_SqlConnector.SqlConnector.GetData(cmd)
        End Using
    End Function

End Class
