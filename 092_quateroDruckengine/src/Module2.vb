' Prints or previews dunning letters (Mahnungen) for the customers selected on one computer, and
' supplies address providers that expose a project order's address groups to the print layer.
' DebiVerw_MahnungDrucken first checks that the template exists. When the global
' Mahnung_PostanschriftAusQuellvorgang switch is on, it walks the selection per customer and
' queues one evrovanMahnungDatenProvider per distinct postal address, taken from the source
' Regieauftrag or Projektauftrag, on a clsDruckAllgemein. If the switch is off or that pass queued
' nothing, it queues one provider per customer number instead and closes the print loop with
' EndeDruckschleife. The four clsProjektauftragAdresse…LLProvider classes each bind a
' clsBaseAdressenLLProvider to one address group of an order through SetAuftragNr, which their
' full constructors call after setting the prefix. Option Compare Text makes the string
' comparisons here case-insensitive.
Option Compare Text

Imports Quatero.Basis.Datenbank.SqlConnect
Imports Quatero.Basis.Datentypen.evrovanConvert
Imports Quatero.Basis.evrovanKonzern
Imports Quatero.Basis.Vorgaben
Imports quatero.Druckengine.Interfaces
Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.ProjektRegieauftrag.Basis

''' <summary>
''' DebitorenverwaltungMahnungenDrucken.
''' Diese Klasse stellt alle Funktionen zur Verfügung um Mahnungen zu Druken oder als Vorschau zu zeigen.
''' </summary>
Public Class evrovanMahnungenDrucken

    'Delegates
    Public Delegate Sub MahnungGedruckt(ByVal KdNr As Integer)

    ''' <summary>
    ''' These paths are handed to every clsDruckAllgemein created below in the order Datenpfad,
    ''' LokalerPfad, which is the reverse of this class's constructor parameters.
    ''' </summary>
    Private strLokalerPfad, strDatenpfad As String

    ''' <summary>
    ''' Only stores the two paths. No database access or print object is created until
    ''' DebiVerw_MahnungDrucken runs.
    ''' </summary>
    Sub New(ByVal LokalerPfad As String, ByVal Datenpfad As String)
        strLokalerPfad = LokalerPfad
        strDatenpfad = Datenpfad
    End Sub

    ''' <summary>
    ''' Druckt eine oder mehrere Mahnungen.
    ''' </summary>
    ''' <param name="blnVorschau">True für Dokumentenvorschau.</param>
    ''' <param name="Vorlage">Speichernummer der Vorlage.</param>
    ''' <param name="Sachbearbeiter">NameS der Sachbearbeiter.</param>
    ''' <param name="RechnerId">lokale Rechner Id, um die richtige DebiVerw_MahnungDrucken_Auswahl Eintäge zu wählen.</param>
    ''' <param name="datLetzteFrist">Es wird je nach Adressdaten Mahnart 1.2,3 das Allgemeine_Festtexte-Datum "LetzteFrist" ausgegeben. </param>
    ''' <param name="datLetztZahlungseingang">Es wird je nach Adressdaten Mahnart 1.2,3 das Allgemeine_Festtexte-Datum "LetzteFrist" ausgegeben. </param>
    ''' <param name="CallBack">Parameter KdNr</param>
    ''' <param name="CallBackVorschauGeschlossen">Parameter Status</param>
    ''' <returns>Gibt bei normalen Druck oder durch Job eine True, bei Einzelvorschau eine False zurück. Das Ereignis CallBackVorschauGeschlossen sollte behandelt werden.</returns>
    ''' <remarks>Datum erst ab 01.07.1993.</remarks>
    Public Function DebiVerw_MahnungDrucken(ByVal blnVorschau As Boolean,
                                            ByVal Vorlage As Integer,
                                            ByVal Sachbearbeiter As String,
                                            ByVal RechnerId As String,
                                            ByVal datLetzteFrist As Date,
                                            ByVal datLetztZahlungseingang As Date,
                                            ByVal CallBack As MahnungGedruckt,
                                            ByVal CallBackVorschauGeschlossen As clsLLDruckDatenEmpfänger.VorschauClosedEventHandler) _
                                            As Boolean

        ' tabVorlage is used only to confirm that the template exists. tab receives the distinct
        ' customer numbers for the per-customer pass.
        Dim tabVorlage, tab As DataSet
        Dim objDruck As clsDruckAllgemein
        Dim objDatenprovider As evrovanMahnungDatenProvider
        ' Stays True until the first data provider is queued. Only that first provider, across
        ' both passes, gets EloFrageBereitsgestellt set to False; every later provider is left
        ' untouched.
        Dim blnEloFrage As Boolean = True
        ' Set as soon as the per-address pass queues any document. It decides below whether the
        ' method returns False early or goes on to the per-customer pass.
        Dim blnAlleBereitsAuf0 As Boolean = False
        Dim tabPostadressen As DataTable
        Dim objAdressProviderBase As clsBaseAdressenLLProvider
        Dim objProjektAuftrag As clsProjektauftrag
        Dim objRegieauftrag As clsRegieauftrag
        Dim cmdDelete As SqlClient.SqlCommand
        Dim tabVorgänge As DataTable

        'Formular einlesen
        tabVorlage = OpenDataset(GetSqlConNeu, "SELECT * FROM Auftrag_Formular_Neu " &
                                                "WHERE FormNummer=" & Vorlage & " AND FormStatus=130")
        'Sicherheitsabfrage
        If tabVorlage.Tables(0).Rows.Count = 0 Then
            ' The template is only accepted with FormStatus 130 as well as a matching number. If
            ' there is no match, nothing is queued and the caller gets False.
            MsgBox("Fehler in der Tabelle Auftrag_Formular_Neu. Vorlage konnte nicht gefunden werden!", MsgBoxStyle.Exclamation)
            Return False
        End If

        'Datenquelle öffnen - erst KdNr mit NUR 1 Vorgängenummer 
        'und NUR mit verschiedenen Adressdaten neu aufsetzen
        'dann alle KdNr mit verbliebene/n Vorgängenummer/n aufführen
        If Quatero.Basis.Globals.Mahnung_PostanschriftAusQuellvorgang Then
            'Das Ziel ist, je eine Mahnung pro Quellvorgang ausführen, wenn es mehrere Quellvorgänge
            'RechnungVon = 0 (und Regieauftrag existiert)   -> Regieauftrag
            'bei 1 und Projektauftrag existiert  -> Projektauftrag
            tabPostadressen = OpenDataset(GetSqlConNeu, "SELECT A.KdNr, MAX(Rech.VorgNr) AS VorgNr, MAX(Rech.RechNr) AS RechNr, MAX(Rech.RechnungVon) AS RechVon, COUNT(A.KdNr) AS AnzahlVorgänge " &
                                                "FROM DebiVerw_MahnungDrucken_Auswahl AS A INNER JOIN " &
                                                "DebiVerw_Rechnungen AS Rech ON A.RechNr = Rech.RechNr " &
                                                "WHERE A.RechnerId='" & Replace(RechnerId, "'", "''") & "' AND " &
                                                "((Rech.RechnungVon=0 AND EXISTS(SELECT Kleinteilkopf.Nummer FROM Kleinteilkopf WHERE Kleinteilkopf.Nummer=Rech.VorgNr)) OR " &
                                                "(Rech.RechnungVon=1 AND EXISTS(SELECT Auftrag.AuftragNr FROM Auftrag WHERE Auftrag.AuftragNr=Rech.VorgNr))) GROUP BY A.KdNr").Tables(0)

            ' objProjektAuftrag acts as a one-entry cache in the loops below. Starting it as
            ' Nothing forces the first project row to load its own order.
            objProjektAuftrag = Nothing
            objRegieauftrag = Nothing
            ' The grouped query gives one row per customer. AnzahlVorgänge counts the selected
            ' invoices whose source Kleinteilkopf (RechnungVon 0) or Auftrag (RechnungVon 1)
            ' exists. The MAX columns describe a real invoice only when that count is 1. Example:
            ' a customer with invoices R1 and R2 gets AnzahlVorgänge 2 and goes to the grouping
            ' branch.
            If tabPostadressen.Rows.Count > 0 Then

                ' Prepares a statement keyed by customer, invoice and order number for this
                ' computer's selection. The loops below fill in the three values for each row they
                ' take into a letter.
                cmdDelete = New SqlClient.SqlCommand
                cmdDelete.Connection = GetSqlCon()


                ' RechnerId is inlined with its single quotes doubled so that it stays inside the
                ' SQL literal. The three per-row keys are passed as parameters.
                cmdDelete.CommandText = "DELETE FROM DebiVerw_MahnungDrucken_Auswahl " &
                                     "WHERE RechnerId='" & Replace(RechnerId, "'", "''") &
                                     "' AND KdNr=@KdNr AND RechNr=@RechNr AND VorgNr=@VorgNr"

                ' Invoice and order numbers are declared as NVarChar of size 10, and the customer
                ' number as Int.
                cmdDelete.Parameters.Add("@KdNr", SqlDbType.Int)
                cmdDelete.Parameters.Add("@RechNr", SqlDbType.NVarChar, 10)
                cmdDelete.Parameters.Add("@VorgNr", SqlDbType.NVarChar, 10)


                'Parameter setzen
                objDruck = New clsDruckAllgemein(IIf(blnVorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.MinAusgabeModus, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), strDatenpfad, strLokalerPfad)
                ' Preview uses MinAusgabeModus, otherwise Drucken. The caller's preview-closed
                ' handler is passed through to the print object before any document is added.
                objDruck.CallBackVorschauGeschlossen = CallBackVorschauGeschlossen

                ' Each customer row is either grouped by address, when it has more than one
                ' invoice, or handled directly from its single invoice's source order.
                For Each row As DataRow In tabPostadressen.Rows

                    If row("AnzahlVorgänge") > 1 Then
                        Dim zeilen As Integer
                        ' Reloads every selected invoice of this customer without grouping. KdNr
                        ' is appended as a plain number, and RechnerId is quoted as in the grouped
                        ' query.
                        tabVorgänge = OpenDataset("SELECT A.KdNr, Rech.VorgNr AS VorgNr, Rech.RechNr, Rech.RechnungVon FROM DebiVerw_MahnungDrucken_Auswahl AS A INNER JOIN " &
                                                "DebiVerw_Rechnungen AS Rech ON A.RechNr = Rech.RechNr " &
                                                "WHERE A.RechnerId='" & Replace(RechnerId, "'", "''") & "'" & " AND A.KdNr=" & row("KdNr")).Tables(0)

                        'zurücksetzen
                        While tabVorgänge.Rows.Count > 0
                            ' Each pass of the outer While builds one letter. The first invoice
                            ' still in the table fixes the primary address, and every later
                            ' invoice with an equal address joins it. Example: invoices A (address
                            ' X), B (Y), C (X). Pass one takes A, skips B, takes C and queues [A,
                            ' C]. Pass two takes B and queues [B]. The table is then empty.
                            Dim objPrimaryAdressDaten As clsBaseAdresse = Nothing
                            ' The index restarts at 0 for each pass. Removing a row shifts the
                            ' rest down, so the index advances only past rows that are left for a
                            ' later pass.
                            zeilen = 0
                            ' Collects the invoice numbers that share this pass's address. The
                            ' list goes to the data provider as the letter's invoices.
                            Dim liste As New List(Of String)
                            ' Cleared per pass so that each letter gets its own address provider,
                            ' created on the pass's first row.
                            objAdressProviderBase = Nothing
                            While zeilen < tabVorgänge.Rows.Count
                                Dim rowAktuell As DataRow = tabVorgänge.Rows(zeilen)

                                'auf Projektauftrag/-Regieauftrag überprüfen
                                If objAdressProviderBase Is Nothing Then
                                    ' Built from the customer number with the AnschriftEmpfänger
                                    ' prefix. The branches below then set its order address row,
                                    ' zuHänden and, for projects, VertretenDurch.
                                    objAdressProviderBase = New clsBaseAdressenLLProvider(1, rowAktuell("KdNr"), "AnschriftEmpfänger")
                                End If

                                '---------------------------REGIEAUFTRAG---------------------
                                If rowAktuell("RechnungVon") = 0 Then
                                    ' The Regieauftrag is loaded for every RechnungVon 0 row,
                                    ' including rows that are only compared against the primary
                                    ' address.
                                    objRegieauftrag = New clsRegieauftrag(rowAktuell("VorgNr"))

                                    If objPrimaryAdressDaten Is Nothing Then
                                        'zum Vergleich die Primary-Adresse abspeichern
                                        objPrimaryAdressDaten = objRegieauftrag.Adresse1

                                        ' The Regie address row is handed to the provider.
                                        ' zuHänden is copied only when the order's ZuHändenDrucken
                                        ' flag is set; otherwise it is blanked.
                                        objAdressProviderBase.objRegieAdrRow = objRegieauftrag.Adresse1.objRow
                                        If objRegieauftrag.RegieDaten.ZuHändenDrucken = True Then
                                            objAdressProviderBase.zuHänden = objRegieauftrag.Adresse1.ZuHaenden
                                        Else
                                            objAdressProviderBase.zuHänden = ""
                                        End If
                                        liste.Add(rowAktuell("RechNr").ToString)

                                        ' The key parameters are overwritten for each row taken
                                        ' into the letter, so they hold the last row consumed.
                                        cmdDelete.Parameters("@KdNr").Value = rowAktuell("KdNr")
                                        cmdDelete.Parameters("@RechNr").Value = rowAktuell("RechNr")
                                        cmdDelete.Parameters("@VorgNr").Value = rowAktuell("VorgNr")

                                        ' Rows.Remove shrinks the table, so the unchanged zeilen
                                        ' index now points at the next unprocessed row.
                                        tabVorgänge.Rows.Remove(rowAktuell)
                                    Else
                                        'vergleichen ob Primaryadresse der gleiche ist
                                        If clsBaseAdresse.Gleich(objPrimaryAdressDaten, objRegieauftrag.Adresse1) = True Then
                                            'Rechnungsdatum-Adressdaten gleich
                                            liste.Add(rowAktuell("RechNr").ToString)

                                            cmdDelete.Parameters("@KdNr").Value = rowAktuell("KdNr")
                                            cmdDelete.Parameters("@RechNr").Value = rowAktuell("RechNr")
                                            cmdDelete.Parameters("@VorgNr").Value = rowAktuell("VorgNr")

                                            ' An equal address means this invoice joins the
                                            ' current letter and leaves the table. Rows with an
                                            ' unequal address stay for a later pass.
                                            tabVorgänge.Rows.Remove(rowAktuell)
                                        Else
                                            'nicht löschen, ausführliche Überprüfung dann am Ende der Druckroutine
                                            zeilen = zeilen + 1
                                        End If

                                    End If


                                ElseIf rowAktuell("RechnungVon") = 1 Then
                                    'Projektauftrag
                                    If objProjektAuftrag Is Nothing OrElse objProjektAuftrag.AuftragNr <> rowAktuell("VorgNr") Then
                                        ' The loaded project order is kept while rows share its
                                        ' VorgNr and reloaded otherwise. Under Option Compare Text
                                        ' this comparison ignores case.
                                        objProjektAuftrag = New clsProjektauftrag(CStr(rowAktuell("VorgNr")))
                                    End If
                                    'Schlussrechnungen
                                    If objProjektAuftrag.RechnungNr = rowAktuell("RechNr") Then
                                        ' A RechNr equal to the order's own RechnungNr marks the
                                        ' final invoice. Its address is built as group 4 in
                                        ' StatusAuftragBestätigung with an empty extra key.
                                        Dim objAuftragAdrRow As clsAuftragAdresse = objProjektAuftrag.CreateAdressObject(4, Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, "")
                                        If objPrimaryAdressDaten Is Nothing Then
                                            objPrimaryAdressDaten = objAuftragAdrRow
                                            ' Besides the address row, VertretenDurch and zuHänden
                                            ' come straight from the group-4 address, without the
                                            ' ZuHändenDrucken check used in the Regie branch.
                                            objAdressProviderBase.objAuftragAdrRow = objAuftragAdrRow.Row
                                            objAdressProviderBase.strVertretenDurch = objAuftragAdrRow.VertretenDurch
                                            objAdressProviderBase.zuHänden = objAuftragAdrRow.ZuHaenden
                                            liste.Add(rowAktuell("RechNr").ToString)

                                            cmdDelete.Parameters("@KdNr").Value = rowAktuell("KdNr")
                                            cmdDelete.Parameters("@RechNr").Value = rowAktuell("RechNr")
                                            cmdDelete.Parameters("@VorgNr").Value = rowAktuell("VorgNr")
                                            tabVorgänge.Rows.Remove(rowAktuell)
                                        Else
                                            'vergleichen ob Primaryadresse der gleiche ist
                                            If clsBaseAdresse.Gleich(objPrimaryAdressDaten, objProjektAuftrag.Adresse1) = True Then
                                                'Rechnungsdatum-Adressdaten gleich
                                                liste.Add(rowAktuell("RechNr").ToString)

                                                ' Same bookkeeping as for Regie rows: the invoice
                                                ' joins the list, the key parameters take its
                                                ' values, and the row leaves the table.
                                                cmdDelete.Parameters("@KdNr").Value = rowAktuell("KdNr")
                                                cmdDelete.Parameters("@RechNr").Value = rowAktuell("RechNr")
                                                cmdDelete.Parameters("@VorgNr").Value = rowAktuell("VorgNr")

                                                tabVorgänge.Rows.Remove(rowAktuell)
                                            Else
                                                'nicht löschen, ausführliche Überprüfung dann am Ende der Druckroutine
                                                zeilen = zeilen + 1
                                            End If

                                        End If
                                    Else
                                        ' Any other invoice number is treated as a partial
                                        ' invoice. Its own record's Adresse4 supplies the address,
                                        ' both to set the primary address and to compare against
                                        ' it.
                                        Dim objProjektAuftragABRechnung As Quatero.Projektauftrag.Datenzugriff.clsABRechnungModel = objProjektAuftrag.GetABRechnung(rowAktuell("RechNr"))
                                        If objPrimaryAdressDaten Is Nothing Then
                                            ' Same three provider settings as for a final invoice,
                                            ' but taken from the partial invoice's Adresse4.
                                            objAdressProviderBase.objAuftragAdrRow = objProjektAuftragABRechnung.Adresse4.Row
                                            objAdressProviderBase.strVertretenDurch = objProjektAuftragABRechnung.Adresse4.VertretenDurch
                                            objAdressProviderBase.zuHänden = objProjektAuftragABRechnung.Adresse4.ZuHaenden
                                            objPrimaryAdressDaten = objProjektAuftragABRechnung.Adresse4
                                            liste.Add(rowAktuell("RechNr").ToString)

                                            cmdDelete.Parameters("@KdNr").Value = rowAktuell("KdNr")
                                            cmdDelete.Parameters("@RechNr").Value = rowAktuell("RechNr")
                                            cmdDelete.Parameters("@VorgNr").Value = rowAktuell("VorgNr")

                                            tabVorgänge.Rows.Remove(rowAktuell)
                                        Else
                                            'vergleichen ob Primaryadresse der gleiche ist
                                            If clsBaseAdresse.Gleich(objPrimaryAdressDaten, objProjektAuftragABRechnung.Adresse4) = True Then
                                                'Rechnungsdatum-Adressdaten gleich
                                                liste.Add(rowAktuell("RechNr").ToString)

                                                cmdDelete.Parameters("@KdNr").Value = rowAktuell("KdNr")
                                                cmdDelete.Parameters("@RechNr").Value = rowAktuell("RechNr")
                                                cmdDelete.Parameters("@VorgNr").Value = rowAktuell("VorgNr")

                                                tabVorgänge.Rows.Remove(rowAktuell)
                                            Else
                                                'nicht löschen, ausführliche Überprüfung dann am Ende der Druckroutine
                                                zeilen = zeilen + 1
                                            End If

                                        End If
                                    End If
                                End If

                            End While
                            ' One data provider per pass carries the customer, sender, dates,
                            ' template, callback, this pass's address provider and its invoice
                            ' list. row("kdnr") finds the KdNr column because DataRow lookup falls
                            ' back to a case-insensitive match.
                            objDatenprovider = New evrovanMahnungDatenProvider(RechnerId, row("kdnr"), Sachbearbeiter, datLetzteFrist, datLetztZahlungseingang, Vorlage, CallBack, objAdressProviderBase, liste)
                            ' Only the first provider queued in the whole call gets this flag
                            ' cleared.
                            If blnEloFrage = True Then
                                objDatenprovider.EloFrageBereitsgestellt = False
                                blnEloFrage = False
                            End If
                            objDruck.AddDocument(objDatenprovider)

                            zeilen = 0
                            ' Marks that the per-address pass produced a letter, which later skips
                            ' the per-customer pass.
                            blnAlleBereitsAuf0 = True
                        End While
                    Else
                        ' For a single-invoice customer the MAX columns hold that invoice's own
                        ' values, so they are used directly as its keys.
                        objAdressProviderBase = New clsBaseAdressenLLProvider(1, row("KdNr"), "AnschriftEmpfänger")


                        'die KdNr mit der EINEN Vorgangnummer aus dem DebiVerw_MahnungDrucken_Auswahl-Eintrag löschen
                        cmdDelete.Parameters("@KdNr").Value = row("KdNr")
                        ' The key parameters are set before the order-type check, so they hold
                        ' this invoice even if no letter is queued for it.
                        cmdDelete.Parameters("@RechNr").Value = row("RechNr")
                        cmdDelete.Parameters("@VorgNr").Value = row("VorgNr")

                        'ist Regieauftrag oder Projektauftrag?
                        '-------------------------------------REGIEAUFTRAG-----------------------------------------
                        If row("RechVon") = 0 Then
                            ' Only an existing Regieauftrag produces a letter. Otherwise nothing
                            ' is queued for this customer in this pass.
                            If evrovanRegieauftrag.AuftragExist(row("VorgNr")) = True Then
                                objRegieauftrag = New clsRegieauftrag(row("VorgNr"))
                                objAdressProviderBase.objRegieAdrRow = objRegieauftrag.Adresse1.objRow
                                If objRegieauftrag.RegieDaten.ZuHändenDrucken = True Then
                                    objAdressProviderBase.zuHänden = objRegieauftrag.Adresse1.ZuHaenden
                                Else
                                    objAdressProviderBase.zuHänden = ""
                                End If

                                ' Unlike the grouping branch, no invoice list is passed here; the
                                ' provider only receives the address provider.
                                objDatenprovider = New evrovanMahnungDatenProvider(RechnerId, row("kdnr"), Sachbearbeiter, datLetzteFrist, datLetztZahlungseingang, Vorlage, CallBack, objAdressProviderBase, Nothing)

                                If blnEloFrage = True Then
                                    objDatenprovider.EloFrageBereitsgestellt = False
                                    blnEloFrage = False
                                End If

                                objDruck.AddDocument(objDatenprovider)
                                ' A single queued letter is enough to make the method return False
                                ' after the loop.
                                blnAlleBereitsAuf0 = True
                            End If
                        ElseIf row("RechVon") = 1 Then
                            '-----------------------------------------PROJEKTAUFTRAG-----------------------------------------
                            If Quatero.Basis.evrovanProjektauftrag.AuftragExist(row("VorgNr")) Then
                                'Projektauftrag
                                objProjektAuftrag = New clsProjektauftrag(CStr(row("VorgNr")))
                                ' Same split as in the grouping branch: a match with the order's
                                ' RechnungNr uses address group 4 in StatusAuftragBestätigung,
                                ' anything else uses the partial invoice's Adresse4.
                                If objProjektAuftrag.RechnungNr = row("RechNr") Then 'zugeordneter Rechnung bereits der Auswahl-Adressdaten
                                    Dim objAuftragAdrRow As clsAuftragAdresse = objProjektAuftrag.CreateAdressObject(4, Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, "")
                                    objAdressProviderBase.objAuftragAdrRow = objAuftragAdrRow.Row
                                    objAdressProviderBase.strVertretenDurch = objAuftragAdrRow.VertretenDurch
                                    objAdressProviderBase.zuHänden = objAuftragAdrRow.ZuHaenden
                                Else 'Abschläge
                                    Dim objProjektAuftragABRechnung As Quatero.Projektauftrag.Datenzugriff.clsABRechnungModel = objProjektAuftrag.GetABRechnung(row("RechNr"))
                                    objAdressProviderBase.objAuftragAdrRow = objProjektAuftragABRechnung.Adresse4.Row
                                    objAdressProviderBase.strVertretenDurch = objProjektAuftragABRechnung.Adresse4.VertretenDurch
                                    objAdressProviderBase.zuHänden = objProjektAuftragABRechnung.Adresse4.ZuHaenden
                                End If


                                ' Queued with the project address provider and no invoice list,
                                ' like the Regie case above.
                                objDatenprovider = New evrovanMahnungDatenProvider(RechnerId, row("kdnr"), Sachbearbeiter, datLetzteFrist, datLetztZahlungseingang, Vorlage, CallBack, objAdressProviderBase, Nothing)

                                If blnEloFrage = True Then
                                    objDatenprovider.EloFrageBereitsgestellt = False
                                    blnEloFrage = False
                                End If

                                objDruck.AddDocument(objDatenprovider)
                                ' As in the other branches, this flag routes the method to the
                                ' early False return.
                                blnAlleBereitsAuf0 = True
                            End If
                        End If
                    End If


                Next
            Else
                ' Reached when no selected invoice has an existing source order. Execution still
                ' goes on to the per-customer pass below.
                MsgBox("Es wurden keine Adressdaten gefunden!", MsgBoxStyle.Exclamation)
            End If
        End If


        'KdNr extrahieren - alle sind jetzt eindeutige Adress-Datensätze
        tab = OpenDataset(GetSqlConNeu, "SELECT KdNr FROM DebiVerw_MahnungDrucken_Auswahl " &
                                        " WHERE RechnerId='" & Replace(RechnerId, "'", "''") & "' GROUP BY KdNr")

        'Wurde letzter Projektauftrag abgearbeitet?
        If blnAlleBereitsAuf0 = True Then

            ' If the per-address pass queued any letter, the call ends here with False. The
            ' per-customer pass and its EndeDruckschleife run only when that pass queued nothing
            ' or the switch is off.
            Return False
        End If

        'Parameter setzen
        objDruck = New clsDruckAllgemein(IIf(blnVorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.MinAusgabeModus, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), strDatenpfad, strLokalerPfad)
        ' A new print object with the same mode and preview handler setup replaces the reference
        ' from the first pass.
        objDruck.CallBackVorschauGeschlossen = CallBackVorschauGeschlossen

        ' One provider per distinct customer number, with Nothing for both the address provider
        ' and the invoice list.
        For Each row As DataRow In tab.Tables(0).Rows

            objDatenprovider = New evrovanMahnungDatenProvider(RechnerId, row("kdnr"), Sachbearbeiter, datLetzteFrist, datLetztZahlungseingang, Vorlage, CallBack, Nothing, Nothing)
            If blnEloFrage = True Then
                objDatenprovider.EloFrageBereitsgestellt = False
                blnEloFrage = False
            End If
            objDruck.AddDocument(objDatenprovider)
        Next

        ' Called once after the last AddDocument, to end the print object's document loop.
        objDruck.EndeDruckschleife()


        ' True marks that this regular per-customer path ran to the end.
        Return True

    End Function


End Class


''' <summary>
''' Simuliert die Projektauftrags Adresse 1.
''' </summary>
''' <remarks>Projektname ohne Prefix: IhreZeichen, IhrSchreiben, IhrBrief, Projektname_Projektdaten</remarks>
Partial Public Class clsProjektauftragAdresse1LLProvider
    Inherits clsBaseAdressenLLProvider


    ''' <summary>
    ''' Starts as empty text, so zuHänden returns that until SetAuftragNr or the setter changes it.
    ''' </summary>
    Private strZuHänden As String = ""

    ''' <summary>
    ''' Overrides the base lookup with the stored value, so zuHänden here comes from the order's
    ''' zuHänden_Kunde column rather than from the address row.
    ''' </summary>
    Public Overrides Property zuHänden() As String
        Get
            Return strZuHänden
        End Get
        Set(ByVal Value As String)
            strZuHänden = Value
        End Set
    End Property

    ''' <summary>
    ''' Binds the provider to the order's AG address group. The row lookup comes first so that
    ''' SetAdrNummer can copy its group and number; zuHänden is then read from the order itself.
    ''' </summary>
    Public Sub SetAuftragNr(ByVal AuftragNr As String, ByVal AuftragStatus As Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String)

        ' This empty DataSet is replaced by the query result below.
        Dim Ds As New DataSet

        objAuftragAdrRow = GetAuftrag_AdrRow(AuftragNr, AuftragStatus, SonstKey, Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragAdresse.cAuftragAdrGruppe_AG)

        ' If no address row is found, the base address number is left as it was, but zuHänden is
        ' still loaded.
        If Not objAuftragAdrRow Is Nothing Then SetAdrNummer(objAuftragAdrRow.AdrGruppe, objAuftragAdrRow.AdrNummer)

        ' The order number is embedded with doubled quotes. The inner join on Projekte means an
        ' order without a matching project yields no row.
        Ds = OpenDataset("SELECT Auftrag.zuHänden_Kunde, Projekte.AdrKunde " &
                         "FROM Auftrag INNER JOIN Projekte " &
                         "ON Auftrag.AuftragNr=Projekte.ProjektNr " &
                         "WHERE Auftrag.AuftragNr='" & AuftragNr.Replace("'", "''") & "'")
        ' With no row, Rows(0) throws and the catch sets zuHänden to empty text. A DBNull column
        ' also reads as empty text through ToString.
        Try
            strZuHänden = Ds.Tables(0).Rows(0).Item("zuHänden_Kunde").ToString
        Catch ex As Exception
            strZuHänden = ""
        End Try
    End Sub

