' Provides shared helpers for the ordering module that compute printed purchase prices with
' stacked discounts, measure how far orders and goods receipts have progressed, and build
' plain-text info blocks for orders, project jobs and direct-work jobs. Percentage and status
' functions group order headers by their BestellInfo text, where an "AB " or "RG " prefix links
' headers to a project or direct-work job, and sum piece counts from BestellElemente and
' BestellWarenEin through the SqlConnector lookup helpers. Text values are passed through SqlText
' before they are put into SQL string literals. Most methods catch their own exceptions, show them
' in a message box and return 0, False, an empty string or Nothing, so callers get no exception.
Option Explicit On


Imports Quatero.Artikel.Suchen
Imports Quatero.Artikel.Daten.UtilArtikel
Imports Quatero.Warenkorb
Imports Quatero.Bestellwesen.Daten.BestellElementeTableAdapters
Imports Quatero.Basis.WPF


''' <summary>
''' Stateless apart from the lazily created table adapter, so every member is Shared except
''' GCVorgangNochNichtEingelesen, which needs an instance.
''' </summary>
Public Class DiverseFunktionen

    ''' <summary>
    ''' Backing field for objTableAdapter_Elemente; one adapter is shared by all callers in the
    ''' process once it has been created.
    ''' </summary>
    Private Shared m_objTableAdapter_Elemente As Quatero.Bestellwesen.Daten.BestellElementeTableAdapters.BestellElementeTableAdapter

    ''' <summary>
    ''' Turns Nothing into an empty string and doubles each apostrophe so the value can sit inside a
    ''' single-quoted SQL literal, e.g. Meier's becomes Meier''s.
    ''' </summary>
    Private Shared Function SqlText(ByVal Wert As String) As String
        Return If(Wert, "").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Uses objDTDetailVorlagen as a caller-held cache: when it is Nothing and a number is given,
    ''' the template table is loaded and handed back through ByRef, and later calls with that table
    ''' return its view without touching the database. With no table and an empty number the result
    ''' is Nothing; after an exception a message is shown and the function falls through to its
    ''' default return of Nothing.
    ''' </summary>
    Public Shared Function Get_ListeVorlagen(ByVal AktNummer As String, ByVal AktArt As Vorgabewerte.eArt, ByRef objDTDetailVorlagen As Basis.DataSets.tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable) As DataView
        Try
            If objDTDetailVorlagen Is Nothing AndAlso Not Basis.Datentypen.UtilString.IsStringLeer(AktNummer) Then
                Dim TA_DetailDruck As New Basis.DataSets.tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter()
                objDTDetailVorlagen = New Basis.DataSets.tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable()
                ' Order, price inquiry and complaint all load the same template set; any other
                ' kind only shows a message, but the new, empty table is still returned below.
                If AktArt = Vorgabewerte.eArt.Bestellung Then
                    TA_DetailDruck.FillBy(objDTDetailVorlagen, 90)
                ElseIf AktArt = Vorgabewerte.eArt.Preisanfrage Then
                    TA_DetailDruck.FillBy(objDTDetailVorlagen, 90)
                ElseIf AktArt = Vorgabewerte.eArt.Reklamation Then
                    TA_DetailDruck.FillBy(objDTDetailVorlagen, 90)
                Else
                    MsgBox("Keine Druckvorlage für diesen Status gefunden:" & Basis.Datentypen.UtilInt.NZ(AktArt, 0))
                End If
                ' The view is returned even when no branch filled the table, so callers must allow
                ' for an empty view.
                Return objDTDetailVorlagen.DefaultView
            ElseIf objDTDetailVorlagen IsNot Nothing Then
                Return objDTDetailVorlagen.DefaultView
            Else
                Return Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Bestimmt aufgrund der festgelegten Daten die Rabattsätze aufgerechnet den EK Preis vor Rabatt  
    ''' </summary>
    ''' <param name="rowElemente">Die aktuelle Zeile aus dem Datensatz für die Berechnung</param>
    ''' <param name="KopfSatz">Die zugeordnete Kopfzeile für die dortig hinterlegte Druckwährung</param>
    ''' <param name="EkPreiseDrucken">Auswahl, ob EkPreise gedruckt werden sollen</param>
    ''' <param name="DruckPreis">Der zu druckende Preis, abhängig von der Berechnungsart(variabel)</param>
    ''' <param name="DruckPreis2">Der zu druckende Preis, abhängig von der Berechnungsart(variabel)(2. Felder für Vergleiche)</param>
    ''' <param name="DruckPreisOhneRabatt">Der zu druckende Preis Ohne Rabatte</param>
    ''' <param name="RabattText">Berechneter  Text mit den Rabattangaben und der Berechnung</param>
    Shared Sub DruckEKErmitteln(rowElemente As DataRow, KopfSatz As DataRow, EkPreiseDrucken As Boolean, ByRef DruckPreis As Double, _
                                ByRef DruckPreis2 As Double, ByRef DruckPreisOhneRabatt As Double, ByRef RabattText As String)
        ' Computes the purchase price in the print currency from Vk1 plus the inflation surcharge,
        ' then applies up to three discounts. A positive discount lowers the price and a negative
        ' one adds a surcharge. When EkPreiseDrucken is set, the steps are described in
        ' RabattText, one line per discount. If an exception occurs, a message is shown and the
        ' ByRef outputs keep the values they had on entry.
        Try
            Dim VK1 As Double
            Dim VK2 As Double                                 'vor, oder nach Rabatt
            Dim ZUSCHLAG_VK1 As Double                    'vor, oder nach Rabatt
            Dim VK1_Zuschlag As Double
            Dim Summe As Double
            Dim Summe_2 As Double                            'Aufeinanderfolgende Summierung; z. (Preis+Rabatt)
            Dim Suma_2 As Double
            Dim Summe_3 As Double
            Dim Suma_3 As Double
            Dim MwSt As Double                             'vor, oder nach Rabatt
            Dim RabattTextLoc As String                      'vor, oder nach Rabatt
            Dim iRound As Integer                            'Verarbeitungsgenauigkeit beim Runden
            Dim Betrag As Double
            Dim Auftrag As Quatero.Basis.Waehrung
            Dim Drucken As Quatero.Basis.Waehrung                                  'vor, oder nach Rabatt

            VK1_Zuschlag = 0
            Betrag = 0
            Suma_2 = 0

            'Zus. 8 Nachkommastellen aufgrund möglicher Rundungsfehler bei der prozentualen Berechnung
            iRound = Basis.Datentypen.UtilInt.NZ(VorgabenVerwalten.globalVorgaben().Bestell_RabattRundenAuf, 2) + 8

            ' Example: Vk1 100 with TeuerungsZuschlag 0.05 gives 105 before any discount; an empty
            ' surcharge counts as 0.
            VK1 = Basis.Datentypen.UtilDouble.NZ(rowElemente.Item("Vk1"), 0) * (1 + Basis.Datentypen.UtilDouble.NZ(rowElemente.Item("TeuerungsZuschlag"))) 'vor Rabatt ohne Steuern.
            VK2 = Basis.Datentypen.UtilDouble.NZ(rowElemente.Item("Vk2"))   'nach Rabatt, aber ohne Steuern, die bei itemplate kalkuliert werden
            'Ermittlung der Währungs Tausch Tabelle (aktueller Pfad) 
            Auftrag = Basis.Waehrung.GetWaehrung(CByte(Basis.Datentypen.UtilString.NZ(KopfSatz.Item("Hauswährung"), 1)))
            Drucken = Basis.Waehrung.GetWaehrung(CByte(Basis.Datentypen.UtilString.NZ(KopfSatz.Item("Druckwährung"), 1)))

            ' Zero prices are not converted, which avoids a currency lookup for empty amounts; a
            ' converted price is rounded to 2 places.
            If Not Basis.Datentypen.UtilDouble.NumLeer(VK1) Then VK1 = Basis.Datentypen.UtilDouble.SetNachkomma(Basis.Waehrung.WährungWechseln(Auftrag, Drucken, VK1), 2)
            If Not Basis.Datentypen.UtilDouble.NumLeer(VK2) Then VK2 = Basis.Datentypen.UtilDouble.SetNachkomma(Basis.Waehrung.WährungWechseln(Auftrag, Drucken, VK2), 2)

            Betrag = Basis.Datentypen.UtilDouble.NZ(VK1, 0)
            ' Keeps the converted price before discounts for DruckPreisOhneRabatt.
            VK1_Zuschlag = Betrag    'Preis vor Rabatt
            ' Discounts are only applied when at least one of the three rates is set and there is
            ' a non-zero price; otherwise Summe stays 0 and the price is printed unchanged.
            If (Not Basis.Datentypen.UtilDouble.NumLeer(rowElemente.Item("Rabatt_2")) Or
                Not Basis.Datentypen.UtilDouble.NumLeer(rowElemente.Item("Rabatt_3")) Or
                Not Basis.Datentypen.UtilDouble.NumLeer(rowElemente.Item("Rabatt"))) And
                Not Basis.Datentypen.UtilDouble.NumLeer(VK1) Then
                ' The first rate is negated, so Rabatt 0.1 gives a factor of -0.1 and, for 105,
                ' Summe = -10.50; a negative Summe is labelled with the discount text, a positive
                ' one with the surcharge text.
                ZUSCHLAG_VK1 = Basis.Datentypen.UtilDouble.SetNachkomma(CDbl(rowElemente.Item("Rabatt") * -1), iRound)   'VOR Rabatt
                Summe = Basis.Datentypen.UtilDouble.SetNachkomma((VK1 * ZUSCHLAG_VK1), 2)   'RabattSumme VOR Rabatt
                If Summe > 0 Then 'Zuschlagsberechnung
                    RabattTextLoc = RabattTextLoc & Format(VK1, "Standard") & " " & Drucken.WKZ & " (" & Format(ZUSCHLAG_VK1 * 100, "Standard") & " % " & VorgabenVerwalten.globalVorgaben().Bestell_Zuschlag_Text & ") = " _
                           & Format(Summe, "Standard") & " " & Drucken.WKZ
                Else
                    RabattTextLoc = RabattTextLoc & Format(VK1, "Standard") & " " & Drucken.WKZ & " (" & Format(ZUSCHLAG_VK1 * 100, "Standard") & " % " & VorgabenVerwalten.globalVorgaben().Bestell_Rabatt_Text & ") = " _
                              & Format(Summe, "Standard") & " " & Drucken.WKZ
                End If


                ' The second and third rates are handled by one of two methods, chosen by the
                ' Bestell_RabattVerarbeitung setting.
                If Not Basis.Datentypen.UtilDouble.NumLeer(rowElemente.Item("Rabatt_2")) Or Not Basis.Datentypen.UtilDouble.NumLeer(rowElemente.Item("Rabatt_3")) Then
                    ' Setting 1 applies every rate to the undiscounted price and adds the results:
                    ' 105 with 10 % and 10 % gives -10.50 and -10.50, a final price of 84.00.
                    If (VorgabenVerwalten.globalVorgaben().Bestell_RabattVerarbeitung = 1) Then
                        ZUSCHLAG_VK1 = Basis.Datentypen.UtilDouble.SetNachkomma(CDbl(rowElemente.Item("Rabatt_2") * -1), iRound)  'VOR Rabatt
                        Summe_2 = Basis.Datentypen.UtilDouble.SetNachkomma((VK1 * ZUSCHLAG_VK1), 2)  'RabattSumme VOR Rabatt
                        ' Adds a line break only when the text does not already end in one, so
                        ' each discount step gets its own line.
                        If Basis.Datentypen.UtilString.Right(RabattTextLoc, 1) <> vbLf Then RabattTextLoc = RabattTextLoc & vbNewLine
                        If Summe > 0 Then 'Zuschlagsberechnung
                            RabattTextLoc = RabattTextLoc & Format(VK1, "Standard") & " " & Drucken.WKZ & " (" & Format(ZUSCHLAG_VK1 * 100, "Standard") & " % " & VorgabenVerwalten.globalVorgaben().Bestell_Zuschlag_Text & ") = " _
                                   & Format(Summe_2, "Standard") & " " & Drucken.WKZ
                        Else
                            RabattTextLoc = RabattTextLoc & Format(VK1, "Standard") & " " & Drucken.WKZ & " (" & Format(ZUSCHLAG_VK1 * 100, "Standard") & " % " & VorgabenVerwalten.globalVorgaben().Bestell_Rabatt_Text & ") = " _
                                   & Format(Summe_2, "Standard") & " " & Drucken.WKZ
                        End If
                        ' Summe_3 keeps its initial 0 when the third rate is empty, so the total
                        ' below stays correct.
                        If Not Basis.Datentypen.UtilDouble.NumLeer(rowElemente.Item("Rabatt_3")) Then
                            ZUSCHLAG_VK1 = Basis.Datentypen.UtilDouble.SetNachkomma(CDbl(rowElemente.Item("Rabatt_3") * -1), iRound)  'VOR Rabatt
                            Summe_3 = Basis.Datentypen.UtilDouble.SetNachkomma((VK1 * ZUSCHLAG_VK1), 2)  'RabattSumme VOR Rabatt
                            If Basis.Datentypen.UtilString.Right(RabattTextLoc, 1) <> vbLf Then RabattTextLoc = RabattTextLoc & vbNewLine
                            If Summe > 0 Then 'Zuschlagsberechnung
                                RabattTextLoc = RabattTextLoc & Format(VK1, "Standard") & " " & Drucken.WKZ & " (" & Format(ZUSCHLAG_VK1 * 100, "Standard") & " % " & VorgabenVerwalten.globalVorgaben().Bestell_Zuschlag_Text & ") = " _
                                       & Format(Summe_3, "Standard") & " " & Drucken.WKZ
                            Else
                                RabattTextLoc = RabattTextLoc & Format(VK1, "Standard") & " " & Drucken.WKZ & " (" & Format(ZUSCHLAG_VK1 * 100, "Standard") & " % " & VorgabenVerwalten.globalVorgaben().Bestell_Rabatt_Text & ") = " _
                                       & Format(Summe_3, "Standard") & " " & Drucken.WKZ
                            End If
                        End If
                        Summe = Summe + Summe_2 + Summe_3
                    Else
                        ' Any other setting chains the discounts, each applied to the price
                        ' already reduced: 105 with 10 % then 10 % gives -10.50, then 94.50 × -0.1
                        ' = -9.45, a final price of 85.05.
                        ZUSCHLAG_VK1 = Basis.Datentypen.UtilDouble.SetNachkomma(CDbl(rowElemente.Item("Rabatt_2") * -1), iRound)  'VOR Rabatt
                        Summe_2 = Basis.Datentypen.UtilDouble.SetNachkomma((VK1 + Summe) * ZUSCHLAG_VK1, 2)  'RabattSumme VOR Rabatt
                        If Basis.Datentypen.UtilString.Right(RabattTextLoc, 1) <> vbLf Then RabattTextLoc = RabattTextLoc & vbNewLine
                        ' Here the label is chosen from this step's own sign, and the text shows
                        ' the reduced base (VK1 + Summe) that the rate was applied to.
                        If Summe_2 > 0 Then 'Zuschlagsberechnung
                            RabattTextLoc = RabattTextLoc & Format(VK1 + Summe, "Standard") & " " & Drucken.WKZ & " (" & Format(ZUSCHLAG_VK1 * 100, "Standard") & " % " & VorgabenVerwalten.globalVorgaben().Bestell_Zuschlag_Text & ") = " _
                                   & Format(Summe_2, "Standard") & " " & Drucken.WKZ
                        Else
                            RabattTextLoc = RabattTextLoc & Format(VK1 + Summe, "Standard") & " " & Drucken.WKZ & " (" & Format(ZUSCHLAG_VK1 * 100, "Standard") & " % " & VorgabenVerwalten.globalVorgaben().Bestell_Rabatt_Text & ") = " _
                                   & Format(Summe_2, "Standard") & " " & Drucken.WKZ
                        End If
                        If Not Basis.Datentypen.UtilDouble.NumLeer(rowElemente.Item("Rabatt_3")) Then
                            ZUSCHLAG_VK1 = Basis.Datentypen.UtilDouble.SetNachkomma(CDbl(rowElemente.Item("Rabatt_3") * -1), iRound)  'VOR Rabatt
                            ' The third rate is applied to the price after the first two steps.
                            Summe_3 = Basis.Datentypen.UtilDouble.SetNachkomma((VK1 + Summe + Summe_2) * ZUSCHLAG_VK1, 2)  'RabattSumme VOR Rabatt
                            If Basis.Datentypen.UtilString.Right(RabattTextLoc, 1) <> vbLf Then RabattTextLoc = RabattTextLoc & vbNewLine
                            If Summe_3 > 0 Then 'Zuschlagsberechnung
                                RabattTextLoc = RabattTextLoc & Format(VK1 + Summe + Summe_2, "Standard") & " " & Drucken.WKZ & " (" & Format(ZUSCHLAG_VK1 * 100, "Standard") & " % " & VorgabenVerwalten.globalVorgaben().Bestell_Zuschlag_Text & ") = " _
                                       & Format(Summe_3, "Standard") & " " & Drucken.WKZ
                            Else
                                RabattTextLoc = RabattTextLoc & Format(VK1 + Summe + Summe_2, "Standard") & " " & Drucken.WKZ & " (" & Format(ZUSCHLAG_VK1 * 100, "Standard") & " % " & VorgabenVerwalten.globalVorgaben().Bestell_Rabatt_Text & ") = " _
                                       & Format(Summe_3, "Standard") & " " & Drucken.WKZ
                            End If
                        End If
                        Summe = Summe + Summe_2 + Summe_3
                    End If
                End If

            End If
            ' The text is still built but dropped when purchase prices are not to be printed, so
            ' the caller gets an empty string.
            If Not EkPreiseDrucken Then RabattTextLoc = ""
            ' Summe holds the sum of all discount amounts (negative for discounts), so the final
            ' price is the base plus Summe, rounded to 2 places, and both print price outputs get
            ' the same value.
            VK1 = Basis.Datentypen.UtilDouble.SetNachkomma(VK1 + Summe, 2)
            VK2 = VK1
            DruckPreis = VK1
            DruckPreis2 = VK1
            DruckPreisOhneRabatt = VK1_Zuschlag
            RabattText = RabattTextLoc

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the stored procedure Bestellungen_DatenCheck on the connection from SqlConnector.
    ''' CommandTimeout is in seconds, so the procedure may run for up to five hours before it is
    ''' stopped. Errors are shown as a critical message and are not passed on.
    ''' </summary>
    Public Shared Sub TabellenDatenChecken()

        Dim objCommand_check As New System.Data.SqlClient.SqlCommand
        Try
            objCommand_check.Connection = Vorgabewerte.SqlConnector.GetSqlCon
            objCommand_check.CommandType = CommandType.StoredProcedure
            objCommand_check.CommandTimeout = 18000
            objCommand_check.CommandText = "Bestellungen_DatenCheck"
            objCommand_check.ExecuteNonQuery()
            objCommand_check.Dispose()
            objCommand_check = Nothing
        Catch ex As Exception
            MsgBox("Fehler bei Tabellen Daten Checken" & ex.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the document search with the order's process number as the search key; the order ID is
    ''' passed as 0.
    ''' </summary>
    Public Shared Sub DocBoxSucheStarten(ByVal Art As Vorgabewerte.eArt, ByVal BestellVorgangsNummer As String)
        Dim AnzahlElemente As Integer
        Dim AusfuehrportOrderID As Integer = 0

        Dim Vorgang As String = BestellVorgangsNummer

        Quatero.Docbox.Allgemein.DocboxAufrufProvider.ShowSuche(1, AusfuehrportOrderID, Vorgang, "", "", "", AnzahlElemente, 0)
    End Sub

    ''' <summary>
    ''' Returns the total number of pieces needed. For "AB " info (upper or lower case) the
    ''' project's total quantity is used, for "RG " the direct-work job's total, and otherwise the
    ''' sum of Stueck over this header's elements. KopfNummer is only read when neither prefix
    ''' matches.
    ''' </summary>
    Private Shared Function GesamtStueckBenötigtInBestellung(ByVal BestellInfo As String, ByVal KopfNummer As String) As Double
        Try
            Dim NeuerAuftrag As New Quatero.Bestellwesen.Daten.BestellungAnlegen
            If Left(BestellInfo, 3).ToUpper = "AB " Then
                ' Takes up to 10 characters after the prefix as the job number, e.g. "AB 12345"
                ' gives "12345".
                NeuerAuftrag.ProjektNummer = Mid(BestellInfo, 4, 10)
                Return Basis.Datentypen.UtilDouble.NZ(NeuerAuftrag.Get_GesamtMengeAuftrag())
            ElseIf Left(BestellInfo, 3).ToUpper = "RG " Then
                NeuerAuftrag.RegieNummer = Mid(BestellInfo, 4, 10)
                Return Basis.Datentypen.UtilDouble.NZ(NeuerAuftrag.Get_GesamtMengeRegie())
            Else
                Return Basis.Datentypen.UtilDouble.NZ(Vorgabewerte.SqlConnector.DSum("Stueck", "BestellElemente", "KopfNummer='" & SqlText(KopfNummer) & "'"))
            End If
        Catch ex As Exception
            MsgBox("GesamtStueckBenötigtInBestellung: " & ex.ToString)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Sums the ordered pieces of one header, counting only elements marked as ordered
    ''' (Bestellt&lt;&gt;0). With MitMengeAusLager, pieces taken from stock count as well, so stock
    ''' coverage adds to the progress.
    ''' </summary>
    Private Shared Function GesamtStueckInBestellung(ByVal KopfNummer As String, Optional ByVal MitMengeAusLager As Boolean = False) As Double
        Dim GesamtStueck As Double
        Try
            GesamtStueck = 0
            If MitMengeAusLager Then
                GesamtStueck = Basis.Datentypen.UtilDouble.NZ(Vorgabewerte.SqlConnector.DSum("Stueck_Bestellt+LagerMenge",
                                                                                             "BestellElemente",
                                                                                             "KopfNummer='" & SqlText(KopfNummer) & "' AND Bestellt<>0"))
            Else
                GesamtStueck = Basis.Datentypen.UtilDouble.NZ(Vorgabewerte.SqlConnector.DSum("Stueck_Bestellt",
                                                                                             "BestellElemente",
                                                                                             "KopfNummer='" & SqlText(KopfNummer) & "' AND Bestellt<>0"))
            End If
            Return GesamtStueck
        Catch ex As Exception
            MsgBox("GesamtStueckInBestellung:" & ex.ToString())
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Sums the received pieces of one header from the goods-receipt table, counting only entries
    ''' marked as delivered.
    ''' </summary>
    Private Shared Function GesamtStueckInWarenEingang(ByVal KopfNummer As String) As Double
        Dim GesamtStueck As Double
        Try
            GesamtStueck = 0
            GesamtStueck = Basis.Datentypen.UtilDouble.NZ(Vorgabewerte.SqlConnector.DSum("Stueck", "BestellWarenEin", "KopfNummer='" & SqlText(KopfNummer) & "' AND Geliefert<>0"))
            Return GesamtStueck
        Catch ex As Exception
            MsgBox("GesamtStueckInWarenEingang" & ex.ToString())
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Gives the ordered share of the needed quantity in percent, rounded to 2 places and capped at
    ''' 100. It returns 0 when the Bestellung_ProzentFertigAnzeigen setting is off, when nothing is
    ''' needed, or after an error.
    ''' </summary>
    Public Shared Function BestellungAbgeschlossenInProzent(ByVal Nummer As String, ByVal Bestellinfo As String) As Double
        Dim GesamtStueckBenötigt As Double = 0
        Dim SummeInBestellung As Double = 0
        Dim CMD As String
        Dim DT As DataTable
        Try
            BestellungAbgeschlossenInProzent = 0
            If VorgabenVerwalten.globalVorgaben.Bestellung_ProzentFertigAnzeigen Then
                ' Info linked to a job (not empty, FREI or LAGER) is measured across all headers
                ' that share it, because one job may be ordered through several headers; otherwise
                ' only this header counts.
                If Basis.Datentypen.UtilString.NZ(Bestellinfo) <> "" AndAlso Basis.Datentypen.UtilString.NZ(Bestellinfo).ToUpper <> "FREI" AndAlso Basis.Datentypen.UtilString.NZ(Bestellinfo).ToUpper <> "LAGER" Then
                    CMD = ""
                    ' For linked info the job's needed quantity comes from the prefix, so the
                    ' KopfNummer of 0 is not used for "AB " or "RG " info.
                    GesamtStueckBenötigt = GesamtStueckBenötigtInBestellung(Bestellinfo, 0)
                    DT = Vorgabewerte.SqlConnector.GetData("Select Nummer From BestellKopf WHERE BestellInfo='" & SqlText(Bestellinfo) & "'")
                    ' Example: a job needing 40 pieces with two headers ordering 30 and 20 (stock
                    ' included) gives 125 %, capped to 100 below.
                    For Each Row As DataRow In DT.Rows
                        SummeInBestellung = SummeInBestellung + GesamtStueckInBestellung(CStr(Row("Nummer")), True)
                    Next
                Else
                    GesamtStueckBenötigt = GesamtStueckBenötigtInBestellung(Bestellinfo, Nummer)
                    SummeInBestellung = GesamtStueckInBestellung(Nummer, True)
                End If

                ' A zero needed quantity returns 0 and so avoids a division by zero.
                If Not Basis.Datentypen.UtilDouble.NumLeer(GesamtStueckBenötigt) Then
                    BestellungAbgeschlossenInProzent = Basis.Datentypen.UtilDouble.SetNachkomma(SummeInBestellung * 100 / GesamtStueckBenötigt, 2)
                Else
                    BestellungAbgeschlossenInProzent = 0
                End If
            End If
            If BestellungAbgeschlossenInProzent > 100 Then BestellungAbgeschlossenInProzent = 100
        Catch ex As Exception
            MsgBox("BestellungAbgeschlossenInProzent:" & ex.ToString())
            Return 0
        End Try
    End Function


    ''' <summary>
    ''' Gives the received share of the ordered pieces in percent, rounded to 2 places and capped at
    ''' 100. Headers are grouped in the same way as in BestellungAbgeschlossenInProzent. Pieces
    ''' taken from stock do not count here, because only ordered quantities can arrive. Example: 80
    ''' ordered and 20 received gives 25.
    ''' </summary>
    Public Shared Function WareneingangAbgeschlossenInProzent(ByVal Nummer As String, ByVal Bestellinfo As String) As Double
        Dim SummeInBestellung As Double = 0
        Dim SummeInWareneingang As Double = 0
        Dim CMD As String
        Dim DT As DataTable
        Try
            WareneingangAbgeschlossenInProzent = 0
            If VorgabenVerwalten.globalVorgaben.Bestellung_ProzentFertigAnzeigen Then
                If Basis.Datentypen.UtilString.NZ(Bestellinfo) <> "" AndAlso Basis.Datentypen.UtilString.NZ(Bestellinfo).ToUpper <> "FREI" AndAlso Basis.Datentypen.UtilString.NZ(Bestellinfo).ToUpper <> "LAGER" Then
                    CMD = ""
                    DT = Vorgabewerte.SqlConnector.GetData("Select Nummer From BestellKopf WHERE BestellInfo='" & SqlText(Bestellinfo) & "'")
                    For Each Row As DataRow In DT.Rows
                        SummeInBestellung = SummeInBestellung + GesamtStueckInBestellung(CStr(Row("Nummer")))
                        SummeInWareneingang = SummeInWareneingang + GesamtStueckInWarenEingang(CStr(Row("Nummer")))
                    Next
                Else
                    SummeInBestellung = GesamtStueckInBestellung(Nummer)
                    SummeInWareneingang = GesamtStueckInWarenEingang(Nummer)
                End If

                ' With nothing ordered the result stays 0 instead of dividing by zero.
                If Not Basis.Datentypen.UtilDouble.NumLeer(SummeInBestellung) Then
                    WareneingangAbgeschlossenInProzent = Basis.Datentypen.UtilDouble.SetNachkomma(SummeInWareneingang * 100 / SummeInBestellung, 2)
                Else
                    WareneingangAbgeschlossenInProzent = 0
                End If
            End If
            If WareneingangAbgeschlossenInProzent > 100 Then WareneingangAbgeschlossenInProzent = 100
        Catch ex As Exception
            MsgBox("WareneingangAbgeschlossenInProzent:" & ex.ToString())
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' True only when at least one header carries this info and each one has reached at least the
    ''' Geliefert status. With no matching header, or after an error, it returns False.
    ''' </summary>
    Public Shared Function GesamtWareneingangPrüfen(ByVal Bestellinfo As String) As Boolean
        Dim CMD As String
        Dim DT As DataTable
        Try
            CMD = "SELECT BestellStatus FROM BESTELLKOPF WHERE Bestellinfo='" & SqlText(Bestellinfo) & "'"
            DT = Vorgabewerte.SqlConnector.GetData(CMD)
            GesamtWareneingangPrüfen = True
            If DT.Rows.Count = 0 Then
                GesamtWareneingangPrüfen = False
            Else
                For Each r As DataRow In DT.Rows
                    ' The first header below Geliefert decides the result, so the loop stops
                    ' there.
                    If r.Item("Bestellstatus") < Vorgabewerte.eStatus.Geliefert Then
                        GesamtWareneingangPrüfen = False
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox("GesamtWareneingangPrüfen:" & ex.ToString())
            Return False
        End Try
    End Function

    ''' <summary>
    ''' True when a Laum_Kopf row exists for the inquiry number with a non-empty Nummer.
    ''' </summary>
    Public Shared Function IS_GCVorgang(ByVal AnfrageNummer As String) As Boolean
        Return Not Quatero.Basis.Datentypen.UtilString.IsStringLeer(Quatero.Bestellwesen.Daten.Vorgabewerte.SqlConnector.DLookUp("Nummer", "Laum_Kopf", "AnfrageNummer='" & SqlText(AnfrageNummer) & "'"))
    End Function

    ''' <summary>
    ''' True when the Datei_Empfangen field looked up for the inquiry is empty, meaning no received
    ''' file is recorded; an instance is needed because the method is not Shared.
    ''' </summary>
    Public Function GCVorgangNochNichtEingelesen(ByVal AnfrageNummer As String) As Boolean
        Return Quatero.Basis.Datentypen.UtilString.IsStringLeer(Quatero.Bestellwesen.Daten.Vorgabewerte.SqlConnector.DLookUp("Datei_Empfangen", "Laum_Kopf", "AnfrageNummer='" & SqlText(AnfrageNummer) & "'"))
    End Function

    ''' <summary>
    ''' When the own-dealer stock option is on, replaces the given article with the article that has
    ''' the same revision number and the company's own HKZ. All three ByRef values are rewritten
    ''' only when such an article is found.
    ''' </summary>
    Public Shared Sub RefArtikelPrüfen(ByRef ArtikelID As Integer, ByRef HKZ As String, ByRef BestellNr As String)
        'ArtikelID, HKZ und Bestellnummer, in Bezug des hinterlegten Revisionsstandes in die Artikeldatei prüfen
        If Quatero.Artikel.Suchen.VorgabenVerwalten.globalVorgaben.Artikel_LagerEigenenHändlerBuchen Then
            Dim Rev As String
            Rev = Basis.Datentypen.UtilString.NZ(Vorgabewerte.SqlConnector.DLookUp("RevNummer", "Artikel", "Nummer=" & ArtikelID))
            ' An article without a revision number cannot be matched, so the arguments are left as
            ' they are.
            If Basis.Datentypen.UtilString.IsStringLeer(Rev) Then Exit Sub

            Dim nuID As Integer
            nuID = Basis.Datentypen.UtilInt.NZ(Vorgabewerte.SqlConnector.DLookUp("Nummer", "Artikel",
                                                                                  "HKZ='" & SqlText(Basis.Datentypen.UtilString.NZ(Quatero.Artikel.Suchen.VorgabenVerwalten.globalVorgaben.Artikel_Eigene_HKZ)) _
                                                                                  & "' AND RevNummer='" & SqlText(Rev) & "'"))
            If Not Basis.Datentypen.UtilInt.NumLeer(nuID) Then
                ArtikelID = nuID
                HKZ = Basis.Datentypen.UtilString.NZ(Quatero.Artikel.Suchen.VorgabenVerwalten.globalVorgaben.Artikel_Eigene_HKZ)
                ' The order number is read from the new article so that ID, HKZ and number keep
                ' referring to the same article.
                BestellNr = Basis.Datentypen.UtilString.NZ(Vorgabewerte.SqlConnector.DLookUp("Bestellnr", "Artikel", "Nummer=" & ArtikelID))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the main-warehouse stock for an article; negative stock is reported as 0.
    ''' </summary>
    Public Shared Function LagerMengeBerechnen(ByVal ArtikelIdent As Integer, ByVal HKZ As String, ByVal BestellNr As String) As Double
        Dim NewLager As Double = 0
        ' Returns Nothing, which as a Double is 0, when the order number or HKZ is missing.
        If Basis.Datentypen.UtilString.IsStringLeer(BestellNr) Or Basis.Datentypen.UtilString.IsStringLeer(HKZ) Then Return Nothing
        ' Maps the article to the own-dealer article first; the parameters are ByVal, so the
        ' replacement only affects this stock lookup.
        RefArtikelPrüfen(ArtikelIdent, HKZ, BestellNr)
        Dim LagerMenge As Double = 0
        Dim Lager As New Quatero.Lager.Lager_Funktionen
        Dim DatenB As New Quatero.Lager.Lager_Funktionen.DatenBerechnen(Lager)
        ' DatenB was built on this Lager object, and its article and warehouse fields are set
        ' before GetLagerBestand reads the stock; the warehouse number falls back to 0 when the
        ' main warehouse is not set.
        Lager.Hkz = HKZ
        Lager.Bestellnr = BestellNr
        Lager.LagerNummer = Basis.Datentypen.UtilInt.NZ(Quatero.Artikel.Suchen.VorgabenVerwalten.globalVorgaben.Hauptlager, 0)
        LagerMenge = Basis.Datentypen.UtilDouble.NZ(DatenB.GetLagerBestand, 0)
        If LagerMenge < 0 Then LagerMenge = 0
        NewLager = LagerMenge
        Return NewLager
    End Function

    ''' <summary>
    ''' Creates the adapter on first access and then returns the same instance; setting Nothing
    ''' makes the next read create a new one.
    ''' </summary>
    Private Shared Property objTableAdapter_Elemente() As Quatero.Bestellwesen.Daten.BestellElementeTableAdapters.BestellElementeTableAdapter
        Get
            If m_objTableAdapter_Elemente Is Nothing Then
                m_objTableAdapter_Elemente = New Quatero.Bestellwesen.Daten.BestellElementeTableAdapters.BestellElementeTableAdapter
            End If
            Return m_objTableAdapter_Elemente
        End Get
        Set(value As Quatero.Bestellwesen.Daten.BestellElementeTableAdapters.BestellElementeTableAdapter)
            m_objTableAdapter_Elemente = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a fixed-width text table of the pieces already ordered for an info value, with one
    ''' line per HKZ and order number across all headers sharing that info. Planned (Stueck) and
    ''' ordered pieces are summed, and MAX picks one text value per group. For the Leer and Lager
    ''' sources no query runs and only the heading lines are returned.
    ''' </summary>
    Public Shared Function BestelltePositionen_EinesAuftrags(Datenquelle As Vorgabewerte.eDatenQuelle, BestellInfo As String) As String
        Dim CMD As String
        Dim InfoText As String = ""
        Dim Zeilentext As String = ""
        BestelltePositionen_EinesAuftrags = ""
        ' Only elements marked as ordered are included, and NULLs are replaced so the sums and
        ' text columns are never DBNull.
        CMD = "SELECT Sum(isnull(BestellElemente.Stueck,0)) as Stueck, Sum(isnull(BestellElemente.Stueck_Bestellt,0)) as Stueck_Bestellt, 
                                MAX(isnull(BestellElemente.BestellNummer,'')) as BestellNummer, MAX(isnull(BestellElemente.HKZ,'')) as HKZ, 
                                MAX(isnull(BestellElemente.text3,'')) as text3, MAX(Isnull(BestellElemente.text2,'')) as text2,  
                                MAX(isnull(BestellElemente.text1,'')) as text1 
                                FROM BestellElemente INNER JOIN BestellKopf ON (BestellElemente.KopfNummer=BestellKopf.Nummer)  
                                WHERE BestellKopf.BestellInfo='" & SqlText(BestellInfo) & "' AND BestellElemente.Bestellt<>0   
                                Group BY BestellElemente.HKZ, BestellElemente.BestellNummer ORDER By BestellElemente.Hkz,BestellElemente.BestellNummer"

        Dim DtBestelle As DataTable = Nothing
        If Datenquelle = Vorgabewerte.eDatenQuelle.Leer Or Datenquelle = Vorgabewerte.eDatenQuelle.Lager Then
        Else
            DtBestelle = Vorgabewerte.SqlConnector.GetData(CMD)
        End If

        Dim Datum As Date = "01.01.1900"

        InfoText = InfoText & "Bereits bestellte Positionen (kumuliert):" & vbNewLine
        ' Numbers are right-aligned in 10 columns; HKZ, order number and texts are left-aligned in
        ' 6, 16, 40 and 40. The final item is the line break, which is two characters long, so
        ' width 2 adds no padding.
        Dim formatierterText As String = String.Format("{0,10} {1,10} {2,-6} {3,-16} {4,-40} {5,-40} {6,2}", "Geplant", "Bestellt", "HKZ", "Bestellnummer", "Text1", "Text2", vbNewLine)
        InfoText = InfoText & formatierterText

        If DtBestelle IsNot Nothing Then
            For Each ZeilenText2 As DataRow In DtBestelle.Rows
                ' N2 shows the piece sums with two decimal places and group separators of the
                ' current culture, e.g. 1,234.50.
                Zeilentext = String.Format("{0, 10:N2} {1, 10:N2} {2, -6} {3, -16} {4, -40} {5, -40} {6, 2}",
                                                  ZeilenText2.Item("Stueck"), ZeilenText2.Item("Stueck_Bestellt"), ZeilenText2.Item("HKZ"),
                                                  ZeilenText2.Item("BestellNummer"), ZeilenText2.Item("Text1"), ZeilenText2.Item("Text2"), vbNewLine)
                InfoText = InfoText & Zeilentext
            Next
        End If

        BestelltePositionen_EinesAuftrags = InfoText
    End Function


    ''' <summary>
    ''' Maps a BestellInfo prefix to its data source: "AB " means project and "RG " means direct
    ''' work, and the comparison is case-sensitive. Unmatched text falls to Leer.
    ''' </summary>
    Public Shared Function GetDatenQuelleFromInfo(ByVal Info As String) As Vorgabewerte.eDatenQuelle
        Select Case Basis.Datentypen.UtilString.Left(Info, 3)
            Case "AB "
                Return Vorgabewerte.eDatenQuelle.Projekt
            Case "RG "
                Return Vorgabewerte.eDatenQuelle.Regie
            Case "Lager"
                Return Vorgabewerte.eDatenQuelle.Lager
            Case Else
                Return Vorgabewerte.eDatenQuelle.Leer
        End Select
    End Function

    ''' <summary>
    ''' Appends one order header's block to strInfo through ByRef, leaving out empty fields, and
    ''' ends the block with a line of 50 underscores.
    ''' </summary>
    Private Shared Sub Bestellungen_in_InfoAufbereiten(ByRef strInfo As String, ByVal r As clsDaten_BestellKopf_Row)
        If Not Basis.Datentypen.UtilString.IsStringLeer(r.Nummer) Then
            strInfo = strInfo & "Bestellung:  " & Basis.Datentypen.UtilString.NZ(r.Nummer) & vbNewLine & vbNewLine
        End If
        If Not Basis.Datentypen.UtilString.IsStringLeer(r.BestellDatum.ToShortDateString) Then
            strInfo = strInfo & "Bestelldatum: " & Basis.Datentypen.UtilString.NZ(r.BestellDatum.ToShortDateString) & vbNewLine
        End If
        If Not Basis.Datentypen.UtilString.IsStringLeer(r.Bezeichnung) Then
            strInfo = strInfo & "Bezeichnung: " & Basis.Datentypen.UtilString.NZ(r.Bezeichnung) & vbNewLine
        End If
        If Not Basis.Datentypen.UtilString.IsStringLeer(r.BestellStatus) Then
            ' The stored status number is shown by its enum name, e.g. the name of the
            ' eBearbeitungsStatus member with that value.
            Dim st As Vorgabewerte.eBearbeitungsStatus = CType(r.BestellStatus, Vorgabewerte.eBearbeitungsStatus)
            strInfo = strInfo & "Status: " & st.ToString & vbNewLine
        End If
        If Not Basis.Datentypen.UtilString.IsStringLeer(r.Name1) Then
            strInfo = strInfo & "Lieferant: " & Basis.Datentypen.UtilString.NZ(r.Name1) & vbNewLine
        End If
        If Not Basis.Datentypen.UtilString.IsStringLeer(r.Ort) Then
            strInfo = strInfo & "Ort: " & Basis.Datentypen.UtilString.NZ(r.Ort) & vbNewLine
        End If
        If Not Basis.Datentypen.UtilString.IsStringLeer(r.L_Name1) Then
            strInfo = strInfo & "Lieferung an: " & Basis.Datentypen.UtilString.NZ(r.L_Name1) & vbNewLine
        End If
        If Not Basis.Datentypen.UtilString.IsStringLeer(r.L_Ort) Then
            strInfo = strInfo & "Lieferung Ort: " & Basis.Datentypen.UtilString.NZ(r.L_Ort) & vbNewLine
        End If
        strInfo = strInfo & Basis.Datentypen.UtilString.RepeatString(50, "_") & vbNewLine
    End Sub


    ''' <summary>
    ''' Builds the order summary for a job. It starts with the number of linked order headers
    ''' (project or direct work) or, for the stock source, the current stock value at article
    ''' purchase price. It then adds one block per header and the cumulative position table.
    ''' </summary>
    Public Shared Function Bestell_InformationenAufbereiten(ByVal AuftragNummer As String, ByVal DatenQuelle As Vorgabewerte.eDatenQuelle) As String
        'GetInfo aufbereiten
        Dim strInfo As String = ""
        Dim Suchstring As String = ""
        Dim BestellAnzahl As Integer = 0
        Dim BKopf As clsDaten_BestellKopf

        strInfo = "Bestellungen für aktuellen Auftrag: "
        If DatenQuelle = Vorgabewerte.eDatenQuelle.Projekt Then
            ' Counts headers whose info is the prefix plus the number, e.g. job 4711 matches
            ' Bestellinfo 'AB 4711'.
            BestellAnzahl = Basis.Datentypen.UtilInt.NZ(Vorgabewerte.SqlConnector.DCount("BestellInfo", "BestellKopf", "Bestellinfo='AB " & SqlText(AuftragNummer) & "'"), 0)
            strInfo = strInfo & BestellAnzahl.ToString & vbNewLine & vbNewLine
        ElseIf DatenQuelle = Vorgabewerte.eDatenQuelle.Regie Then
            BestellAnzahl = Basis.Datentypen.UtilInt.NZ(Vorgabewerte.SqlConnector.DCount("BestellInfo", "BestellKopf", "Bestellinfo='RG " & SqlText(AuftragNummer) & "'"), 0)
            strInfo = strInfo & BestellAnzahl.ToString & vbNewLine & vbNewLine
        ElseIf DatenQuelle = Vorgabewerte.eDatenQuelle.Lager Then
            Dim lngWert As Double = 0
            Dim Lager As New Quatero.Lager.Lager_Funktionen
            Dim DatenB As New Quatero.Lager.Lager_Funktionen.DatenBerechnen(Lager)
            ' The stock case replaces the heading text instead of adding the count after it.
            strInfo = "Aktueller Lagerwert: "
            lngWert = DatenB.GetLagerWert(Quatero.Lager.Lager_Funktionen.DatenBerechnen.WertAls.ArtikelEk)
            strInfo = strInfo & FormatCurrency(lngWert, 2) & vbNewLine & vbNewLine
        End If
        BKopf = New clsDaten_BestellKopf(AuftragNummer)
        ' Header blocks and the position table are only added when BestellungenEinesAuftrags
        ' reports rows.
        If BKopf.BestellungenEinesAuftrags(DatenQuelle) Then
            For Each r As clsDaten_BestellKopf_Row In BKopf.Rows
                Bestellungen_in_InfoAufbereiten(strInfo, r)
            Next
            ' The first header's info decides the data source and filter for the position table,
            ' so all headers are assumed to share that info.
            strInfo = strInfo & BestelltePositionen_EinesAuftrags(GetDatenQuelleFromInfo(BKopf.Rows(0).BestellInfo), BKopf.Rows(0).BestellInfo)
            strInfo = strInfo & Basis.Datentypen.UtilString.RepeatString(50, "_") & vbNewLine & vbNewLine
        End If
        Return strInfo
    End Function

    ''' <summary>
    ''' Returns a text block describing a project job, or an empty string when the job does not
    ''' exist or an error occurs.
    ''' </summary>
    Public Shared Function Projekt_InformationenAufbereiten(ByVal Nummer As String) As String
        'GetInfo aufbereiten
        Try

            Dim strInfo As String = ""
            If Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.AuftragExist(Nummer) Then
                Dim projekt As New Quatero.Projektauftrag.Datenzugriff.clsProjektauftrag(Nummer)
                strInfo = "Projekt: " & Nummer & vbNewLine & vbNewLine
                If Not Basis.Datentypen.UtilString.IsStringLeer(projekt.Projektbezeichnung) Then
                    strInfo = strInfo & "Bezeichnung: " & Basis.Datentypen.UtilString.NZ(projekt.Projektbezeichnung) & vbNewLine
                End If
                ' The status is shown by its name, and the last change date by its short date
                ' form.
                If Not Basis.Datentypen.UtilString.IsStringLeer(projekt.AuftragStatus.ToString) Then
                    strInfo = strInfo & "Status: " & Basis.Datentypen.UtilString.NZ(projekt.AuftragStatus.ToString) & vbNewLine
                End If
                If Not Basis.Datentypen.UtilString.IsStringLeer(projekt.Kurzinformation) Then
                    strInfo = strInfo & "Kurzinfo: " & Basis.Datentypen.UtilString.NZ(projekt.Kurzinformation) & vbNewLine
                End If
                If Not Basis.Datentypen.UtilString.IsStringLeer(projekt.Gewerk) Then
                    strInfo = strInfo & "Gewerk: " & Basis.Datentypen.UtilString.NZ(projekt.Gewerk) & vbNewLine
                End If
                If Not Basis.Datentypen.UtilString.IsStringLeer(projekt.LetzteAenderung.ToString()) Then
                    strInfo = strInfo & "Geändert: " & Basis.Datentypen.UtilString.NZ(projekt.LetzteAenderung.ToShortDateString()) & vbNewLine
                End If
                If Not Basis.Datentypen.UtilString.IsStringLeer(projekt.Sachbearbeiter) Then
                    strInfo = strInfo & "Sachbearbeiter: " & Basis.Datentypen.UtilString.NZ(projekt.Sachbearbeiter.ToString) & vbNewLine
                End If
                strInfo = strInfo & Basis.Datentypen.UtilString.RepeatString(50, "_") & vbNewLine
            End If
            Return strInfo
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return String.Empty
        End Try

    End Function

    ''' <summary>
    ''' Returns a text block describing a direct-work job and its position info, or an empty string
    ''' when the job cannot be read or an error occurs.
    ''' </summary>
    Public Shared Function Regie_InformationenAufbereiten(ByVal Nummer As String) As String
        'GetInfo aufbereiten
        Try

            Dim strInfo As String = ""
            Dim regieDaten As New Quatero.RegieDaten.Daten(Nummer)
            If regieDaten.AuftragLesen Then
                strInfo = "Vorgang: " & Nummer & vbNewLine & vbNewLine
                If Not Basis.Datentypen.UtilString.IsStringLeer(regieDaten.clsRegieauftrag.Auftrag.Bezeichnung) Then
                    strInfo = strInfo & "Bezeichnung: " & regieDaten.clsRegieauftrag.Auftrag.Bezeichnung & vbNewLine
                End If
                If Not Basis.Datentypen.UtilString.IsStringLeer(regieDaten.clsRegieauftrag.Auftrag.ABA_Status) Then
                    strInfo = strInfo & "Status: " & regieDaten.clsRegieauftrag.Auftrag.ABA_Status & vbNewLine
                End If
                If Not Basis.Datentypen.UtilString.IsStringLeer(regieDaten.clsRegieauftrag.Auftrag.SonderBemerkung) Then
                    strInfo = strInfo & "Kurzinfo: " & regieDaten.clsRegieauftrag.Auftrag.SonderBemerkung & vbNewLine
                End If
                If Not Basis.Datentypen.UtilString.IsStringLeer(regieDaten.clsRegieauftrag.Auftrag.Gewerk) Then
                    strInfo = strInfo & "Gewerk: " & regieDaten.clsRegieauftrag.Auftrag.Gewerk & vbNewLine
                End If
                If Not Basis.Datentypen.UtilString.IsStringLeer(regieDaten.clsRegieauftrag.Auftrag.Kostenstelle_1) Then
                    strInfo = strInfo & "Kostenstelle 1: " & regieDaten.clsRegieauftrag.Auftrag.Kostenstelle_1.ToString() & vbNewLine
                End If
                If Not Basis.Datentypen.UtilString.IsStringLeer(regieDaten.clsRegieauftrag.Auftrag.Kostenstelle_2) Then
                    strInfo = strInfo & "Kostenstelle 2: " & regieDaten.clsRegieauftrag.Auftrag.Kostenstelle_2.ToString() & vbNewLine
                End If
                If Not Basis.Datentypen.UtilString.IsStringLeer(regieDaten.clsRegieauftrag.Auftrag.ErfassungsDatum.ToString()) Then
                    strInfo = strInfo & "Erfasst: " & regieDaten.clsRegieauftrag.Auftrag.ErfassungsDatum.ToShortDateString() & vbNewLine
                End If
                If Not Basis.Datentypen.UtilString.IsStringLeer(regieDaten.clsRegieauftrag.Auftrag.RechnungsDatum.ToString()) Then
                    strInfo = strInfo & "Gedruckt: " & regieDaten.clsRegieauftrag.Auftrag.RechnungsDatum.ToShortDateString() & vbNewLine
                End If
                If Not Basis.Datentypen.UtilString.IsStringLeer(regieDaten.clsRegieauftrag.Auftrag.Sachbearbeiter) Then
                    strInfo = strInfo & "Sachbearbeiter: " & regieDaten.clsRegieauftrag.Auftrag.Sachbearbeiter.ToString() & vbNewLine
                End If

                strInfo = strInfo & Basis.Datentypen.UtilString.RepeatString(50, "_") & vbNewLine
                ' Each position info is written as description and value directly joined, one per
                ' line; missing parts become empty strings.
                Dim pi As Collection = regieDaten.clsRegieauftrag.PositionsInfosLesen
                For Each posi As Quatero.RegieDaten.PositionenInfo_Strukt In pi
                    strInfo = strInfo & Basis.Datentypen.UtilString.NZ(posi.Beschreibung, "") & Basis.Datentypen.UtilString.NZ(posi.Wert, "") & vbNewLine
                Next
            End If
            Return strInfo
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return String.Empty
        End Try
    End Function


    ''' <summary>
    ''' Starts the program context from the command-line arguments and publishes the logged-in user
    ''' for access-right checks.
    ''' </summary>
    Public Shared Sub ProgInit()
        Dim myProgInit As New Quatero.Basis.ProgInit(System.Environment.GetCommandLineArgs())
        ' Visual styles are switched on before Init runs, so any Windows Forms dialog shown during
        ' initialisation already uses them.
        System.Windows.Forms.Application.EnableVisualStyles()
        myProgInit.Init()
        ' The user ID is only available after Init, so it is copied afterwards.
        Quatero.Basis.ZugriffRecht.CurrentUserId = myProgInit.CurrentUserID
    End Sub
End Class
