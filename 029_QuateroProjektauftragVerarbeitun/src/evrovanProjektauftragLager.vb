' Books stock movements for the lines of a project order returned by FillZuBuchen and can mirror
' them as cost-monitoring postings. TMPAuftrag_LagerMengePruefen_TabVerarbeiten fills a temporary
' table and looks up each line's article by BestellNr and HKZ. It then books MengeZugang into one
' store and Menge out of another through a single reused Lager.Buchen object, stores the booking
' IDs on the row and through LagerbuchungVermerken, and writes the row back. An optional delegate
' receives progress calls: one before the loop, one for each found article and one at the end.
Option Compare Text
Imports Quatero.Basis.Vorgaben
Imports System.Data.SqlClient
Imports Quatero.Kostenueberwachung.Datenzugriff

Public Class evrovanProjektauftragLager
    Inherits Datenzugriff.evrovanProjektauftragLager


    ''' <summary>
    ''' Receives the running number, the table's row count and the current row; the start and end
    ''' calls pass Nothing as the row.
    ''' </summary>
    Public Delegate Sub NotifyVerarbeitePosition(ByVal LfdNr As Integer, ByVal TotalCount As Integer, ByVal Row As Datenzugriff.tblTMPAuftrag_LagerMengePruefen.TMPAuftrag_LagerMengePruefenRow)

    Public Shared Sub TMPAuftrag_LagerMengePruefen_TabVerarbeiten(ByVal Con As System.Data.SqlClient.SqlConnection, ByVal Eingrenzung As Datenzugriff.clsBuchungEingrenzung, ByVal NotifyDelegate As NotifyVerarbeitePosition)
        Dim AdTMP As New Datenzugriff.tblTMPAuftrag_LagerMengePruefenTableAdapters.TMPAuftrag_LagerMengePruefenTableAdapter(Con)
        Dim TabTMP As New Datenzugriff.tblTMPAuftrag_LagerMengePruefen.TMPAuftrag_LagerMengePruefenDataTable
        Dim ArtikelSatz As Artikel.Daten.ArtikelSatzVerarbeiten
        ' Template for the cost-posting remark; [DATUM] is replaced once below, while [HKZ],
        ' [BestellNummer] and [Kurztext] are replaced per row.
        Dim BuchungsBemerkung As String = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("AUFT_Text_FürOÜ_Buchung", "Buchung aus Projekt [DATUM]" & vbNewLine & "[HKZ] [BestellNummer] [Kurztext]")
        Dim KostenBuchungsBemerkung As String = ""
        ' Created on the first row that needs a cost posting, so no instance exists in this method
        ' when cost monitoring is off.
        Dim oKostenüberwachungAufrufStoredProcs As KostenüberwachungAufrufStoredProcs = Nothing
        ' A single booking object serves every row and both directions, so a property not set for
        ' a row keeps the value from an earlier row.
        Dim BuchenObj As New Lager.Buchen(True)
        Dim BuchungsID As Integer
        Dim I As Integer
        Dim BuchungsDatum As Date

        BuchungsDatum = Eingrenzung.LagerBuchungsdatum
        ' The date appears as two-digit day, two-digit month and four-digit year, separated by
        ' dots.
        BuchungsBemerkung = Replace(BuchungsBemerkung, "[DATUM]", Format(BuchungsDatum, "dd.MM.yyyy"))

        AdTMP.FillZuBuchen(TabTMP, Eingrenzung.ProgID, Eingrenzung.AuftragNr, Eingrenzung.AuftragStatus, Eingrenzung.SonstKey, True)
        Dim KlasseAuftragDaten As New clsProjektauftrag
        ' The order is loaded once; only its Kommission is used, for every booking.
        KlasseAuftragDaten.SetAuftragDaten(Eingrenzung.AuftragNr)

        ArtikelSatz = New Artikel.Daten.ArtikelSatzVerarbeiten

        If Not NotifyDelegate Is Nothing Then
            Try
                ' Exceptions from the callback are swallowed so a failing progress display cannot
                ' stop the booking run.
                NotifyDelegate.Invoke(0, TabTMP.Rows.Count, Nothing)
            Catch ex As Exception

            End Try
        End If

        For Each RowTMP As Datenzugriff.tblTMPAuftrag_LagerMengePruefen.TMPAuftrag_LagerMengePruefenRow In TabTMP.Rows
            I += 1

            ArtikelSatz.BestellNr = RowTMP.BestellNr
            ArtikelSatz.HKZ = RowTMP.HKZ
            ArtikelSatz.EinkaufBerechnen = True
            ' If the exact-match lookup returns 0 or less, the row gets no progress call, no
            ' booking and no update.
            If ArtikelSatz.OpenTabelleForBestellNummerSuche("=") > 0 Then

                If Not NotifyDelegate Is Nothing Then
                    Try
                        NotifyDelegate.Invoke(I, TabTMP.Rows.Count, RowTMP)
                    Catch ex As Exception

                    End Try
                End If

                RowTMP.BeginEdit()
                ArtikelSatz.ReadFirst()

                ' The article, order, Kommission and date fields of BuchenObj are refreshed for
                ' this row only when LagerBuchen is set.
                If Eingrenzung.LagerBuchen = True Then
                    BuchenObj.BuchEk = RowTMP.EK
                    BuchenObj.ArtikelID = ArtikelSatz.m_ArtikelSatz.ArtikelID
                    BuchenObj.HKZ = RowTMP.HKZ
                    BuchenObj.BestellNr = RowTMP.BestellNr
                    BuchenObj.AbgangsOrt = "Auftrag: " & RowTMP.AuftragNr
                    If KlasseAuftragDaten.Kommission = "" Then
                        BuchenObj.Kommission = "keine"
                    Else
                        ' An empty Kommission is booked as "keine"; any other value is cut to its
                        ' first 30 characters.
                        BuchenObj.Kommission = Left(KlasseAuftragDaten.Kommission, 30)
                    End If
                    BuchenObj.VerkaufAddieren = True
                    BuchenObj.LagerBuchen = True
                    BuchenObj.LieferscheinNr = "Auftrag " & RowTMP.AuftragNr
                    BuchenObj.BuchDatum = BuchungsDatum
                End If

                If Eingrenzung.KostenüberwachungBuchen = True Then
                    If oKostenüberwachungAufrufStoredProcs Is Nothing Then
                        oKostenüberwachungAufrufStoredProcs = New KostenüberwachungAufrufStoredProcs
                        oKostenüberwachungAufrufStoredProcs.Connection = Con
                    End If

                    ' The remark is rebuilt from the template for each row so that placeholders
                    ' from the previous row do not remain.
                    KostenBuchungsBemerkung = BuchungsBemerkung
                    KostenBuchungsBemerkung = Replace(KostenBuchungsBemerkung, "[HKZ]", RowTMP.HKZ)
                    KostenBuchungsBemerkung = Replace(KostenBuchungsBemerkung, "[BestellNummer]", RowTMP.BestellNr)
                    KostenBuchungsBemerkung = Replace(KostenBuchungsBemerkung, "[Kurztext]", (ArtikelSatz.m_ArtikelSatz.Text1 & " " & ArtikelSatz.m_ArtikelSatz.Text2))
                End If

                ' The incoming booking needs either flag and a positive MengeZugang; a zero or
                ' negative quantity books nothing.
                If (Eingrenzung.LagerZugangBuchen OrElse Eingrenzung.LagerZuAbgangBuchen) AndAlso RowTMP.MengeZugang > 0 Then
                    'Für Menge-Zugang einbuchen
                    BuchenObj.BuchDatum = BuchungsDatum
                    BuchenObj.Lager = Eingrenzung.LagerFürZugang
                    BuchenObj.BuchMenge = RowTMP.MengeZugang
                    BuchenObj.BuchungsArt = Lager.Buchen.BuchArt.Zugang
                    BuchenObj.Buchen(False)

                    ' The ID is read from AbgangID for both the incoming and the outgoing booking.
                    BuchungsID = BuchenObj.AbgangID
                    RowTMP.LagerZugangBuchungID = BuchungsID

                    LagerbuchungVermerken(Con, Eingrenzung.AuftragNr, Eingrenzung.SonstKey, Eingrenzung.AuftragStatus, BuchungsID, RowTMP.LfdZaehler, RowTMP.UPos_LfdNr)

                    If Eingrenzung.KostenüberwachungBuchen = True Then
                        ' The incoming quantity is posted with its sign flipped, at the article's
                        ' EK: MengeZugang 3 posts -3, while an outgoing Menge of 3 below posts +3.
                        oKostenüberwachungAufrufStoredProcs.AddBuchung("P", Eingrenzung.AuftragNr, Eingrenzung.KostenüberwachungBuchungsDatum, 1, Eingrenzung.KostenüberwachungKST, 2, ArtikelSatz.m_ArtikelSatz.EK, -RowTMP.MengeZugang, KostenBuchungsBemerkung, "")
                    End If
                End If

                ' With LagerZuAbgangBuchen and both quantities positive, one row gets both an
                ' incoming and an outgoing booking, each recorded separately.
                If Eingrenzung.LagerAbgangBuchen OrElse Eingrenzung.LagerZuAbgangBuchen Then
                    'Für Menge-Abgang einbuchen
                    If RowTMP.Menge > 0 Then
                        BuchenObj.BuchDatum = BuchungsDatum
                        BuchenObj.Lager = Eingrenzung.LagerFürAbgang
                        BuchenObj.BuchMenge = RowTMP.Menge
                        BuchenObj.BuchungsArt = Lager.Buchen.BuchArt.Abgang
                        BuchenObj.Buchen(False)

                        BuchungsID = BuchenObj.AbgangID
                        RowTMP.LagerAbgangBuchungID = BuchungsID

                        LagerbuchungVermerken(Con, Eingrenzung.AuftragNr, Eingrenzung.SonstKey, Eingrenzung.AuftragStatus, BuchungsID, RowTMP.LfdZaehler, RowTMP.UPos_LfdNr)

                        If Eingrenzung.KostenüberwachungBuchen = True Then
                            oKostenüberwachungAufrufStoredProcs.AddBuchung("P", Eingrenzung.AuftragNr, Eingrenzung.KostenüberwachungBuchungsDatum, 1, Eingrenzung.KostenüberwachungKST, 2, ArtikelSatz.m_ArtikelSatz.EK, +RowTMP.Menge, KostenBuchungsBemerkung, "")
                        End If
                    End If
                End If

                RowTMP.EndEdit()
                ' Each row is saved right after it is processed, so rows already finished keep
                ' their booking IDs if a later row throws.
                AdTMP.Update(RowTMP)
            End If


        Next

        If Not NotifyDelegate Is Nothing Then
            Try
                ' The last call passes Nothing as the row, which marks the end of the run.
                NotifyDelegate.Invoke(I + 1, TabTMP.Rows.Count, Nothing)
            Catch ex As Exception

            End Try
        End If
    End Sub
End Class
