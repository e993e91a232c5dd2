Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Kreditoren.Allgemein
Imports Quatero.Basis
Imports Quatero.Basis.Forms

''' <summary>
''' The creditors' database calls: one connector shared by every window of this part, and the
''' procedures of the open-item, payment and credit-note lists.
''' </summary>
Public Class KrediConnect

    ''' <summary>The Quatero connection; its shared members are called through this name.</summary>
    Public Class SqlConnector
        Inherits SqlConnect
    End Class

    ''' <summary>
    ''' How a payment run was made; passed to Kreditoren_ZahlungsausgangBuchen as its integer value.
    ''' </summary>
    Public Enum KrediZahlTyp
        DirektGebucht
        DTAUSErstellt
        ÜberwGedruckt
    End Enum

    ''' <summary>The open-item list of Krediuebersicht, computed by the procedure of the same name.</summary>
    Public Shared Function GetKreditoren_OPListe(ByVal Filter As KrediGetOPFilter) As DataTable
        Dim Cmd As SqlCommand = Prozedur("GetKreditoren_OPListe")
        Cmd.Parameters.AddWithValue("@Art", Filter.Art)
        Cmd.Parameters.AddWithValue("@Grp", Filter.Grp)
        Cmd.Parameters.AddWithValue("@LiefName", Filter.LiefName)
        Cmd.Parameters.AddWithValue("@LiefNr", Filter.LiefNr)
        Cmd.Parameters.AddWithValue("@RechNr", Filter.RechNr)
        Cmd.Parameters.AddWithValue("@BelegNr", Filter.BelegNr)
        Cmd.Parameters.AddWithValue("@Kommission", Filter.Kommission)
        Cmd.Parameters.AddWithValue("@RechDatumVon", Filter.RechDatumVon)
        Cmd.Parameters.AddWithValue("@RechDatumBis", Filter.RechDatumBis)
        Cmd.Parameters.AddWithValue("@OPBetragVon", Filter.OPBetragVon)
        Cmd.Parameters.AddWithValue("@OPBetragBis", Filter.OPBetragBis)
        Return SqlConnector.GetData(Cmd)
    End Function

    ''' <summary>An empty list with the open-item list's columns.</summary>
    Public Shared Function GetKreditoren_OPListeLeer() As DataTable
        Return SqlConnector.GetData("SELECT ID AS ZuordNr, RechNr, LiefNr, Kommission AS LiefName, BelegNr, RechDatum, UST AS RechBetrag, UST AS OPBetrag FROM KrediVerw_Rechnungen WHERE 1=0")
    End Function

    ''' <summary>
    ''' The payment list of this computer; with NeuLaden the procedure first refills it from the
    ''' filter, otherwise the rows kept since the last call are read again.
    ''' </summary>
    Public Shared Function GetKreditoren_ZahlungGefiltert(ByVal Filter As KrediFilter, ByVal NeuLaden As Boolean) As SqlConnectResult
        If NeuLaden Then
            Dim Cmd As SqlCommand = FilterProzedur("GetKreditoren_ZahlungGefiltert", Filter)
            Cmd.Parameters.AddWithValue("@ZahlDatum", Filter.ZahlDatum)
            Cmd.Parameters.AddWithValue("@ZahlungGesperrt", Filter.ZahlungGesperrt)
            Cmd.ExecuteNonQuery()
        End If
        Return Auswahl("KrediVerw_Temp_RechnungAuswahlErweitert")
    End Function

    ''' <summary>The invoices of the print lists, selected by the procedure for this computer.</summary>
    Public Shared Function GetKreditoren_AllRechnungenGefiltert(ByVal Filter As KrediFilter) As SqlConnectResult
        Dim Cmd As SqlCommand = FilterProzedur("GetKreditoren_AllRechnungenGefiltert", Filter)
        Cmd.Parameters.AddWithValue("@RechnungsArt", Filter.RechnungsArt)
        Cmd.Parameters.AddWithValue("@Sortierung", Filter.Sortierung)
        Cmd.Parameters.AddWithValue("@Detailbuchungen", Filter.Detailbuchungen)
        Cmd.Parameters.AddWithValue("@Skontoabzugfähig", Filter.Skontoabzugfähig)
        Cmd.Parameters.AddWithValue("@Fällig", Filter.Fällig)
        Cmd.Parameters.AddWithValue("@VonSkontoDatum", Filter.VonSkontoDatum)
        Cmd.Parameters.AddWithValue("@BisFälligDatum", Filter.BisFälligDatum)
        Cmd.ExecuteNonQuery()
        Return Auswahl("KrediVerw_Temp_RechnungAuswahlErweitert")
    End Function

    ''' <summary>
    ''' Books the payments, discounts and reductions entered in the selected rows of this
    ''' computer's payment list. On error the box is shown and False is returned.
    ''' </summary>
    Public Shared Function Kreditoren_ZahlungsausgangBuchen(ByVal ZahlDatum As Date, ByVal ZahlGegenkonto As String, ByVal SkontoGegenkonto As String, ByVal MinderungGegenkonto As String, ByVal ZahlTyp As KrediZahlTyp, ByVal Konto As String) As Boolean
        Try
            Dim Cmd As SqlCommand = Prozedur("Kreditoren_ZahlungsausgangBuchen")
            Cmd.Parameters.AddWithValue("@ZahlDatum", ZahlDatum)
            Cmd.Parameters.AddWithValue("@ZahlGegenKonto", ZahlGegenkonto)
            Cmd.Parameters.AddWithValue("@SkontoGegenKonto", SkontoGegenkonto)
            Cmd.Parameters.AddWithValue("@MinderungGegenKonto", MinderungGegenkonto)
            Cmd.Parameters.AddWithValue("@RechnerId", SqlConnector.GetSqlComputerId)
            Cmd.Parameters.AddWithValue("@ZahlTyp", ZahlTyp)
            Cmd.Parameters.AddWithValue("@Konto", Konto)
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            EvrovanErrorBox.Show("KrediConnect", "Kreditoren_ZahlungsausgangBuchen", ex)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>Sets or clears the payment block of the invoices selected in the payment list.</summary>
    Public Shared Function ZahlungsausgangAuswahl_ZahlungGesperrtSetzen(ByVal ZahlungGesperrt As Boolean) As Boolean
        Dim Cmd As SqlCommand = SqlConnector.CreateSqlCommand
        Cmd.CommandText = "UPDATE KrediVerw_Rechnungen SET ZahlungGesperrt=@Gesperrt WHERE EXISTS (SELECT ID FROM KrediVerw_Temp_RechnungAuswahlErweitert t " &
            "WHERE t.RechnerId=@RechnerId AND t.Auswahl<>0 AND t.RechNr=KrediVerw_Rechnungen.RechNr AND t.LiefNr=KrediVerw_Rechnungen.LiefNr)"
        Cmd.Parameters.AddWithValue("@Gesperrt", ZahlungGesperrt)
        Cmd.Parameters.AddWithValue("@RechnerId", SqlConnector.GetSqlComputerId)
        Cmd.ExecuteNonQuery()
        Return True
    End Function

    ''' <summary>Recomputes one invoice's row of the payment list after credit notes were booked.</summary>
    Public Shared Sub RefreshZahlungsausgangAuswahl(ByVal RechNr As String, ByVal LiefNr As Integer)
        Dim Cmd As SqlCommand = Prozedur("Kreditoren_RefreshZahlungsausgangAuswahl")
        Cmd.Parameters.AddWithValue("@RechNr", RechNr)
        Cmd.Parameters.AddWithValue("@LiefNr", LiefNr)
        Cmd.Parameters.AddWithValue("@RechnerId", SqlConnector.GetSqlComputerId)
        Cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>The supplier's open credit notes offered against one invoice.</summary>
    Public Shared Function GetKreditoren_GutschriftenZumVerbuchen(ByVal LiefNr As Integer, ByVal RechNr As String, ByVal BuchDatum As Date) As SqlConnectResult
        Dim Cmd As SqlCommand = Prozedur("GetKreditoren_GutschriftenZumVerbuchen")
        Cmd.Parameters.AddWithValue("@LiefNr", LiefNr)
        Cmd.Parameters.AddWithValue("@RechNr", RechNr)
        Cmd.Parameters.AddWithValue("@BuchDatum", BuchDatum)
        Cmd.Parameters.AddWithValue("@RechnerId", SqlConnector.GetSqlComputerId)
        Cmd.ExecuteNonQuery()
        Return Auswahl("KrediVerw_TempGsAuswahl")
    End Function

    ''' <summary>Books the credit notes selected in KrediVerw_TempGsAuswahl for this computer.</summary>
    Public Shared Function Kreditoren_GutschriftenAuswahl_Verbuchen() As Boolean
        Dim Cmd As SqlCommand = Prozedur("Kreditoren_GutschriftAuswahl_Verbuchen")
        Cmd.Parameters.AddWithValue("@RechnerId", SqlConnector.GetSqlComputerId)
        Cmd.ExecuteNonQuery()
        Return True
    End Function

    ''' <summary>
    ''' Reverses one credit note booked against an invoice: its booking on the invoice, its booking
    ''' on the credit note and the link row. Returns False after showing the error box.
    ''' </summary>
    Public Shared Function Kreditoren_GutschriftAusbuchen(ByVal RechNr As String, ByVal GsNr As String, ByVal LiefNr As Integer, ByVal Betrag As Double) As Boolean
        Try
            ProgLog.Anlegen(ProgLog.EvrovanModul.Kreditorenverwaltung, "Kreditor Gs " & GsNr & " ausbuchen: " & RechNr & ", " & Betrag, ProgLog.Wichtigkeit.unkritisch)
            Dim Cmd As SqlCommand = SqlConnector.CreateSqlCommand
            Cmd.Parameters.AddWithValue("@RechNr", If(RechNr, ""))
            Cmd.Parameters.AddWithValue("@GsNr", If(GsNr, ""))
            Cmd.Parameters.AddWithValue("@LiefNr", LiefNr)
            Cmd.Parameters.AddWithValue("@Betrag", Math.Abs(Betrag))
            Cmd.Parameters.AddWithValue("@GSV", FiBu.FiBuKonten.K_VERBUCHTEGUTSCHRIFT)
            Cmd.Parameters.AddWithValue("@GSS", FiBu.FiBuKonten.K_GUTSCHRIFTVERBUCHUNG)
            Cmd.CommandText = "DELETE FROM KrediVerw_Buchungen WHERE KontoEvrovan=@GSV AND RechNr=@RechNr AND LiefNr=@LiefNr AND Betrag=@Betrag"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "DELETE FROM KrediVerw_Buchungen WHERE KontoEvrovan=@GSS AND RechNr=@GsNr AND LiefNr=@LiefNr AND Betrag=-@Betrag"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "DELETE FROM KrediVerw_VerbuchteGutschriften WHERE RechNr=@RechNr AND GsNr=@GsNr AND LiefNr=@LiefNr AND Betrag=@Betrag"
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            EvrovanErrorBox.Show("KrediConnect", "Kreditoren_GutschriftAusbuchen", ex)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Copies an invoice with its invoice bookings under a new number and document number.
    ''' </summary>
    Public Shared Function Kreditoren_KreditorKopieren(ByVal RechNr As String, ByVal LiefNr As Integer, ByVal KopieRechNr As String, ByVal BelegNr As String) As Boolean
        Try
            Dim Cmd As SqlCommand = SqlConnector.CreateSqlCommand
            Cmd.Parameters.AddWithValue("@RechNr", RechNr)
            Cmd.Parameters.AddWithValue("@LiefNr", LiefNr)
            Cmd.Parameters.AddWithValue("@Kopie", KopieRechNr)
            Cmd.Parameters.AddWithValue("@BelegNr", If(BelegNr, ""))
            Cmd.Parameters.AddWithValue("@Rech", FiBu.FiBuKonten.K_EINGANGSRECHUNG)
            Cmd.Parameters.AddWithValue("@Gs", FiBu.FiBuKonten.K_GUTSCHRIFT)
            Cmd.CommandText = "INSERT INTO KrediVerw_Rechnungen (RechNr, LiefNr, RechDatum, ValutaDatum, BelegNr, Bankeinzug, SkontoZiel, ZahlZiel, SkontoSatz, Hauswährung, Druckwährung, Sachbearbeiter, FiBuGebucht, Konto, Kostenstelle, UST, Kommission, ZahlungGesperrt) " &
                "SELECT @Kopie, LiefNr, RechDatum, ValutaDatum, @BelegNr, Bankeinzug, SkontoZiel, ZahlZiel, SkontoSatz, Hauswährung, Druckwährung, Sachbearbeiter, 0, Konto, Kostenstelle, UST, Kommission, ZahlungGesperrt FROM KrediVerw_Rechnungen WHERE RechNr=@RechNr AND LiefNr=@LiefNr"
            If Cmd.ExecuteNonQuery() = 0 Then Return False
            Cmd.CommandText = "INSERT INTO KrediVerw_Buchungen (RechNr, LiefNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht, KST) " &
                "SELECT @Kopie, LiefNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, 0, KST FROM KrediVerw_Buchungen WHERE RechNr=@RechNr AND LiefNr=@LiefNr AND KontoEvrovan IN (@Rech, @Gs)"
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            EvrovanErrorBox.Show("KrediConnect", "Kreditoren_KreditorKopieren", ex)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Fills the commission combo with the commissions of this supplier's invoices, the latest
    ''' first; with SetDefault the latest is put in when the box is empty.
    ''' </summary>
    Public Shared Sub LoadKommissionsCombo(ByVal Combo As ComboBox, ByVal LiefNr As Integer, ByVal SetDefault As Boolean)
        Dim Cmd As SqlCommand = SqlConnector.CreateSqlCommand
        Cmd.CommandText = "SELECT Kommission FROM KrediVerw_Rechnungen WHERE LiefNr=@LiefNr AND ISNULL(Kommission, '')<>'' GROUP BY Kommission ORDER BY MAX(RechDatum) DESC"
        Cmd.Parameters.AddWithValue("@LiefNr", LiefNr)
        Dim Text As String = Combo.Text
        Combo.Items.Clear()
        For Each Row As DataRow In SqlConnector.GetData(Cmd).Rows
            Combo.Items.Add(UtilString.NZ(Row("Kommission")))
        Next
        Combo.Text = Text
        If SetDefault AndAlso UtilString.IsStringLeer(Text) AndAlso Combo.Items.Count > 0 Then Combo.Text = CStr(Combo.Items(0))
    End Sub

    ''' <summary>Opens a further creditors' window on this invoice.</summary>
    Public Shared Function KreditorenNeuÖffnen(ByVal RechNr As String, ByVal LiefNr As String) As KrediVerw
        Dim frm As New KrediVerw
        frm.Show()
        frm.ShowKreditor(RechNr, LiefNr)
        Return frm
    End Function

    Private Shared Function Prozedur(ByVal Name As String) As SqlCommand
        Dim Cmd As SqlCommand = SqlConnector.CreateSqlCommand
        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.CommandText = Name
        Cmd.CommandTimeout = 300
        Return Cmd
    End Function

    Private Shared Function FilterProzedur(ByVal Name As String, ByVal Filter As KrediFilter) As SqlCommand
        Dim Cmd As SqlCommand = Prozedur(Name)
        With Filter
            Cmd.Parameters.AddWithValue("@VonLiefNr", .VonLiefNr)
            Cmd.Parameters.AddWithValue("@BisLiefNr", .BisLiefNr)
            Cmd.Parameters.AddWithValue("@VonLiefName", .VonLiefName)
            Cmd.Parameters.AddWithValue("@BisLiefName", .BisLiefName)
            Cmd.Parameters.AddWithValue("@VonRechNr", .VonRechNr)
            Cmd.Parameters.AddWithValue("@BisRechNr", .BisRechNr)
            Cmd.Parameters.AddWithValue("@VonBelegNr", .VonBelegNr)
            Cmd.Parameters.AddWithValue("@BisBelegNr", .BisBelegNr)
            Cmd.Parameters.AddWithValue("@Sachbearbeiter", .Sachbearbeiter)
            Cmd.Parameters.AddWithValue("@VonRechDatum", .VonRechDatum)
            Cmd.Parameters.AddWithValue("@BisRechDatum", .BisRechDatum)
            Cmd.Parameters.AddWithValue("@VonValutaDatum", .VonValutaDatum)
            Cmd.Parameters.AddWithValue("@BisValutaDatum", .BisValutaDatum)
            Cmd.Parameters.AddWithValue("@VonZahlDatum", .VonZahlDatum)
            Cmd.Parameters.AddWithValue("@BisZahlDatum", .BisZahlDatum)
            Cmd.Parameters.AddWithValue("@VonKonto", .VonKonto)
            Cmd.Parameters.AddWithValue("@BisKonto", .BisKonto)
            Cmd.Parameters.AddWithValue("@VonGegenKonto", .VonGegenKonto)
            Cmd.Parameters.AddWithValue("@BisGegenKonto", .BisGegenKonto)
            Cmd.Parameters.AddWithValue("@VonKST", .VonKST)
            Cmd.Parameters.AddWithValue("@BisKST", .BisKST)
            Cmd.Parameters.AddWithValue("@VonKommission", .VonKommission)
            Cmd.Parameters.AddWithValue("@BisKommission", .BisKommission)
            Cmd.Parameters.AddWithValue("@VonUST", .VonUST)
            Cmd.Parameters.AddWithValue("@BisUST", .BisUST)
            Cmd.Parameters.AddWithValue("@Bankeinzug", .Bankeinzug)
        End With
        Cmd.Parameters.AddWithValue("@RechnerId", SqlConnector.GetSqlComputerId)
        Return Cmd
    End Function

    ''' <summary>This computer's rows of a selection table, to edit and save back.</summary>
    Private Shared Function Auswahl(ByVal Tabelle As String) As SqlConnectResult
        Dim Cmd As SqlCommand = SqlConnector.CreateSqlCommand
        Cmd.CommandText = "SELECT * FROM " & Tabelle & " WHERE RechnerId=@RechnerId"
        Cmd.Parameters.AddWithValue("@RechnerId", SqlConnector.GetSqlComputerId)
        Return SqlConnector.GetDataEdit(Cmd)
    End Function

End Class
