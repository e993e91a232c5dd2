' Collects one address's personal data (master fields, bank and tax details, and its stored
' contact entries) as semicolon-separated text lines in DsgvoColl, then writes those lines to a
' timestamped CSV file in a DSGVO folder under the data path. DsgvoExport runs FillList, which
' loads the contacts into dtKontakte, appends the address lines and writes a file; DsgvoExport
' then writes again. GetAdressKontakte must run before AddAdresse, because AddAdresse reads
' dtKontakte. The order, Regie and purchase-order methods append rows in the same layout and need
' dt and their cached fields set beforehand. DsgvoColl is never cleared here, so each file holds
' every line this instance has collected so far.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Controls
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports System.Data.SqlClient
Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.Artikel.Daten
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis.Vorgaben
Imports Quatero.FiBu.Access
Imports Quatero.Basis
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Projektauftrag.Datenzugriff.CSelectionSearch
Imports Quatero.Kreditoren.Allgemein
Imports Quatero.Debitoren.Allgemein
Public Class DsgvoExportProvider

    Private KISProv As New KISBaumProvider
    Public _CurrentAuftragsDaten As clsAuftragStatistikDaten
    ''' <summary>
    ''' These lists are loaded on first use in AddBestellwesenToList and then kept, so a later call
    ''' on the same instance reuses them even for another address.
    ''' </summary>
    Public _CurrentBestellungenLieferanten As List(Of KISBestellung)
    Public _CurrentBestellungenProjekt As List(Of KISBestellung)
    Public _CurrentBestellungenRegie As List(Of KISBestellung)

    ''' <summary>
    ''' The list-building methods call NewRow on this table, so it must be assigned before they run.
    ''' </summary>
    Public dt As DataTable
    ''' <summary>
    ''' Set by GetAdressKontakte; AddAdresse reads its Rows, so it must not be Nothing at that
    ''' point.
    ''' </summary>
    Public dtKontakte As DataTable

    ''' <summary>
    ''' Each entry becomes one CSV line; cells are split by ";".
    ''' </summary>
    Public DsgvoColl As New List(Of String)



    Public Sub DsgvoExport(adr As String)


        FillList()

        ' The file number 228 matches the number FillList assigns to its address.
        CSVExport(228)


    End Sub


    Private Sub FillList()

        Dim adr As New Adresse

        adr.Nummer = 228
        GetAdressKontakte(adr)
        AddAdresse(adr)

        CSVExport(adr.Nummer)

    End Sub

    Private Sub AddAdresse(AdrNummer As Adresse)
        ' Each master field becomes a two-cell row, label then value, so every label ends with ":
        ' " before the separator.
        DsgvoColl.Add("Adressnummer: " & ";" & AdrNummer.Nummer)
        DsgvoColl.Add("Anrede: " & ";" & AdrNummer.Anrede)
        DsgvoColl.Add("Suchname: " & ";" & AdrNummer.SuchName)
        DsgvoColl.Add("Name1: " & ";" & AdrNummer.Name1)
        DsgvoColl.Add("Name2: " & ";" & AdrNummer.Name2)
        DsgvoColl.Add("Name3: " & ";" & AdrNummer.Name3)
        DsgvoColl.Add("Zu Händen: " & ";" & AdrNummer.zuHänden)
        DsgvoColl.Add("Straße: " & ";" & AdrNummer.Strasse)
        ' Postcode and town share one cell, joined by a space.
        DsgvoColl.Add("PLZ / Ort: " & ";" & AdrNummer.PLZ & " " & AdrNummer.Ort)
        DsgvoColl.Add("Telefon: " & ";" & AdrNummer.Telefon)
        DsgvoColl.Add("Fax: " & ";" & AdrNummer.Fax)
        DsgvoColl.Add("Mobil: " & ";" & AdrNummer.Handy)
        DsgvoColl.Add("E-Mail: " & ";" & AdrNummer.eMail)
        DsgvoColl.Add("Website: " & ";" & AdrNummer.Website)

        DsgvoColl.Add("Bankname: " & ";" & AdrNummer.Bankname)
        DsgvoColl.Add("BLZ: " & ";" & AdrNummer.BLZ)
        DsgvoColl.Add("KontoNr: " & ";" & AdrNummer.BankKontoNummer)
        DsgvoColl.Add("IBAN: " & ";" & AdrNummer.IBAN)
        DsgvoColl.Add("BIC: " & ";" & AdrNummer.BIC)
        DsgvoColl.Add("Inhaber: " & ";" & AdrNummer.KontoInhaber)
        DsgvoColl.Add("MandatsNr: " & ";" & AdrNummer.Mandatsnummer)
        DsgvoColl.Add("Mandatsdatum: " & ";" & AdrNummer.MandatsDatum)
        DsgvoColl.Add("Lastschrift-Sequenz: " & ";" & AdrNummer.Lastschriftsequenz)
        DsgvoColl.Add("USt-IdNr.: " & ";" & AdrNummer.UStIdNr)
        DsgvoColl.Add("SteuerNr: " & ";" & AdrNummer.Steuernummer)

        ' The three-column header is written only when contacts exist; its cell names match the
        ' SQL aliases in GetAdressKontakte.
        If dtKontakte.Rows.Count > 0 Then
            DsgvoColl.Add("Kontakte_Typ" & ";" & "Kontakte_Bezeichnung" & ";" & "Kontakte_Wert")
            For Each r As DataRow In dtKontakte.Rows
                Dim Zeile As String
                ' The bracketed aliases contain dots, so these are the literal column names
                ' returned by the query, not table.column lookups.
                Zeile = (r("Kontakt.Kontakte_Typ") & ";" & r("Kontakt.Kontakte_Bezeichnung") & ";" & r("Kontakt.Kontakte_Wert"))
                DsgvoColl.Add(Zeile)
            Next
        End If
    End Sub
    Private Sub AddAuftragToList(adr As Adresse)

        Dim NewNode As New TreeNode
        Dim KisProv As New KISBaumProvider

        Dim KBT As KISBaumTag = TryCast(NewNode.Tag, KISBaumTag)
        ' The date range from 1899 to 2999 requests the data without date limits for this address
        ' number.
        _CurrentAuftragsDaten.DatenErmitteln("", #12/31/1899#, #12/31/2999#, adr.Nummer, _
                                                           KBT.MitArtikelSucheFilter, False, KisProv.ProjektAlleStatusAnzeigen)


        Dim MaterialColl As Collection = _CurrentAuftragsDaten.GetCurMaterialbedarfDetails
        If MaterialColl.Count > 0 Then
            ' Five-column header for the material rows that follow.
            DsgvoColl.Add("AuftragNr" & ";" & "Nr" & ";" & _
                          "VorgangDatum" & ";" & "Bez" & ";" & "Betrag")
            For Each item As Object In MaterialColl
                Dim NewRow As DataRow = dt.NewRow
                Dim Zeile As String
                Zeile = UtilString.NZ(MaterialColl("AuftragNr")) & ";"
                Zeile = Zeile & UtilString.NZ(MaterialColl("Nr")) & ";"
                Zeile = Zeile & UtilDate.NZ(MaterialColl("VorgangDatum")).ToString & ";"
                Zeile = Zeile & UtilString.NZ(MaterialColl("Bez")) & ";"
                Zeile = Zeile & UtilString.NZ("Betrag")

                DsgvoColl.Add(Zeile)
            Next
        End If

    End Sub

    Private Sub AddRegieToList(AdrNummer As Adresse)
        ' For each Regie type there is a three-cell summary row (designation, count present,
        ' formatted amount), then a four-column header and one row per Regie order with that
        ' order's formatted amount.
        Dim KundenRegieArten As List(Of KISRegieauftrag.RegieArt) = KISConnect.GetRegieArtenZuKunde(AdrNummer, False)
        If KundenRegieArten.Count() > 0 Then

            For Each RegieArt As KISRegieauftrag.RegieArt In KundenRegieArten

                Dim JahresUmsatz As Double = KISConnect.GetRegieJahresUmsatz(AdrNummer, False, -1, "")
                Dim NewRow As DataRow = dt.NewRow
                Dim Zeile As String = RegieArt.GetBezeichnung & ";"
                Zeile = Zeile & RegieArt.AnzahlVorhanden & ";"
                Zeile = Zeile & KISProv.GetBetragFormatted(JahresUmsatz)
                DsgvoColl.Add(Zeile)

                Dim RegieAuftragColl As List(Of KISRegieauftrag) = KISConnect.GetRegieaufträgeZuKundeUndArt(AdrNummer, RegieArt.Art, False)
                DsgvoColl.Add("Nummer" & ";" & "NummerNachArt" & ";" & "Datum" & ";" & "Umsatz")
                For Each AktRegieAuftrag As KISRegieauftrag In RegieAuftragColl

                    ' The amount is fetched again per order, now narrowed by type and order
                    ' number.
                    JahresUmsatz = KISConnect.GetRegieJahresUmsatz(AdrNummer, False, RegieArt.Art, AktRegieAuftrag.Nummer)
                    NewRow = dt.NewRow
                    Zeile = UtilString.NZ(AktRegieAuftrag.Nummer) & ";"
                    Zeile = Zeile & UtilString.NZ(AktRegieAuftrag.NummerNachArt) & ";"
                    Zeile = Zeile & UtilString.NZ(AktRegieAuftrag.GetDatum) & ";"
                    Zeile = Zeile & UtilString.NZ(KISProv.GetBetragFormatted(JahresUmsatz))
                    DsgvoColl.Add(Zeile)

                Next
            Next
        End If

    End Sub
    Private Sub AddBestellwesenToList(AdrNummer As Adresse)

        'From Projekt
        If _CurrentBestellungenProjekt Is Nothing Then
            ' Loaded only when still Nothing, so the database is queried once per instance.
            _CurrentBestellungenProjekt = KISConnect.GetBestellungen(AdrNummer, KISConnect.GetBestellungenOption.Projekt, False)
        End If

        Dim Count As Integer = _CurrentBestellungenProjekt.Count
        If Count > 0 Then
            ' A count line such as "Projekt Bestellungen: 3" comes before the header and rows.
            Dim Zeile As String = "Projekt Bestellungen: " & Count
            Dim NewRow As DataRow = dt.NewRow

            DsgvoColl.Add(Zeile)
            DsgvoColl.Add("Nummer" & ";" & "Datum")

            For Each Bestellung As KISBestellung In _CurrentBestellungenProjekt

                NewRow = dt.NewRow
                Zeile = Bestellung.Nummer & ";"
                ' ToShortDateString uses the current culture's short date pattern.
                Zeile = Zeile & Bestellung.BestellDatum.ToShortDateString()
                DsgvoColl.Add(Zeile)
            Next
        End If

        'From Regie
        If _CurrentBestellungenRegie Is Nothing Then
            _CurrentBestellungenRegie = KISConnect.GetBestellungen(AdrNummer, KISConnect.GetBestellungenOption.Regie, False)
        End If

        Count = _CurrentBestellungenRegie.Count
        If Count > 0 Then
            Dim Zeile As String = "Regie Bestellungen: " & Count
            Dim NewRow As DataRow = dt.NewRow
            DsgvoColl.Add(Zeile)
            DsgvoColl.Add("Nummer" & ";" & "Datum" & ";" & "Bezeichnung")
            For Each Bestellung As KISBestellung In _CurrentBestellungenRegie

                NewRow = dt.NewRow
                Zeile = Bestellung.Nummer & ";"
                Zeile = Zeile & Bestellung.BestellDatum.ToShortDateString()
                ' The description cell is added only when not empty, so rows under the
                ' three-column header may have two or three cells.
                If Not UtilString.IsStringLeer(Bestellung.Bezeichnung) Then
                    Zeile = Zeile & ";" & String.Format(Bestellung.Bezeichnung)
                End If
                DsgvoColl.Add(Zeile)
            Next
        End If

    End Sub

    Private Sub GetAdressKontakte(AdrNummer As Adresse)

        Dim cmd As New SqlCommand
        Dim SqlConnector As New SqlConnector

        cmd.Connection = SqlConnector.GetSqlCon
        cmd.CommandTimeout = 60
        ' The address number is passed as a parameter, not concatenated into the text. ORDER BY
        ' ZeilenNr keeps the entries in their stored sequence, and the aliases are the names
        ' AddAdresse reads back.
        cmd.CommandText = " SELECT AdrKontakt.Typ As [Kontakt.Kontakte_TypID], " & _
                               "dbo.AdrGetKontaktTypBezeichnung(AdrKontakt.Typ) As [Kontakt.Kontakte_Typ], " & _
                               "  AdrKontakt.Bezeichnung As [Kontakt.Kontakte_Bezeichnung], " & _
                               "AdrKontakt.Telefon As [Kontakt.Kontakte_Wert], " & _
                               "0 As [Kontakt.Kontakte_LetzteZeile] " & _
                               "FROM Telefon As AdrKontakt  WHERE AdrKontakt.AdrNummer=@Nummer " & _
                               " ORDER BY AdrKontakt.ZeilenNr "

        cmd.Parameters.AddWithValue("@Nummer", AdrNummer.Nummer)
        ' Replaces any earlier contact table, so only the current address's contacts remain.
        dtKontakte = SqlConnector.GetData(cmd)

    End Sub


    Private Sub CSVExport(KdNummer As Integer)

        ' Any I/O error is shown in a message box and not passed to the caller, so DsgvoExport
        ' continues either way.
        Try


            ' The folder is appended directly to DatenPfad, so that path must end with a
            ' separator.
            If Not IO.Directory.Exists(App.ProgPfad.DatenPfad & "DSGVO\") Then
                IO.Directory.CreateDirectory(App.ProgPfad.DatenPfad & "DSGVO\")
            End If

            ' Pattern "DSGVO_<number>.<yyyy-MM-dd_HH-mm-ss>.csv". The name only changes once per
            ' second, so two exports of the same number within one second give the same name.
            Dim Dateiname As String = App.ProgPfad.DatenPfad & "DSGVO\" & "DSGVO_" & KdNummer & "." & Date.Now.ToString("yyyy-MM-dd_HH-mm-ss") & ".csv"

            ' A file with the same name is deleted first, so the later export replaces it.
            If IO.File.Exists(Dateiname) Then
                IO.File.Delete(Dateiname)
            End If

            ' StreamWriter with only a path writes UTF-8 and creates or overwrites the file.
            Dim objWriter As New IO.StreamWriter(Dateiname)

            For Each line As String In DsgvoColl
                ' vbNewLine adds a carriage return and line feed after every line, including the
                ' last.
                objWriter.Write(line & vbNewLine)
            Next


            ' Closing flushes the buffered text; without it the file may stay incomplete.
            objWriter.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub
End Class
