' Loads, creates and keeps the VAT rates of a project order, and registers the order's print
' variables. GetMWSTSaetze caches rows for each status and key in the shared table
' objTableAuftragMWSTSaetze, and fills in missing rates from GlobaleVorgaben. The MWSTSaetze
' property lazily holds the base set and watches it. Items added to that set become new global
' rates and stored rows. Option Compare Text makes every string comparison here case-insensitive,
' including the SonstKey matches.
Option Compare Text

Imports Quatero.Projektauftrag.Datenzugriff.clsGWBase
Imports evrovanProjektauftrag
Imports Quatero.Adressen.Allgemein
Imports Quatero.Debitoren.Allgemein
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports System.Linq
Imports System.ComponentModel
Imports Quatero.Basis
Imports Quatero.Artikel.Allgemein
Imports quatero.Druckengine.Interfaces
Imports Quatero.Basis.Vorgaben

Imports Quatero.Terminplaner.Allgemein

Partial Public Class clsProjektauftrag
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling

    ''' <summary>
    ''' Returns one entry per rate for this order, status and key, with the fixed "ohne" entry (ID
    ''' 3, rate 0) first. Zero rates come back as unstored entries. Nonzero rates are backed by a
    ''' row in objTableAuftragMWSTSaetze.
    ''' </summary>
    Public Function GetMWSTSaetze(AuftragStatus As TypAuftragStatus, SonstKey As String) As ObservableCollection(Of clsProjektMWSTSatz)

        Dim cTemp As New ObservableCollection(Of clsProjektMWSTSatz)

        ' The adapter is created for every call, but the table it fills is shared by all statuses
        ' and keys of this order.
        Dim TA As New tblAuftrag_MWSTSaetzeTableAdapters.Auftrag_MWSTSaetzeTableAdapter()
        ' The first call loads the table with just the rows of the requested status and key. Later
        ' calls append rows for other combinations to the same table.
        If objTableAuftragMWSTSaetze Is Nothing Then
            objTableAuftragMWSTSaetze = TA.GetDataByAuftragNr_Status_SonstKey(AuftragNr, AuftragStatus, SonstKey)
        Else
            ' ClearBeforeFill is turned off so that the fill below adds to the rows of other
            ' combinations instead of replacing them. The fill runs only if no row for this status
            ' and key is cached, so the same rows are not loaded twice.
            TA.ClearBeforeFill = False
            If (From s As tblAuftrag_MWSTSaetze.Auftrag_MWSTSaetzeRow In objTableAuftragMWSTSaetze.Rows Where s.Status = AuftragStatus And s.SonstKey = SonstKey Select s).Count = 0 Then
                TA.FillByAuftragNr_Status_SonstKey(objTableAuftragMWSTSaetze, AuftragNr, AuftragStatus, SonstKey)
            End If
        End If

        ' If the database also had no rows, new rows are created from a template and saved by the
        ' Update at the end of this branch.
        If (From s As tblAuftrag_MWSTSaetze.Auftrag_MWSTSaetzeRow In objTableAuftragMWSTSaetze.Rows Where s.Status = AuftragStatus And s.SonstKey = SonstKey Select s).Count = 0 Then
            'Auftrag MWSt-Sätze nicht vorhanden. Daten uebertragen
            If AuftragStatus = TypAuftragStatus.StatusAngebot And SonstKey = "" Then
                'Noch kein Angebot angelegt: Wir gehen vom Streitfall aus
                '1. Freitext Ohe MWSt.
                cTemp.Add(New clsProjektMWSTSatz(3,
                                                             0, "ohne"))
                ' For an offer with no key, the template is the global rate list. For example, if
                ' global ID 1 is 19 and UST is 16, the gap of 3 exceeds 0.1, so the row stores
                ' 0.16 instead of the global rate.
                For Each ms As clsMWSTSatz In GlobaleVorgaben.MWSTSaetze
                    If ms.MWSTSatzDezimal <> 0 Then
                        If ms.ID = 1 AndAlso UST > 0 AndAlso Math.Abs(ms.MWSTSatzProzent - UST) > 0.1 Then
                            '2. Eigenen MWSt.-Satz hinzu 
                            cTemp.Add(New clsProjektMWSTSatz(objTableAuftragMWSTSaetze.AddAuftrag_MWSTSaetzeRow(AuftragNr, AuftragStatus, SonstKey, ms.ID, UST / 100.0, ms.GegenKonto), ms.Bezeichnung))
                        Else
                            '2. Eigenen MWSt.-Satz hinzu 
                            cTemp.Add(New clsProjektMWSTSatz(objTableAuftragMWSTSaetze.AddAuftrag_MWSTSaetzeRow(AuftragNr, AuftragStatus, SonstKey, ms.ID, ms.MWSTSatzDezimal, ms.GegenKonto), ms.Bezeichnung))
                        End If
                    Else
                        ' A zero global rate gets no row. It is returned as an in-memory entry
                        ' under the current status.
                        cTemp.Add(New clsProjektMWSTSatz(ms.ID, AuftragStatus, ms.Bezeichnung))
                    End If
                Next
            Else

                '1. Basis-MWSt.-Sätze hinzu
                For Each ms As clsMWSTSatz In GetMWSTSaetze(TypAuftragStatus.StatusNichtFestgelegt, "")
                    ' Every other status or key copies the base set of status
                    ' StatusNichtFestgelegt with an empty key. That set comes from a recursive
                    ' call, which caches and creates its own rows first.
                    If ms.MWSTSatzDezimal <> 0 Then
                        cTemp.Add(New clsProjektMWSTSatz(objTableAuftragMWSTSaetze.AddAuftrag_MWSTSaetzeRow(AuftragNr, AuftragStatus, SonstKey, ms.ID, ms.MWSTSatzDezimal, ms.GegenKonto), ms.Bezeichnung))
                    Else
                        cTemp.Add(New clsProjektMWSTSatz(ms.ID, AuftragStatus, ms.Bezeichnung))
                    End If
                Next
            End If
            ' Writes the rows just added for this status and key to the database.
            TA.Update(objTableAuftragMWSTSaetze)

        Else
            'Eintrag ohne MWSt. setzen, da fester Eintrag notwendig
            cTemp.Add(New clsProjektMWSTSatz(3, 0, "ohne"))

            'Auftrag basierenden MWSt-Sätze vorhanden, Insert, falls globaler Satz noch fehlt
            For Each gms As clsMWSTSatz In GlobaleVorgaben.MWSTSaetze
                ' ID 3 is skipped because the fixed "ohne" entry was already added above.
                If gms.ID <> 3 Then
                    Dim blnGefunden As Boolean = False

                    ' Looks for a stored row with the same status, key and rate ID. If one is
                    ' found, it is used with the current global name.
                    For Each ms As tblAuftrag_MWSTSaetze.Auftrag_MWSTSaetzeRow In objTableAuftragMWSTSaetze.Rows
                        If ms.Status = AuftragStatus AndAlso ms.SonstKey = SonstKey AndAlso gms.ID = ms.MWSTID Then
                            cTemp.Add(New clsProjektMWSTSatz(ms, GlobaleVorgaben.MWSTSatz(ms.MWSTID).Bezeichnung))
                            blnGefunden = True
                            Exit For
                        End If
                    Next
                    ' A global rate with no stored row gets a new row only if it is nonzero and
                    ' editing is allowed. Otherwise it is returned without a row. This branch does
                    ' not call Update, so such rows stay unsaved until a later Update on the
                    ' table.
                    If blnGefunden = False Then
                        If gms.MWSTSatzDezimal <> 0 AndAlso BearbeitungErlaubt Then
                            cTemp.Add(New clsProjektMWSTSatz(objTableAuftragMWSTSaetze.AddAuftrag_MWSTSaetzeRow(AuftragNr, AuftragStatus, SonstKey, gms.ID, gms.MWSTSatzDezimal, gms.GegenKonto), gms.Bezeichnung))
                        Else
                            cTemp.Add(New clsProjektMWSTSatz(gms.ID, AuftragStatus, gms.Bezeichnung))
                        End If
                    End If
                End If
            Next

            ' For an offer with no key, entry ID 1 is set to UST when the two differ by more than
            ' 0.1. Only the first matching entry is changed.
            If AuftragStatus = TypAuftragStatus.StatusAngebot And SonstKey = "" Then
                'Auftragsspezifischen Eigenen MWSt.-Satz hinzu
                For Each mws As clsProjektMWSTSatz In cTemp
                    If mws.ID = 1 AndAlso UST > 0 AndAlso Math.Abs(mws.MWSTSatzProzent - UST) > 0.1 Then
                        mws.MWSTSatzProzent = UST
                        Exit For
                    End If
                Next

            End If

        End If
        TA = Nothing
        Return cTemp
    End Function


    ''' <summary>
    ''' Loads the base set (status StatusNichtFestgelegt, empty key) once. The handler is attached
    ''' only then, so it is never added twice.
    ''' </summary>
    Public ReadOnly Property MWSTSaetze As ObservableCollection(Of clsProjektMWSTSatz)
        Get
            If objMWSTSaetze Is Nothing Then
                objMWSTSaetze = GetMWSTSaetze(TypAuftragStatus.StatusNichtFestgelegt, "")
                AddHandler objMWSTSaetze.CollectionChanged, AddressOf MWSTCollectionChanged
            End If
            Return objMWSTSaetze
        End Get
    End Property

    ''' <summary>
    ''' Turns each item added to MWSTSaetze into a new global rate with a stored row. Removals are
    ''' ignored.
    ''' </summary>
    Private Sub MWSTCollectionChanged(sender As Object, e As NotifyCollectionChangedEventArgs)
        If e.NewItems IsNot Nothing AndAlso e.NewItems.Count > 0 Then
            Dim objNewRow As tblAuftrag_MWSTSaetze.Auftrag_MWSTSaetzeRow
            objNewRow = Nothing
            ' objNewRow is reset after each item, so every added item gets its own row.
            For Each vStartZufuehrung As clsProjektMWSTSatz In e.NewItems

                For Each MWSTSatz As clsProjektMWSTSatz In MWSTSaetze
                    If Not MWSTSatz.Equals(vStartZufuehrung) Then

                        ' The new row is created from the table of the first other entry that has
                        ' a row. It stores status 0, an empty key and the added item's ID and
                        ' rate, and is linked to the item.
                        If objNewRow Is Nothing AndAlso MWSTSatz.objRow IsNot Nothing Then
                            objNewRow = CType(MWSTSatz.objRow.Table, tblAuftrag_MWSTSaetze.Auftrag_MWSTSaetzeDataTable).NewAuftrag_MWSTSaetzeRow
                            objNewRow.MWSTID = vStartZufuehrung.ID
                            objNewRow.AuftragNr = AuftragNr
                            objNewRow.Status = 0
                            objNewRow.SonstKey = ""
                            objNewRow.Satz = vStartZufuehrung.MWSTSatzDezimal
                            vStartZufuehrung.objRow = objNewRow
                        End If
                        ' Raises the new ID past every other ID in turn, so it ends above the
                        ' largest one. Example: with other IDs 1, 3, 2 and a new ID of 0, the
                        ' value goes 0→2, then 2→4, then stays 4.
                        If vStartZufuehrung.ID <= MWSTSatz.ID Then vStartZufuehrung.ID = MWSTSatz.ID + 1

                    End If
                Next
                ' If no other entry had a row, no row is created and nothing is stored. The item
                ' only keeps its raised ID.
                If objNewRow IsNot Nothing Then
                    GlobaleVorgaben.MWSTSaetze.Add(New clsGlobalerMWSTSatz(vStartZufuehrung.ID, vStartZufuehrung.MWSTSatzProzent, vStartZufuehrung.Bezeichnung))
                    CType(objNewRow.Table, tblAuftrag_MWSTSaetze.Auftrag_MWSTSaetzeDataTable).AddAuftrag_MWSTSaetzeRow(objNewRow)
                    Dim TA As New tblAuftrag_MWSTSaetzeTableAdapters.Auftrag_MWSTSaetzeTableAdapter()
                    TA.Update(CType(objNewRow.Table, tblAuftrag_MWSTSaetze.Auftrag_MWSTSaetzeDataTable))
                    TA = Nothing
                    objNewRow = Nothing
                End If
            Next
        ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count > 0 Then
        End If
    End Sub

    Public Property Prefix As String

    ''' <summary>
    ''' Returns True when the flag is set or when more than one offer exists. Setting False
    ''' therefore cannot hide several existing offers.
    ''' </summary>
    Public Property MehrereAngeboteMöglich As Boolean
        Get
            Return blnMehrereAngeboteMöglich OrElse ListeAngebote.Count > 1
        End Get
        Set(value As Boolean)
            blnMehrereAngeboteMöglich = value
        End Set
    End Property


    ''' <summary>
    ''' Created only once an order number exists. Until then Nothing is returned, and a later read
    ''' creates the collection.
    ''' </summary>
    Public Overridable ReadOnly Property Kostenueberwachung As clsProjekt_KostenstellenCollection
        Get
            If objKostenueberwachung Is Nothing AndAlso AuftragNr <> "" Then
                objKostenueberwachung = New clsProjekt_KostenstellenCollection("P", AuftragNr)
            End If
            Return objKostenueberwachung
        End Get
    End Property


    ''' <summary>
    ''' Registers the same variable names as the runtime method, with placeholder values, so a
    ''' report can be designed without an order. Shared, because it needs no instance data.
    ''' </summary>
    Public Shared Sub DruckVariablenDefinierenDesign(Prefix As String, DatenEmpfänger As IVariablenÜbergabe)

        ' A dot is added only after a non-empty prefix. "Auftrag" gives "Auftrag.AuftragNr", while
        ' an empty prefix gives "AuftragNr".
        Dim strPrefix As String = Prefix & IIf(Prefix <> "", ".", "")

        DatenEmpfänger.SetVariable(strPrefix & "AuftragNr", "", "", True, True)
        DatenEmpfänger.SetVariable(strPrefix & "AuftragStatus", 20, "", False, True)
        DatenEmpfänger.SetVariable(strPrefix & "AuftragStatusBezeichnung", "", "", False, False)
        DatenEmpfänger.SetVariable(strPrefix & "Gewerk", "", "", True, True)
        DatenEmpfänger.SetVariable(strPrefix & "Konto", "", "", True, False)
        DatenEmpfänger.SetVariable(strPrefix & "Gegenkonto", "", "", True, False)
        DatenEmpfänger.SetVariable(strPrefix & "Kostenstelle", "", "", True, False)
        DatenEmpfänger.SetVariable(strPrefix & "Sachbearbeiter", "", "", True, False)
        DatenEmpfänger.SetVariable(strPrefix & "Bauleiter", "", "", True, False)
        DatenEmpfänger.SetVariable(strPrefix & "Verkäufer", "", "", True, False)
        DatenEmpfänger.SetVariable(strPrefix & "SachbearbeiterTelefon", "", "", True, False)
        DatenEmpfänger.SetVariable(strPrefix & "BauleiterTelefon", "", "", True, False)
        DatenEmpfänger.SetVariable(strPrefix & "VerkäuferTelefon", "", "", True, False)
        DatenEmpfänger.SetVariable(strPrefix & "Anlagedatum", Date.Today, "", False, False)
        DatenEmpfänger.SetVariable(strPrefix & "LetzteÄnderungDatum", Date.Today, "", False, False)
        DatenEmpfänger.SetVariable(strPrefix & "Projektbezeichnung", "quatero - Projektauftragausdruck", "", False, False)
        DatenEmpfänger.SetVariable(strPrefix & "BearbeitungsStatusBezeichnung", "aktiv", "", False, False)

    End Sub

    ''' <summary>
    ''' In design mode the placeholders are registered. Otherwise the current order's values are
    ''' used. The sum variables are added in both cases.
    ''' </summary>
    Public Overridable Sub DruckVariablenDefinieren(DatenEmpfänger As IVariablenÜbergabe, DesignModus As Boolean, FuerAuftragStatus As Integer, FuerSonstKey As String)
        Dim strPrefix As String = Prefix & IIf(Prefix <> "", ".", "")
        If DesignModus Then
            DruckVariablenDefinierenDesign(Prefix, DatenEmpfänger)
        Else
            DatenEmpfänger.SetVariable(strPrefix & "AuftragNr", AuftragNr, "", True, True)
            DatenEmpfänger.SetVariable(strPrefix & "Gewerk", AuftragDaten.Gewerk.ToString(), "", True, False)
            DatenEmpfänger.SetVariable(strPrefix & "Konto", AuftragDaten.Konto.ToString(), "", True, False)
            DatenEmpfänger.SetVariable(strPrefix & "Gegenkonto", AuftragDaten.GegenKonto.ToString(), "", True, False)
            DatenEmpfänger.SetVariable(strPrefix & "Kostenstelle", Kostenstelle.ToString(), "", True, False)

            Dim ds As DataSet
            ' The case worker is taken from the order data when printing an offer or when the
            ' global setting AUFTR_SachbearbProStatus is off. Otherwise GetSachbearbeiterZuStatus
            ' returns the case worker for the given status and key.
            If FuerAuftragStatus = TypAuftragStatus.StatusAngebot OrElse Not GlobaleVorgaben.AUFTR_SachbearbProStatus Then
                DatenEmpfänger.SetVariable(strPrefix & "Sachbearbeiter", AuftragDaten.Sachbearbeiter.ToString(), "", True, False)
                ' The phone number is looked up by the address search name in group 4. Single
                ' quotes are doubled so that a name containing one still gives a valid SQL
                ' literal.
                ds = OpenDataset(Connection, "SELECT Telefon FROM Adressen WHERE Gruppe=4 And Suchname='" & Replace(AuftragDaten.Sachbearbeiter.ToString(), "'", "''") & "'")
            Else
                DatenEmpfänger.SetVariable(strPrefix & "Sachbearbeiter", GetSachbearbeiterZuStatus(FuerAuftragStatus, FuerSonstKey), "", True, False)
                ds = OpenDataset(Connection, "SELECT Telefon FROM Adressen WHERE Gruppe=4 And Suchname='" & Replace(GetSachbearbeiterZuStatus(FuerAuftragStatus, FuerSonstKey), "'", "''") & "'")
            End If
            ' Uses the phone of the first matching address. If none matches, an empty string is
            ' registered so the variable always exists.
            If ds.Tables(0).Rows.Count > 0 Then
                DatenEmpfänger.SetVariable(strPrefix & "SachbearbeiterTelefon", ds.Tables(0).Rows(0).Item("Telefon").ToString, "", True, False)
            Else
                DatenEmpfänger.SetVariable(strPrefix & "SachbearbeiterTelefon", "", "", True, False)
            End If
            DatenEmpfänger.SetVariable(strPrefix & "Bauleiter", AuftragDaten.Bauleiter.ToString(), "", True, False)
            DatenEmpfänger.SetVariable(strPrefix & "Verkäufer", AuftragDaten.Verkäufer.ToString(), "", True, False)

            ds = OpenDataset(Connection, "SELECT Telefon FROM Adressen WHERE Gruppe=4 AND Suchname='" & Replace(AuftragDaten.Bauleiter.ToString(), "'", "''") & "'")
            If ds.Tables(0).Rows.Count > 0 Then
                DatenEmpfänger.SetVariable(strPrefix & "BauleiterTelefon", ds.Tables(0).Rows(0).Item("Telefon").ToString, "", True, False)
            Else
                DatenEmpfänger.SetVariable(strPrefix & "BauleiterTelefon", "", "", True, False)
            End If

            ds = OpenDataset(Connection, "SELECT Telefon FROM Adressen WHERE Gruppe=4 AND Suchname='" & Replace(AuftragDaten.Verkäufer.ToString(), "'", "''") & "'")
            If ds.Tables(0).Rows.Count > 0 Then
                DatenEmpfänger.SetVariable(strPrefix & "VerkäuferTelefon", ds.Tables(0).Rows(0).Item("Telefon").ToString, "", True, False)
            Else
                DatenEmpfänger.SetVariable(strPrefix & "VerkäuferTelefon", "", "", True, False)
            End If

            DatenEmpfänger.SetVariable(strPrefix & "Anlagedatum", AnlageDatum, "", False, False)
            DatenEmpfänger.SetVariable(strPrefix & "LetzteÄnderungDatum", AuftragDaten.Datum, "", False, False)
            DatenEmpfänger.SetVariable(strPrefix & "Projektbezeichnung", Projektbezeichnung, "", False, False)
            ' A null processing status gives an empty label instead of a lookup.
            If AuftragDaten.IsBearbeitungsStatusNull Then
                DatenEmpfänger.SetVariable(strPrefix & "BearbeitungsStatusBezeichnung", "", "", False, False)
            Else
                DatenEmpfänger.SetVariable(strPrefix & "BearbeitungsStatusBezeichnung", evrovanProjektauftrag.GetAuftragBearbeitungsStatusText(AuftragDaten.BearbeitungsStatus), "", False, False)
            End If
            DatenEmpfänger.SetVariable(strPrefix & "AuftragStatusBezeichnung", GetAuftragStatusText(AuftragDaten.Status), "", False, False)

        End If
        ' Runs after the branch in both modes, so the sum variables use the same prefix handling
        ' as the rest.
        SummenDruckVariablenDefinieren(DatenEmpfänger, DesignModus)
    End Sub


End Class
