' Supplies this order's VAT rate list, lazily read order settings, billing links to other orders,
' remark and scheduler flags, payment due dates and XRechnung prerequisite checks. Most properties
' delegate to RegieDaten or SonstigeDaten and raise PropertyChanged with their own name so bound
' views refresh. Several getters cache in fields that use sentinel values (Nothing, -1, -99) to
' mean "not loaded yet": the first read hits the database and later reads return the field.
' GetMWSTSaetze fills and, for a new order, persists the order's VAT table before merging it with
' the global defaults, while XRechnungMeldungen rebuilds its list on every read and hands it on to
' Positionen. Option Compare Text makes the string = and <> comparisons here, such as the checks
' against "nix", case-insensitive.
Option Compare Text
#Region "Imports"
Imports System.ComponentModel
Imports Quatero.Adressen.Allgemein.Daten
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Debitoren.Allgemein
Imports Xceed.Wpf.AvalonDock.Layout
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports Quatero.Artikel.Daten
Imports Quatero.GOBD.Interfaces
Imports System.IO.Path
Imports Quatero.Basis.Registry
Imports System.Xml
Imports Quatero.Regieauftrag.Datenzugriff.evrovanRegieauftragSonstigeDaten
Imports quatero.Druckengine.Interfaces
Imports Quatero.Regieauftrag.Datenzugriff.clsKleinteilElementeCollection
#End Region
Partial Public Class clsRegieauftrag
    Implements INotifyPropertyChanged, IProjektRegieVorgang, IZUGFeRDErzeugung, ICheckAufFremdUpdate, IZUGFeRD_DateianhangVerarbeitung
#Region "Deklarationen"
#End Region