#Region "Konstruktoren"
    Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Sets only the field prefix; no order is bound until SetAuftragNr is called.
    ''' </summary>
    Sub New(ByVal Prefix As String)
        MyBase.New()
        Me.Prefix = Prefix
    End Sub

    ''' <summary>
    ''' The prefix is set before SetAuftragNr, so the lookup runs on a provider that already carries
    ''' its prefix. The Integer status is passed on to the enum-typed parameter.
    ''' </summary>
    Sub New(ByVal AuftragNr As String,
                ByVal AuftragStatus As Integer,
                ByVal SonstKey As String,
                ByVal Prefix As String)

        MyBase.New()
        Me.Prefix = Prefix
        SetAuftragNr(AuftragNr, AuftragStatus, SonstKey)

    End Sub
#End Region
End Class

''' <summary>
''' Simuliert die Projektauftrags Adresse 2.
''' </summary>
''' <remarks>Projektname ohne Prefix: BriefAnredeSicherung, Projektname_Projektdaten</remarks>
Public Class clsProjektauftragAdresse2LLProvider
    Inherits clsBaseAdressenLLProvider

    ''' <summary>
    ''' Reads zuHänden through GetAdrFeld, so it comes from the order address row once one is bound.
    ''' Assigned values are discarded.
    ''' </summary>
    Public Overrides Property zuHänden() As String
        Get
            Return GetAdrFeld("zuHänden")
        End Get
        Set(ByVal Value As String)
        End Set
    End Property

    ''' <summary>
    ''' Always returns empty text and discards assignments, so this provider never supplies a
    ''' salutation.
    ''' </summary>
    Public Overrides Property Briefanrede() As String
        Get
            Return ""
        End Get
        Set(ByVal Value As String)
        End Set
    End Property


    ''' <summary>
    ''' Without a bound order address row, the lookup goes to the base class; otherwise the column
    ''' is read from that row. ResultAsInt passes the value through CInt and back to String, so a
    ''' stored 7 returns "7". Any exception, such as an unknown column or CInt on DBNull, yields
    ''' DefaultWert. A DBNull read as text gives empty text instead, because its ToString returns
    ''' that.
    ''' </summary>
    Protected Overrides Function GetAdrFeld(ByVal Feldname As String,
                                            Optional ByVal DefaultWert As String = "",
                                            Optional ByVal ResultAsInt As Boolean = False) As String

        If IsNothing(objAuftragAdrRow) Then
            Return MyBase.GetAdrFeld(Feldname, DefaultWert, ResultAsInt)
        Else
            Try
                If ResultAsInt = True Then
                    Return CInt(objAuftragAdrRow.Item(Feldname))
                Else
                    Return objAuftragAdrRow.Item(Feldname).ToString
                End If
            Catch ex As Exception
                Return DefaultWert
            End Try
        End If
    End Function


    '''<summary>
    '''Gibt den Projektauftrag Ansprechpartnernamen bzw. die Adressnummer zurück.
    ''' </summary>

    Public Overrides Property Nummer() As Integer
        Get
            ' A bound provider reports the order row's AdrNummer, and an unbound one reports the
            ' base number. The setter ignores values.
            If IsNothing(objAuftragAdrRow) Then
                Return MyBase.Nummer
            Else
                Return objAuftragAdrRow.AdrNummer
            End If
        End Get
        Set(ByVal Value As Integer)
        End Set
    End Property


    ''' <summary>
    ''' Same binding as the Adresse1 provider but for the Adresse2 group, reusing that class's
    ''' shared row lookup. No extra zuHänden query is made, because this provider reads zuHänden
    ''' from the row.
    ''' </summary>
    Public Sub SetAuftragNr(ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String)

        objAuftragAdrRow = clsProjektauftragAdresse1LLProvider.GetAuftrag_AdrRow(AuftragNr, AuftragStatus, SonstKey, Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragAdresse.cAuftragAdrGruppe_Adresse2)

        If Not objAuftragAdrRow Is Nothing Then SetAdrNummer(objAuftragAdrRow.AdrGruppe, objAuftragAdrRow.AdrNummer)

    End Sub


