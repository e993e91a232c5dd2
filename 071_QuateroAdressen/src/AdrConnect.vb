Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry

''' <summary>
''' The address module's data calls: the searches of the address tree and of the batch window,
''' the statistics, copying an address and opening further address windows. The calls of the
''' address base (SqlConnector, DatenSucheNeu, ...) come from Allgemein.AdrConnect.
''' </summary>
Public Class AdrConnect
    Inherits Allgemein.AdrConnect

    ''' <summary>Filled by AdrGetVorgangsAdresse: the address of a document of the statistics.</summary>
    Public Class AdrGetVorgangsAdresseResult
        Public Property ResultAdresse As Adresse
        Public Property IsArbeitsstellenAdresse As Boolean
    End Class

    ''' <summary>
    ''' Fills AdrAuswahlStapel of this computer by the filter (procedure AdrGetStapel) and returns
    ''' its rows for editing the choice.
    ''' </summary>
    Public Shared Function DatenSucheStapel(ByVal filter As AdrEingrFilter, ByVal AuswahlNichtVorbesetzen As Boolean) As Quatero.Basis.Datenbank.SqlConnectResult
        Dim command As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        command.CommandType = CommandType.StoredProcedure
        command.CommandText = "AdrGetStapel"
        command.Parameters.AddWithValue("@RechnerId", SqlConnector.GetSqlComputerId)
        command.Parameters.AddWithValue("@Gruppe", filter.Gruppe)
        command.Parameters.AddWithValue("@UnterGruppe", filter.UnterGruppe)
        command.Parameters.AddWithValue("@SuchnameVon", filter.SuchnameVon)
        command.Parameters.AddWithValue("@SuchnameBis", filter.SuchnameBis)
        command.Parameters.AddWithValue("@Name1Von", filter.Name1Von)
        command.Parameters.AddWithValue("@Name1Bis", filter.Name1Bis)
        command.Parameters.AddWithValue("@NummerVon", filter.NummerVon)
        command.Parameters.AddWithValue("@NummerBis", filter.NummerBis)
        command.Parameters.AddWithValue("@StraßeVon", filter.StraßeVon)
        command.Parameters.AddWithValue("@StraßeBis", filter.StraßeBis)
        command.Parameters.AddWithValue("@PLZVon", filter.PLZVon)
        command.Parameters.AddWithValue("@PLZBis", filter.PLZBis)
        command.Parameters.AddWithValue("@Ort", filter.Ort)
        command.Parameters.AddWithValue("@SelektionAktiv", filter.Selektion IsNot Nothing)
        command.Parameters.AddWithValue("@SQLSelektionKrit", If(filter.Selektion Is Nothing, "", filter.Selektion.GetSqlKritKomplett))
        command.Parameters.AddWithValue("@Bemerkung", filter.Bemerkung)
        command.Parameters.AddWithValue("@Markiert", filter.Markiert)
        command.Parameters.AddWithValue("@ErweitertFilterAktiv", False)
        command.CommandTimeout = 30 * 60
        command.ExecuteNonQuery()

        command.CommandType = CommandType.Text
        If AuswahlNichtVorbesetzen Then
            command.CommandText = "UPDATE AdrAuswahlStapel SET Auswahl=0 WHERE RechnerID=@RechnerId"
            command.ExecuteNonQuery()
        End If
        command.CommandText = "SELECT * FROM AdrAuswahlStapel WHERE RechnerID=@RechnerId"
        Return SqlConnector.GetDataEdit(command)
    End Function

    ''' <summary>
    ''' The addresses of the tree search (AdrSuche), each read with its section flags and counts.
    ''' The inexact search is the setting BaumUngenaueSuche of the group.
    ''' </summary>
    Public Shared Function DatenSucheBaumResultAdressObjects(ByVal SuchBegriff As String, ByVal Gruppe As AdrGruppe, ByVal SuchFelderOption As AdrSuchFelderOption) As AdresseBaumCollection
        Dim Ergebnis As New AdresseBaumCollection
        Dim Section As RegistrySection = If(Gruppe = AdrGruppe.Personal, RegistrySection.Personal, RegistrySection.Adressen)
        Dim Tabelle As DataTable = DatenSucheNeu(SuchBegriff, -1, Gruppe, Nothing, SuchFelderOption, RegistryBool.GetSetting(Section, "BaumUngenaueSuche", True))
        If Tabelle Is Nothing Then Return Ergebnis
        For Each Zeile As DataRow In Tabelle.Rows
            Dim a As New AdresseBaum(UtilInt.NZ(Zeile("Nummer")), CType(UtilInt.NZ(Zeile("Gruppe")), AdrGruppe))
            a.Nachlesen()
            Ergebnis.Add(a)
        Next
        Return Ergebnis
    End Function

    Public Shared Function LoadAdressenStatistik(ByVal AdrNummer As Integer) As Boolean
        Dim command As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        command.CommandTimeout = 180
        command.CommandType = CommandType.StoredProcedure
        command.CommandText = "Debitoren_LoadAdressenStatistik"
        command.Parameters.AddWithValue("@KdNr", AdrNummer)
        command.ExecuteNonQuery()
        Return True
    End Function

    Public Shared Sub AdressStatistikSatzLöschen(ByVal StatistID As Integer)
        Dim command As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        command.CommandText = "DELETE FROM Adressenstatistik WHERE ID=@ID"
        command.Parameters.AddWithValue("@ID", StatistID)
        command.ExecuteNonQuery()
    End Sub

    ''' <summary>The address a document of the statistics (source and document number) is booked on.</summary>
    Public Shared Function AdrGetVorgangsAdresse(ByVal Quelle As Integer, ByVal VorgangsNr As String, ByVal IsArbeitstellenAdresse As Boolean) As AdrGetVorgangsAdresseResult
        Dim command As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        command.CommandText = "SELECT AdrGruppe, AdrNummer FROM Adressenstatistik WHERE Quelle=@Quelle AND VorgangsNr=@VorgangsNr"
        command.Parameters.AddWithValue("@Quelle", Quelle)
        command.Parameters.AddWithValue("@VorgangsNr", VorgangsNr)
        Dim dt As DataTable = SqlConnector.GetData(command)
        Dim Ergebnis As New AdrGetVorgangsAdresseResult With {.IsArbeitsstellenAdresse = IsArbeitstellenAdresse, .ResultAdresse = New Adresse(0, AdrGruppe.Kunde)}
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            Ergebnis.ResultAdresse = New Adresse(UtilInt.NZ(dt.Rows(0)("AdrNummer")), CType(UtilInt.NZ(dt.Rows(0)("AdrGruppe")), AdrGruppe))
        End If
        Return Ergebnis
    End Function

    ''' <summary>The address row; its columns are the placeholders of a call ([Name1], [Ort], ...).</summary>
    Public Shared Function AdrGetPlatzhalterDataTable(ByVal Gruppe As AdrGruppe, ByVal Nummer As Integer) As DataTable
        Dim command As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        command.CommandText = "SELECT * FROM Adressen WHERE Gruppe=@Gruppe AND Nummer=@Nummer"
        command.Parameters.AddWithValue("@Gruppe", CInt(Gruppe))
        command.Parameters.AddWithValue("@Nummer", Nummer)
        Return SqlConnector.GetData(command)
    End Function

    ''' <summary>
    ''' Called by the main program's ticker: with the reminder check switched on (the same setting
    ''' as the scheduler's), the list of notes due for follow-up opens when there are any.
    ''' </summary>
    Public Shared Sub CheckErinnerung()
        If RegistryBool.GetSetting(RegistrySection.Pfadeinstellungen, "CheckErinnerungen", False) Then
            Dim cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
            cmd.CommandText = "SELECT COUNT(*) FROM AdressenLogbuch WHERE Wiedervorlage=1 AND WiedervorlageDatum<=@Jetzt"
            cmd.Parameters.AddWithValue("@Jetzt", Now)
            If UtilInt.NZ(cmd.ExecuteScalar()) > 0 Then AdrWiedervorlageListe.Create().Show()
        End If
    End Sub

    ''' <summary>
    ''' The address of the group with this phone number (an incoming call): its phone, mobile or
    ''' fax number, or one of its further numbers (Telefon), compared by digits only. Nothing when
    ''' none has it.
    ''' </summary>
    Public Shared Function AdrTelefonNrSuchen(ByVal TelNr As String, ByVal Gruppe As AdrGruppe) As Adresse
        Dim Ziffern As Func(Of Object, String) = Function(v) New String(UtilString.NZ(v).Where(AddressOf Char.IsDigit).ToArray)
        Dim Gesucht As String = Ziffern(TelNr)
        If Gesucht = "" Then Return Nothing
        Dim cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT Nummer, Telefon, Handy, Fax FROM Adressen WHERE Gruppe=@Gruppe" &
                          " UNION ALL SELECT AdrNummer, Telefon, NULL, NULL FROM Telefon WHERE AdrGruppe=@Gruppe"
        cmd.Parameters.AddWithValue("@Gruppe", CInt(Gruppe))
        For Each r As DataRow In SqlConnector.GetData(cmd).Rows
            If {r(1), r(2), r(3)}.Any(Function(v) Ziffern(v) = Gesucht) Then Return New Adresse(UtilInt.NZ(r(0)), Gruppe)
        Next
        Return Nothing
    End Function

    Public Shared Function AdressenNeuÖffnen(ByVal Gruppe As AdrGruppe) As AdrMain
        Return AdressenNeuÖffnen(Gruppe, -1)
    End Function

    ''' <summary>A further window of the group (customers or staff) that shows the address.</summary>
    Public Shared Function AdressenNeuÖffnen(ByVal Gruppe As AdrGruppe, ByVal AdrNummer As Integer) As AdrMain
        If Gruppe <> AdrGruppe.Kunde AndAlso Gruppe <> AdrGruppe.Personal Then Return Nothing
        Dim NewAdrMainForm As AdrMain = AdrMain.CreateNeuÖffnen(Gruppe)
        NewAdrMainForm.Show()
        If AdrNummer > 0 Then NewAdrMainForm.ShowAdresse(New Adresse(AdrNummer, Gruppe))
        Return NewAdrMainForm
    End Function

    Public Shared Function AdresseKopieren(ByVal nAdrNummerCopy As Integer, ByVal nAdrNeu As Adresse, ByVal nKopierAuswahl As AdrKopieAuswahlOption) As Boolean
        Dim command As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        command.CommandType = CommandType.StoredProcedure
        command.CommandText = "AdrKopieren"
        command.Parameters.AddWithValue("@AdrToCopy_Nummer", nAdrNummerCopy)
        command.Parameters.AddWithValue("@AdrToCopy_Gruppe", nAdrNeu.Gruppe)
        command.Parameters.AddWithValue("@AdrNummerNeu", nAdrNeu.Nummer)
        command.Parameters.AddWithValue("@CopyKontakte", nKopierAuswahl.CopyAdrKontakte)
        command.Parameters.AddWithValue("@CopyNotizen", nKopierAuswahl.CopyAdrNotizen)
        command.Parameters.AddWithValue("@CopySelektion", nKopierAuswahl.CopyAdrSelektion)
        command.Parameters.AddWithValue("@CopyInteressen", nKopierAuswahl.CopyAdrInteressen)
        command.Parameters.AddWithValue("@CopyHyperlinks", nKopierAuswahl.CopyAdrHyperlinks)
        command.ExecuteNonQuery()
        Return True
    End Function

    ''' <summary>Shows the address in the window of its group and opens the given section.</summary>
    Public Shared Sub ShowAdresseDetail(ByVal nAdr As Adresse, ByVal nAdressDetailOpt As AdrBaum.AdressDetail, Optional ByVal Params() As Object = Nothing)
        Dim frmAdrMain As AdrMain = If(nAdr.Gruppe = AdrGruppe.Personal, AdrMain.CreatePersonal, AdrMain.CreateAdressen)
        frmAdrMain.Show()
        frmAdrMain.Activate()
        frmAdrMain.ShowAdresse(nAdr, nAdressDetailOpt, Params)
    End Sub

End Class