#Region "Mwst-Sätze"
    ''' <summary>
    ''' Returns a new collection on every call, but the order's VAT table is cached in
    ''' objTableAuftragMWSTSaetze. If the order has no rows yet, one row is created and saved for
    ''' each non-zero global rate. Otherwise the stored rows are matched to the global rates by ID,
    ''' and missing rates are added. Entry ID 3 ("ohne", 0) always comes first.
    ''' </summary>
    Public Function GetMWSTSaetze() As ObjectModel.ObservableCollection(Of clsRegieMWSTSatz)
        Dim objClear As New ObjectModel.ObservableCollection(Of clsRegieMWSTSatz)

        Dim ta As New tblKleinteil_MWSTSaetzeTableAdapters.Kleinteil_MWSTSaetzeTableAdapter
        If objTableAuftragMWSTSaetze Is Nothing Then
            ' First call: loads the table by order number and keeps it for later calls.
            objTableAuftragMWSTSaetze = ta.GetDataByKopfNummer(AuftragNr)
        Else
            If objTableAuftragMWSTSaetze.Rows.Count = 0 Then
                ' With ClearBeforeFill off, the fetched rows go into the existing cached table
                ' instance instead of a new one replacing it.
                ta.ClearBeforeFill = False
                ta.FillByKopfNummer(objTableAuftragMWSTSaetze, AuftragNr)
            End If
        End If
        ' The zero rate is always listed first with ID 3. The loops below skip or bypass ID 3 so
        ' it is not listed twice.
        objClear.Add(New clsRegieMWSTSatz(3, 0, "ohne"))

        If objTableAuftragMWSTSaetze.Rows.Count = 0 Then
            'neu anlegen
            For Each obj In clsRegieauftrag.GlobaleVorgaben.MWSTSaetze
                ' Only non-zero rates get a persisted table row. Zero-rate defaults become plain
                ' objects with no row behind them.
                If obj.MWSTSatzDezimal <> 0 Then
                    If obj.ID = 1 Then
                        ' Rate ID 1 is stored with the order's own UST instead of the global
                        ' decimal. For example, UST 19 is written as 0.19.
                        objClear.Add(New clsRegieMWSTSatz(objTableAuftragMWSTSaetze.AddKleinteil_MWSTSaetzeRow(AuftragNr, obj.ID, UST / 100, obj.GegenKonto), obj.Bezeichnung))
                    Else
                        objClear.Add(New clsRegieMWSTSatz(objTableAuftragMWSTSaetze.AddKleinteil_MWSTSaetzeRow(AuftragNr, obj.ID, obj.MWSTSatzDezimal, obj.GegenKonto), obj.Bezeichnung))
                    End If
                Else 'wird als ohne kopiert
                    objClear.Add(New clsRegieMWSTSatz(obj.ID, AuftragStatus, obj.Bezeichnung))
                End If
            Next
            ' Writes the rows just added in the loop above, so a new order gets its rate set
            ' stored on first access.
            ta.Update(objTableAuftragMWSTSaetze)
        Else 'jetzt die speichern und welche die da nicht sind ergänzen
            Dim blnGefunden As Boolean
            For Each obj In clsRegieauftrag.GlobaleVorgaben.MWSTSaetze
                ' ID 3 is skipped because the "ohne" entry was already added before the loop.
                If obj.ID <> 3 Then 'das ist hier nicht nötig
                    blnGefunden = False
                    For Each ObjMwstSatz As tblKleinteil_MWSTSaetze.Kleinteil_MWSTSaetzeRow In objTableAuftragMWSTSaetze.Rows
                        If obj.ID = ObjMwstSatz.MWSTID Then
                            ' The display name always comes from the global defaults for the row's
                            ' MWSTID, not from the stored row.
                            Dim objClass As New clsRegieMWSTSatz(ObjMwstSatz, GlobaleVorgaben.MWSTSatz(ObjMwstSatz.MWSTID).Bezeichnung)
                            If objClass.ID = 1 Then
                                ' For rate ID 1 the shown percentage is replaced by the order's
                                ' current UST, even if the stored row holds a different value.
                                objClass.MWSTSatzProzent = UST
                            End If
                            objClear.Add(objClass)
                            blnGefunden = True
                            Exit For
                        End If
                    Next
                    If blnGefunden = False Then
                        'den Satz gibts im Auftrag nicht, den hinzufügen
                        If obj.MWSTSatzDezimal <> 0 AndAlso BearbeitungErlaubt Then
                            objClear.Add(New clsRegieMWSTSatz(objTableAuftragMWSTSaetze.AddKleinteil_MWSTSaetzeRow(AuftragNr, obj.ID, obj.MWSTSatzDezimal, obj.GegenKonto), obj.Bezeichnung))
                        Else
                            objClear.Add(New clsRegieMWSTSatz(obj.ID, AuftragStatus, obj.Bezeichnung))
                        End If

                    End If
                End If
            Next
        End If
        ta = Nothing
        Return objClear
    End Function
#End Region

#Region "InterneBestellnummer"
    Public Function GetInterneBestellnummern() As Quatero.ProjektRegieauftrag.Basis.clsInterneBestellnummern
        ' Created on first request and then reused for the lifetime of this order object.
        If objInterneBestellnummern Is Nothing Then
            objInterneBestellnummern = New Quatero.ProjektRegieauftrag.Basis.clsInterneBestellnummern
        End If
        Return objInterneBestellnummern
    End Function
#End Region

#Region "Kommission"

    Public Property Kommission As String
        Get
            Return SonstigeDaten.Kommission
        End Get
        Set(value As String)
            SonstigeDaten.Kommission = value
            PropertyChanged("Kommission")
        End Set
    End Property
#End Region