#Region "Konstruktoren"
    Sub New()
        MyBase.New()
    End Sub

    Sub New(ByVal Prefix As String)
        MyBase.New()
        Me.Prefix = Prefix
    End Sub

    ''' <summary>
    ''' The prefix is assigned before SetAuftragNr binds the Adresse2 row.
    ''' </summary>
    Sub New(ByVal AuftragNr As String,
                ByVal AuftragStatus As Integer,
                ByVal SonstKey As String,
                ByVal Prefix As String)

        MyBase.New()
        Me.Prefix = Prefix
        SetAuftragNr(AuftragNr, AuftragStatus, SonstKey)

    End Sub
#End Region
End Class


''' <summary>
''' Simuliert die Projektauftrags Adresse 3.
''' </summary>
''' <remarks>Projektname ohne Prefix: BriefAnredeSicherung, Projektname_Projektdaten</remarks>
Public Class clsProjektauftragAdresse3LLProvider
    Inherits clsBaseAdressenLLProvider


    Public Overrides Property zuHänden() As String
        Get
            ' zuHänden comes from the bound address row, or from the base lookup when unbound.
            ' Assigned values are discarded.
            Return GetAdrFeld("zuHänden")
        End Get
        Set(ByVal Value As String)
        End Set
    End Property

    ''' <summary>
    ''' Same lookup rules as in the Adresse2 provider: base fallback when unbound, CInt for
    ''' ResultAsInt, and DefaultWert on any exception.
    ''' </summary>
    Protected Overrides Function GetAdrFeld(ByVal Feldname As String, Optional ByVal DefaultWert As String = "", Optional ByVal ResultAsInt As Boolean = False) As String

        If IsNothing(objAuftragAdrRow) Then
            Return MyBase.GetAdrFeld(Feldname, DefaultWert, ResultAsInt)
        Else
            Try
                If ResultAsInt = True Then
                    Return CInt(objAuftragAdrRow.Item(Feldname))
                Else
                    Return objAuftragAdrRow.Item(Feldname).ToString
                End If
            Catch ex As Exception
                Return DefaultWert
            End Try
        End If
    End Function


    Public Overrides Property Nummer() As Integer
        Get
            ' A bound provider reports the order row's AdrNummer, and an unbound one reports the
            ' base number. The setter ignores values.
            If IsNothing(objAuftragAdrRow) Then
                Return MyBase.Nummer
            Else
                Return objAuftragAdrRow.AdrNummer
            End If
        End Get
        Set(ByVal Value As Integer)
        End Set
    End Property

    ''' <summary>
    ''' Binds the Adresse3 group row through the shared lookup and copies its group and number when
    ''' a row is found.
    ''' </summary>
    Public Sub SetAuftragNr(ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String)

        objAuftragAdrRow = clsProjektauftragAdresse1LLProvider.GetAuftrag_AdrRow(AuftragNr, AuftragStatus, SonstKey, Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragAdresse.cAuftragAdrGruppe_Adresse3)

        If Not objAuftragAdrRow Is Nothing Then SetAdrNummer(objAuftragAdrRow.AdrGruppe, objAuftragAdrRow.AdrNummer)

    End Sub

#Region "Konstruktoren"
    Sub New()
        MyBase.New()
    End Sub

    Sub New(ByVal Prefix As String)
        MyBase.New()
        Me.Prefix = Prefix
    End Sub

    ''' <summary>
    ''' The prefix is assigned before SetAuftragNr binds the Adresse3 row.
    ''' </summary>
    Sub New(ByVal AuftragNr As String,
                ByVal AuftragStatus As Integer,
                ByVal SonstKey As String,
                ByVal Prefix As String)

        MyBase.New()
        Me.Prefix = Prefix
        SetAuftragNr(AuftragNr, AuftragStatus, SonstKey)

    End Sub
