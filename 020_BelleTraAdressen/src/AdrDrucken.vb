Imports System.Data.SqlClient

''' <summary>
''' Prints the lists of one address (telephone list, data sheet, short list, note list): reads the
''' rows and hands a header and a data DataSet to the print engine under the list's form type.
''' </summary>
Partial Public Class AdrDrucken

    ''' <summary>Form types the templates are registered under.</summary>
    Enum FormularTyp As Integer
        Statistik = 6300
        TelefonListe = 6310
        Datenblatt = 6320
        KurzListe = 6330
        NotizListe = 6340
    End Enum

    Private Const ADR_FELDER As String = "Adressen.Nummer As AdrNummer, Adressen.Gruppe As AdrGruppe, Adressen.SuchName, Adressen.Name1, Adressen.Name2, " &
        "Adressen.PLZ, Adressen.Ort, Adressen.Strasse, Adressen.Land, Adressen.Telefon, Adressen.Fax, Adressen.Handy As Mobil"

    Public Function Drucken_TelefonListe(ByVal nAdr As Adresse, ByVal nVorschau As Boolean, ByVal nVorlageNr As Integer) As Boolean
        Return Drucken(FormularTyp.TelefonListe, "Adressen Telefonliste", "SELECT " & ADR_FELDER & " FROM Adressen WHERE Nummer=@Nummer AND Gruppe=@Gruppe", nAdr, nVorschau, nVorlageNr)
    End Function

    Public Function Drucken_KurzListe(ByVal nAdr As Adresse, ByVal nVorschau As Boolean, ByVal nVorlageNr As Integer) As Boolean
        Return Drucken(FormularTyp.KurzListe, "Adressen Kurzliste", "SELECT " & ADR_FELDER & ", Adressen.eMail, Adressen.Homepage, Adressen.Anrede, Adressen.zuHänden, " &
                       "Adressen.Bearbeiter, Adressen.Briefanrede, Adressen.Bemerkung FROM Adressen WHERE Nummer=@Nummer AND Gruppe=@Gruppe", nAdr, nVorschau, nVorlageNr)
    End Function

    ''' <summary>The data sheet: every field of the address row.</summary>
    Public Function Drucken_Datenblatt(ByVal nAdr As Adresse, ByVal nVorschau As Boolean, ByVal nVorlageNr As Integer, ByVal nAusstattDrucken As Boolean) As Boolean
        Return Drucken(FormularTyp.Datenblatt, "Adressen Datenblatt", "SELECT Nummer As AdrNummer, Gruppe As AdrGruppe, * FROM Adressen WHERE Nummer=@Nummer AND Gruppe=@Gruppe", nAdr, nVorschau, nVorlageNr)
    End Function

    ''' <summary>The notes of the address; with wiedervorlage only those marked for follow-up.</summary>
    Public Function Drucken_NotizListe(ByVal nAdr As Adresse, ByVal nVorschau As Boolean, ByVal nVorlageNr As Integer, Optional ByVal wiedervorlage As Boolean = False) As Boolean
        Return Drucken(FormularTyp.NotizListe, "Adressen Notizliste", "SELECT l.LogID, l.Datum, l.Bearbeiter, l.Bemerkung, l.Wiedervorlage, l.WiedervorlageDatum, l.Erfasser, " & ADR_FELDER &
                       " FROM AdressenLogbuch l INNER JOIN Adressen ON Adressen.Nummer=l.AdrNummer AND Adressen.Gruppe=l.AdrGruppe" &
                       " WHERE l.AdrNummer=@Nummer AND l.AdrGruppe=@Gruppe" & If(wiedervorlage, " AND l.Wiedervorlage=1", "") & " ORDER BY l.LogID", nAdr, nVorschau, nVorlageNr)
    End Function

    ''' <summary>The list of the addresses picked in the batch window (AdrAuswahlStapel of this computer).</summary>
    Public Function Drucken_Stapel(ByVal nTyp As FormularTyp, ByVal nVorschau As Boolean, ByVal nVorlageNr As Integer) As Boolean
        Return Drucken(nTyp, "Adressen " & nTyp.ToString, "SELECT " & ADR_FELDER & " FROM Adressen INNER JOIN AdrAuswahlStapel s ON s.Nummer=Adressen.Nummer AND s.Gruppe=Adressen.Gruppe" &
                       " WHERE s.Auswahl=1 AND s.RechnerId=@RechnerId ORDER BY Adressen.Nummer", Nothing, nVorschau, nVorlageNr)
    End Function

    ''' <summary>nAdr Nothing: the batch of this computer.</summary>
    Private Function Drucken(ByVal nTyp As FormularTyp, ByVal nBezeichnung As String, ByVal nSql As String, ByVal nAdr As Adresse, ByVal nVorschau As Boolean, ByVal nVorlageNr As Integer) As Boolean
        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        SqlCmd.CommandText = nSql
        If nAdr Is Nothing Then
            SqlCmd.Parameters.AddWithValue("@RechnerId", AdrConnect.SqlConnector.GetSqlComputerId)
        Else
            SqlCmd.Parameters.AddWithValue("@Nummer", nAdr.Nummer)
            SqlCmd.Parameters.AddWithValue("@Gruppe", CInt(nAdr.Gruppe))
        End If
        Dim DsDaten As New DataSet()
        DsDaten.Tables.Add(AdrConnect.SqlConnector.GetData(SqlCmd))
        If DsDaten.Tables(0).Rows.Count = 0 Then Return False
        Dim DsKopf As New DataSet()
        DsKopf.Tables.Add().Columns.Add("Listenbezeichnung", GetType(String))
        DsKopf.Tables(0).Rows.Add(nBezeichnung)
        Ausgeben(nTyp, nBezeichnung, DsKopf, DsDaten, nVorschau, nVorlageNr)
        Return True
    End Function

    ''' <summary>Hands the list to the print engine (AdrDrucken.Ausgabe.vb, built with 092).</summary>
    Partial Private Sub Ausgeben(ByVal nTyp As FormularTyp, ByVal nBezeichnung As String, ByVal DsKopf As DataSet, ByVal DsDaten As DataSet, ByVal nVorschau As Boolean, ByVal nVorlageNr As Integer)
    End Sub

    ''' <summary>Filter of the note list: who, when entered, when due.</summary>
    Public Class NotizDruckFilter

        Public Sub New(ByVal nStapelAuswahl As Boolean, ByVal nWiedervorlage As Boolean, ByVal nSachbearbeiter As String)
            StapelAuswahl = nStapelAuswahl
            Wiedervorlage = nWiedervorlage
            If Not String.IsNullOrEmpty(nSachbearbeiter) Then Sachbearbeiter = nSachbearbeiter
        End Sub

        Public Property StapelAuswahl As Boolean = True
        ''' <summary>Nothing switches this filter off.</summary>
        Public Property Sachbearbeiter As String = Nothing
        Public Property ErfassungsDatumVon As Date = #12/31/1899#
        Public Property ErfassungsDatumBis As Date = #12/31/2999#
        Public Property WiedervorlageDatumVon As Date = #12/31/1899#
        Public Property WiedervorlageDatumBis As Date = #12/31/2999#
        Public Property Wiedervorlage As Boolean
    End Class

End Class