#Region "UseArbeitswerte"

    Public Property UseArbeitswerte() As Boolean Implements IProjektRegieVorgang.UseArbeitswerte
        Get
            ' -1 marks "not read yet". The value comes from the order's extra data, and "nix"
            ' stands for "no entry", which yields 0 (false). The comma is replaced because Val
            ' only accepts a dot as decimal separator, so "1,0" becomes 1.
            If intUseArbeitswerte = -1 Then
                Dim strf As String
                strf = GetSonstDaten(TableKleinteil_SonstDaten, AuftragNr, 0, TypSonstigeRegieDaten.UseArbeitswerte, "nix")
                If strf <> "nix" Then
                    Try
                        intUseArbeitswerte = Val(strf.Replace(",", "."))
                    Catch ex As Exception
                        Debug.Print("Fehler: " & ex.Message)
                        intUseArbeitswerte = 0
                    End Try
                Else
                    intUseArbeitswerte = 0
                End If
            End If
            Return intUseArbeitswerte <> 0
        End Get
        Set(value As Boolean)
            ' The setter only updates the cached field as 0 or 1. Nothing is written back here.
            If value = False Then
                intUseArbeitswerte = 0
            Else
                intUseArbeitswerte = 1
            End If
            PropertyChanged("UseArbeitswerte")
        End Set
    End Property
    Public Property PreisProArbeitswert() As Double Implements IProjektRegieVorgang.PreisProArbeitswert
        Get
            ' -99 marks "not read yet". For example, stored "12,50" becomes "12.50" and then 12.5.
            ' Assigning -99 through the setter makes the next read reload the stored value.
            If dblPreisProArbeitswert = -99 Then
                Dim strPreisPro As String
                strPreisPro = GetSonstDaten(TableKleinteil_SonstDaten, AuftragNr, 0, TypSonstigeRegieDaten.PreisProArbeitswert, "nix")
                If strPreisPro <> "nix" Then
                    dblPreisProArbeitswert = Val(strPreisPro.Replace(",", "."))
                Else
                    dblPreisProArbeitswert = 0
                End If
            End If
            Return dblPreisProArbeitswert
        End Get
        Set(value As Double)
            dblPreisProArbeitswert = value
            PropertyChanged("PreisProArbeitswert")
        End Set
    End Property
    Public Property MinutenProArbeitswert As Double Implements IProjektRegieVorgang.MinutenProArbeitswert
        Get
            Return RegieDaten.MinutenProArbeitswert
        End Get
        Set(value As Double)
            RegieDaten.MinutenProArbeitswert = value
            PropertyChanged("MinutenProArbeitswert")
        End Set
    End Property
#End Region

#Region "InTerminplaner Verwaltung"
    Public Property InTerminplanerAnzeigen As Boolean
        Get
            ' Not cached: every read asks the scheduler provider again, always with project kind V
            ' for this order number.
            Return tpProjektObjektProvider.IsProjektInTerminplaner(AuftragNr, tpProjektObjektProvider.ProjektArt.V)
        End Get
        Set(value As Boolean)
            If value Then
                tpProjektObjektProvider.ProjektInTerminplanerEinblenden(AuftragNr, tpProjektObjektProvider.ProjektArt.V)
            Else
                tpProjektObjektProvider.ProjektInTerminplanerAusblenden(AuftragNr, tpProjektObjektProvider.ProjektArt.V)
            End If
            PropertyChanged("InTerminplanerAnzeigen")
        End Set
    End Property

#End Region