#End Region
End Class

''' <summary>
''' Simuliert die Projektauftrags Adresse 4.
''' </summary>
''' <remarks>Projektname ohne Prefix: BriefAnredeSicherung, Projektname_Projektdaten</remarks>
Public Class clsProjektauftragAdresse4LLProvider
    Inherits clsBaseAdressenLLProvider

    ''' <summary>
    ''' Unlike the Adresse1 provider, this field has no initial value, so zuHänden returns Nothing
    ''' until SetAuftragNr or the setter assigns it.
    ''' </summary>
    Private strZuHänden As String

    Public Overrides Property zuHänden() As String
        Get
            Return strZuHänden
        End Get
        Set(ByVal Value As String)
            strZuHänden = Value
        End Set
    End Property

    ''' <summary>
    ''' Backed by the inherited strVertretenDurch field, the same field that DebiVerw_MahnungDrucken
    ''' writes directly on its base address providers.
    ''' </summary>
    Public Overrides Property VertretenDurch() As String
        Get
            Return strVertretenDurch
        End Get
        Set(ByVal Value As String)
            strVertretenDurch = Value
        End Set
    End Property


    ''' <summary>
    ''' Looks up the Adresse4 group row, then reads VertretenDurch_Anschrift and zuHänden_Anschrift
    ''' from the order joined to its project.
    ''' </summary>
    Public Sub SetAuftragNr(ByVal AuftragNr As String, ByVal AuftragStatus As Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String)

        objAuftragAdrRow = clsProjektauftragAdresse1LLProvider.GetAuftrag_AdrRow(AuftragNr, AuftragStatus, SonstKey, Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragAdresse.cAuftragAdrGruppe_Adresse4)

        Dim Ds As DataSet
        Ds = OpenDataset("SELECT Auftrag.VertretenDurch_Anschrift,Auftrag.zuHänden_Anschrift, Projekte.AdrAuftragAnschrift " &
                            "FROM Auftrag INNER JOIN Projekte " &
                            "ON Auftrag.AuftragNr=Projekte.ProjektNr " &
                            "WHERE Auftrag.AuftragNr='" & AuftragNr.Replace("'", "''") & "'")
        ' Both values come from the first result row. If there is no row, the catch leaves
        ' zuHänden as empty text.
        Try
            strZuHänden = Ds.Tables(0).Rows(0).Item("zuHänden_Anschrift").ToString
            strVertretenDurch = Ds.Tables(0).Rows(0).Item("VertretenDurch_Anschrift").ToString
        Catch ex As Exception
            strZuHänden = ""
        End Try
    End Sub

#Region "Konstruktoren"
    Sub New()
        MyBase.New()
    End Sub

    Sub New(ByVal Prefix As String)
        MyBase.New()
        Me.Prefix = Prefix
    End Sub

    ''' <summary>
    ''' The prefix is assigned before SetAuftragNr loads the Adresse4 row and the two contact
    ''' fields.
    ''' </summary>
    Sub New(ByVal AuftragNr As String,
                ByVal AuftragStatus As Integer,
                ByVal SonstKey As String,
                ByVal Prefix As String)
        MyBase.New()
        Me.Prefix = Prefix
        SetAuftragNr(AuftragNr, AuftragStatus, SonstKey)
    End Sub
#End Region

End Class