#Region "Rechnungsverrechnungsdaten"
    Public ReadOnly Property AbgerechnetMitProjektauftrag As Boolean
        Get
            ' Depends on the field that LoadAbrechnungsdaten fills, so it stays stale until that
            ' method has run.
            Return AbgerechnetMitProjektauftragNr <> ""
        End Get
    End Property
    ''' <summary>
    ''' Reads the first billing link row for this order's number and caches the linked order number,
    ''' status and key. When nothing is found, all three are reset to "" or 0. Afterwards it raises
    ''' change notifications for every property derived from these fields.
    ''' </summary>
    Public Sub LoadAbrechnungsdaten()
        Using ta As New tblKleinteil_Projekt_VerrechnungTableAdapters.Kleinteil_Projekt_VerrechnungTableAdapter
            Dim objTable = ta.GetDataByKopfNummer(AuftragNr)
            If objTable.Rows.Count > 0 Then
                strAbgerechnetMitAuftragNr = objTable.Rows(0).Item("AuftragNr")
                ' A link to a regie invoice is reported as Archiv, and its key is the RechnungNr
                ' looked up in Auftrag. NZ turns a missing match into "". Single quotes are
                ' doubled for the SQL literal, so O'Neil becomes O''Neil.
                If objTable.Rows(0).Item("AuftragStatus") = evrovanProjektauftrag.TypAuftragStatus.RegieRechnung Then
                    intAbgerechnetMitAuftragStatus = evrovanProjektauftrag.TypAuftragStatus.Archiv
                    strAbgerechnetMitSonstKey = NZ(SqlConnect.DLookUp("RechnungNr", "Auftrag", "AuftragNr='" & strAbgerechnetMitAuftragNr.Replace("'", "''") & "'"), "")
                Else
                    intAbgerechnetMitAuftragStatus = objTable.Rows(0).Item("AuftragStatus")
                    strAbgerechnetMitSonstKey = objTable.Rows(0).Item("SonstKey")
                End If
            Else
                strAbgerechnetMitAuftragNr = ""
                strAbgerechnetMitSonstKey = ""
                intAbgerechnetMitAuftragStatus = 0
            End If
            PropertyChanged("AbgerechnetMitProjektauftragNr")
            PropertyChanged("AbgerechnetMitProjektauftragStatus")
            PropertyChanged("AbgerechnetMitProjektauftragSonstKey")
            PropertyChanged("KannVerrechnetWerden")
            PropertyChanged("AbgerechnetMitProjektauftrag")
        End Using
    End Sub
    Public ReadOnly Property AbgerechnetMitProjektauftragNr As String
        Get
            Return strAbgerechnetMitAuftragNr
        End Get
    End Property
    Public ReadOnly Property AbgerechnetMitProjektauftragStatus As Integer
        Get
            Return intAbgerechnetMitAuftragStatus
        End Get
    End Property
    Public ReadOnly Property AbgerechnetMitProjektauftragSonstKey As String
        Get
            Return strAbgerechnetMitSonstKey
        End Get
    End Property
    Public ReadOnly Property AbgerechnetMitRegieauftrag As Boolean
        Get
            Return AbgerechnetMitRegieauftragNr <> ""
        End Get
    End Property

    ''' <summary>
    ''' Queries on every read and does not cache. The row's KopfNummer is returned only when the
    ''' row's Herkunft equals this order's VorgangArt. Otherwise, or when there is no row, the
    ''' result is "". AbgerechnetMitRegieauftrag calls this, so it queries as well.
    ''' </summary>
    Public ReadOnly Property AbgerechnetMitRegieauftragNr As String
        Get
            Using ta As New tblKleinteil_Projekt_VerrechnungTableAdapters.Kleinteil_Projekt_VerrechnungTableAdapter
                Dim objTable As tblKleinteil_Projekt_Verrechnung.Kleinteil_Projekt_VerrechnungDataTable
                objTable = ta.GetDataByKopfNummer(AuftragNr)
                If objTable.Rows.Count > 0 AndAlso
                    objTable(0).Herkunft = Me.VorgangArt Then
                    Return objTable(0).KopfNummer
                End If
            End Using
            Return ""
        End Get
    End Property
#End Region

#Region "Bemerkungsdaten"
    ''' <summary>
    ''' Bemerkung Kopfebene, in der Anzeigebox werden die Zeilen aus dem Memo angezeigt
    ''' </summary>
    Public Property Bemerkung As String
        Get
            Return RegieDaten.SonderBemerkung
        End Get
        Set(value As String)
            RegieDaten.SonderBemerkung = value
            PropertyChanged("Bemerkung")
        End Set
    End Property

    Public Property InterneBemerkungAnzeigen() As Boolean
        Get
            ' Only a view flag held in a field. It is not stored with the order data.
            Return blnInterneBemerkungAnzeigen
        End Get
        Set(value As Boolean)
            blnInterneBemerkungAnzeigen = value
            PropertyChanged("InterneBemerkungAnzeigen")
        End Set
    End Property
    Public ReadOnly Property InterneBemerkung As String
        Get
            ' Looked up on every read from the customer's address record (group 1) by the customer
            ' number in RegieDaten. The number is joined into the criteria without quotes.
            Return NZ(SqlConnect.DLookUp("Bemerkung", "Adressen", "Nummer=" & RegieDaten.B_KundenNummer & " AND Gruppe=1"))
        End Get
    End Property

#End Region

#Region "IGobd"
    Public Function SetTestIndicator() As Boolean Implements IZUGFeRDErzeugung.SetTestIndicator
        ' Always returns False for this order type.
        Return False
    End Function
#End Region

#Region "ZUGFerd"


    Friend Shared Function CreateZUGFeRD_TempDateiname() As String
        ' The name is built from the local program path plus a timestamp down to seconds. Two
        ' calls within the same second therefore return the same file name.
        Return App.ProgPfad.LokalerPfad & "tmpZUGFERD" & Format(Date.Now, "yyddmmHHmmss") & ".xml"
    End Function

    ''' <summary>
    ''' Formats with a culture-dependent pattern and then normalises the result to a dot as decimal
    ''' mark with no grouping. NK=2 builds "#,##0.00" and NK=0 builds "#0". For example, "1.234,50"
    ''' (dot first) becomes "1234.50", "1,234.50" (comma first) also becomes "1234.50", and a single
    ''' "12,50" becomes "12.50".
    ''' </summary>
    Public Shared Function FormatBetrag(dblW As Double, Optional NK As Byte = 2) As String
        Dim s = Format(dblW, "#" & IIf(NK > 0, ",", "") & StrDup(NK, "#") & "0" & IIf(NK > 0, ".", "") & StrDup(NK, "0"))
        Dim iP = InStr(s, ".")
        Dim iK = InStr(s, ",")
        If iP > 0 AndAlso iK > 0 Then
            If iP < iK Then
                Return Replace(Replace(s, ".", ""), ",", ".")
            Else
                Return Replace(s, ",", "")
            End If
        Else
            Return Replace(s, ",", ".")
        End If
    End Function

#End Region

#Region "Rundung"
    Public Function RundungstabelleVerwenden() As Boolean Implements IProjektRegieVorgang.RundungstabelleVerwenden
        ' Same value as UseRundung, exposed through the interface method.
        Return UseRundung
    End Function

    Public Property UseRundung As Boolean
        Get
            Return SonstigeDaten.RundungstabelleVerwenden
        End Get
        Set(value As Boolean)
            SonstigeDaten.RundungstabelleVerwenden = value
            PropertyChanged("UseRundung")
        End Set
    End Property

#End Region

#Region "Zahlung"
    ''' <summary>
    ''' Hilfsfunktion zur Errechnung des Fälligkeitsdatums gemäß der regieauftragsinternen Regelung mit dem Zahlungsziel
    ''' </summary>
    ''' <param name="Druckdatum">Druckdatum des Auftrages</param>
    ''' <returns>Zu druckender Datumswert für Fälligkeitsdatum</returns>
    Public Function CalcZahlungszielDatum(Druckdatum As Date) As Date
        ' Zahlziel days are added either to the print date or to the end of its month. Example
        ' with Zahlziel 14 and a print date on day 10 of a 30-day month: the due date is day 24,
        ' or with month end the 14th of the next month.
        If ZahlzielZuMonatsende Then
            Return DateAdd(DateInterval.Day, Zahlziel, Quatero.Basis.Datentypen.UtilDate.GetMonatsende(Druckdatum))
        Else
            Return DateAdd(DateInterval.Day, Zahlziel, Druckdatum)
        End If
    End Function
#End Region

    ''' <summary>
    ''' The list instance is created once and cleared on every read, so a caller still holding the
    ''' previous result sees it refilled. Missing LeitwegID, bank connection or Sachbearbeiter are
    ''' errors. For the contact phone and email, a fallback to the company data gives a warning, and
    ''' a missing fallback gives an error.
    ''' </summary>
    Public ReadOnly Property XRechnungMeldungen As List(Of clsPositionFehlerWarnung)
        Get
            If objXRechnungMeldungen Is Nothing Then
                objXRechnungMeldungen = New List(Of clsPositionFehlerWarnung)
            Else
                objXRechnungMeldungen.Clear()
            End If
            'Mindestforderungen nach XRechnung:
            If LeitwegID = "" Then
                objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.LeitwegIDFehlt, "LeitwegID fehlt"))
            End If
            If IDBankverbindung = 0 Then
                objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.BankverbindungFehlt, "Bankverbindung fehlt"))
            End If
            If Sachbearbeiter = "" Then
                objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.SachbearbeiterFehlerhaft, "Sachbearbeiter muß angegeben werden"))
            Else
                If AdrNrSachbearbeiter = 0 Then
                    Using ta As New DataSets.tblAdressenTableAdapters.AdressenTableAdapter
                        ' Without an assigned address number, the name is matched as a prefix
                        ' against group 4 addresses.
                        Dim objTableP = ta.GetDataByGruppe_LikeSuchname(4, Sachbearbeiter & "%")
                        ' Several matches warn only when the company phone is empty. The Else
                        ' branch covers both zero and exactly one match and always adds the
                        ' "keinem" warning.
                        If objTableP.Rows.Count > 1 Then
                            If Firmendaten.Telefon = "" Then
                                objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.SachbearbeiterFehlerhaft, "Sachbearbeiter kann {0} Personal zugeordnet werden".Replace("{0}", "nicht eindeutig einem")))
                            End If
                        Else
                            objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.SachbearbeiterFehlerhaft, "Sachbearbeiter kann {0} Personal zugeordnet werden".Replace("{0}", "keinem")))
                        End If
                    End Using
                    ' With no assigned person, phone and email always come from the company data.
                    ' An empty value is an error, and a present value gives a warning that names
                    ' it.
                    If Firmendaten.Telefon = "" Then
                        objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.EigeneTelefonNrFehlt, "In den Firmendaten wurde keine {0} angegeben".Replace("{0}", "Telefonnummer")))
                    Else
                        objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.EigeneTelefonNrFehlt, "Telefonnummer der Firmendaten wird verwendet " & Firmendaten.Telefon))
                    End If
                    If Firmendaten.eMail = "" Then
                        objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.eMailAbsenderFehlt, "In den Firmendaten wurde keine {0} angegeben".Replace("{0}", "eMail")))
                    Else
                        objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.eMailAbsenderFehlt, "eMail der Firmendaten wird verwendet " & Firmendaten.eMail))
                    End If
                Else
                    ' With an assigned person, the company data is checked only for the phone or
                    ' email that the person lacks.
                    If AuswahlSachbearbeiter.Telefon = "" Then
                        If Firmendaten.Telefon = "" Then
                            objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.EigeneTelefonNrFehlt, "In den Firmendaten wurde keine {0} angegeben".Replace("{0}", "Telefonnummer")))
                        Else
                            objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.EigeneTelefonNrFehlt, "Telefonnummer der Firmendaten wird verwendet " & Firmendaten.Telefon))
                        End If
                    End If
                    If AuswahlSachbearbeiter.eMail = "" Then
                        If Firmendaten.eMail = "" Then
                            objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.eMailAbsenderFehlt, "In den Firmendaten wurde keine {0} angegeben".Replace("{0}", "eMail")))
                        Else
                            objXRechnungMeldungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.eMailAbsenderFehlt, "eMail der Firmendaten wird verwendet " & Firmendaten.eMail))
                        End If
                    End If
                End If

            End If
            ' The same list is passed to the positions before it is returned, so the result also
            ' holds whatever Positionen.XRechnungMeldungen adds.
            Positionen.XRechnungMeldungen(objXRechnungMeldungen)
            Return objXRechnungMeldungen
        End Get
    End Property

End Class
