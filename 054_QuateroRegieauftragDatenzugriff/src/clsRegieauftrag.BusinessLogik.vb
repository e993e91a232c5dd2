' Exposes the business-facing properties of a Regie order for data binding. Most are thin wrappers
' over fields of RegieDaten whose setters raise PropertyChanged, and some getters compute their
' value through database lookups (default bank account, exchange rate, seller, site manager,
' invoice number). Settlement with a project order lives in one Kleinteil_Projekt_Verrechnung row,
' which SetProjektVerrechnung creates or updates and the Verrechnet… properties read. Per-status
' extra values, such as the clerk's address number and costing details, live in the SonstDaten
' table. Several getters cache their first result in fields (currencies, clerk address, exchange
' rate with -1 meaning not yet determined, ZUGFeRD attachments), so later reads do not query
' again.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datentypen
Imports Quatero.Regieauftrag.Datenzugriff.tblKleinteil_SonstDatenTableAdapters
Imports Quatero.Basis.DataSets.tblAuftrag_Kreditoren_KtoStammdatenTableAdapters
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Artikel.Suchen

Partial Public Class clsRegieauftrag
    Implements System.ComponentModel.INotifyPropertyChanged, IProjektRegieVorgang, quatero.Druckengine.Interfaces.IZUGFeRDErzeugung, ICheckAufFremdUpdate, Quatero.Basis.Interfaces.IZUGFeRD_DateianhangVerarbeitung

#Region "Update tbl_Kleinteil_Projekt_Verrechnung /"


#End Region


    ''' <summary>
    ''' Percent view of the same Skonto fraction that Skontosatz holds: a stored 0.02 reads as 2.0,
    ''' and setting 3 stores 0.03. The setter announces the change under the name Skontosatz, not
    ''' under this property's own name.
    ''' </summary>
    Public Property SkontosatzProzent() As Double
        Get
            Return Me.RegieDaten.Skonto * 100.0
        End Get
        Set(ByVal Value As Double)
            Me.RegieDaten.Skonto = Value / 100.0
            Me.PropertyChanged("Skontosatz")
        End Set
    End Property
    ''' <summary>
    ''' Alias of Kontonummer in both directions, so a set here raises both the Kontonummer and the
    ''' FibuKontonummer notification.
    ''' </summary>
    Public Property FibuKontonummer() As String
        Get
            Return Me.Kontonummer
        End Get
        Set(ByVal Value As String)
            Me.Kontonummer = Value
            Me.PropertyChanged("FibuKontonummer")
        End Set
    End Property
    Public Property Skontosatz() As Double
        Get
            Return Me.RegieDaten.Skonto
        End Get
        Set(ByVal Value As Double)
            Me.RegieDaten.Skonto = Value
            Me.PropertyChanged("Skontosatz")
        End Set
    End Property
    Public Property Rabatt() As Double
        Get
            Return Me.RegieDaten.Rabatt
        End Get
        Set(ByVal Value As Double)
            Me.RegieDaten.Rabatt = Value
            Me.PropertyChanged("Rabatt")
        End Set
    End Property

    Public Property Kontonummer() As String
        Get
            ' ToString turns whatever type the data layer uses for Konto into text. The setter
            ' assigns the string straight back.
            Return Me.RegieDaten.Konto.ToString
        End Get
        Set(ByVal Value As String)
            Me.RegieDaten.Konto = Value
            Me.PropertyChanged("Kontonummer")
        End Set
    End Property
    Public Property Gegenkonto() As String
        Get
            Return Me.RegieDaten.GegenKonto.ToString
        End Get
        Set(ByVal Value As String)
            Me.RegieDaten.GegenKonto = Value
            Me.PropertyChanged("Gegenkonto")
        End Set
    End Property
    Public Property Kostenstelle() As String
        Get
            Return Me.RegieDaten.Kostenstelle_1
        End Get
        Set(ByVal Value As String)
            Me.RegieDaten.Kostenstelle_1 = Value
            Me.PropertyChanged("Kostenstelle")
        End Set
    End Property
    Public Property IDBankverbindung() As Int32
        Get
            ' ID 0 means no account is stored. The fallback is the first row of the default-bank
            ' query, and it is not written into RegieDaten, so every read repeats the query until
            ' a value is set. It returns 0 when the query finds no rows.
            If Me.RegieDaten.IDBankverbindung = 0 Then
                'Default wählen
                Dim objTable = New Auftrag_Kreditoren_KtoStammdatenTableAdapter
                Dim objDataTable As tblAuftrag_Kreditoren_KtoStammdaten.Auftrag_Kreditoren_KtoStammdatenDataTable
                objDataTable = objTable.GetDefaultBankverbindung
                objTable = Nothing
                If objDataTable.Rows.Count > 0 Then
                    Return CType(objDataTable.Rows(0).Item("ID"), Integer)
                Else
                    Return 0
                End If
            Else
                Return Me.RegieDaten.IDBankverbindung
            End If
        End Get
        Set(ByVal Value As Int32)
            Me.RegieDaten.IDBankverbindung = Value
            Me.PropertyChanged("IDBankverbindung")
        End Set
    End Property
    ''' <summary>
    ''' Computed anew on each read from the current order number.
    ''' </summary>
    Public ReadOnly Property AuftragFilesPfad() As String
        Get
            Return clsVorgaben.GetRegieFilesPfad(Me.AuftragNr)
        End Get
    End Property
    Public ReadOnly Property BearbeitungErlaubt() As Boolean
        Get
            Return Not Me.BearbeitungGesperrt
        End Get
    End Property
    Public Overridable Property BearbeitungGesperrt() As Boolean
        Get
            ' The lock is the union of the explicit flag and settlement with a project order.
            ' Because the setter writes only the flag, setting False still leaves the order locked
            ' while AbgerechnetMitProjektauftrag is true.
            Return Me.RegieDaten.BearbeitungSperren OrElse Me.AbgerechnetMitProjektauftrag
        End Get
        Set(ByVal value As Boolean)
            Me.RegieDaten.BearbeitungSperren = value
            ' BearbeitungErlaubt is derived from this property, so both names are announced.
            Me.PropertyChanged("BearbeitungGesperrt")
            Me.PropertyChanged("BearbeitungErlaubt")
        End Set
    End Property
    Public ReadOnly Property Sperrgrund() As String
        Get
            ' Joins the reasons with a comma, e.g. "GoBD gesperrt, abgerechnet mit Projektauftrag
            ' P-100". A lock caused only by the explicit flag, with GoDBGesperrt false, yields an
            ' empty reason while still locked.
            If Me.BearbeitungGesperrt = True Then
                Dim strReturn As String = ""
                If Me.GoDBGesperrt Then strReturn = "GoBD gesperrt"
                If Me.AbgerechnetMitProjektauftrag Then
                    If strReturn <> "" Then strReturn &= ", "
                    strReturn &= "abgerechnet mit Projektauftrag " & Me.AbgerechnetMitProjektauftragNr
                End If
                Return strReturn
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Rückgabe ob das Hinzufügen von Positionen erlaubt ist
    ''' </summary>
    Public ReadOnly Property AllowAddPositionen() As Boolean
        Get
            ' Looks only at the explicit flag, unlike BearbeitungGesperrt. Positions can therefore
            ' still be added on an order that is locked only by settlement with a project order.
            Return Not Me.RegieDaten.BearbeitungSperren
        End Get
    End Property
    ''' <summary>
    ''' Rückgabe ob das Löschen Positionen erlaubt ist
    ''' </summary>
    Public ReadOnly Property AllowDeletePositionen() As Boolean
        Get
            ' Same rule as AllowAddPositionen: only the explicit lock flag decides.
            Return Not Me.RegieDaten.BearbeitungSperren
        End Get
    End Property

    Public Property Abgabetermin() As Date
        Get
            ' Date is a value type, so a null reminder date is reported as 1 January 1900 instead
            ' of Nothing.
            If Me.RegieDaten.Row.IsErinnerungAmNull Then
                Return New Date(1900, 1, 1)
            Else
                Return Me.RegieDaten.Row.ErinnerungAm
            End If
        End Get
        Set(ByVal value As Date)
            Me.RegieDaten.Row.ErinnerungAm = value
            Me.PropertyChanged("Abgabetermin")
        End Set
    End Property

    Public Property AbgabeterminErinnern() As Boolean
        Get
            ' Read and written directly on the underlying row, not through a RegieDaten wrapper
            ' field.
            Return Me.RegieDaten.Row.Erinnern
        End Get
        Set(ByVal value As Boolean)
            Me.RegieDaten.Row.Erinnern = value
            Me.PropertyChanged("AbgabeterminErinnern")
        End Set
    End Property
    Public Property LetzteAenderung() As Date
        Get
            ' If reading the capture date throws, the getter calls its own setter and returns
            ' today. That setter only raises the notification and stores nothing, so the fallback
            ' is recomputed on every failing read.
            Try
                Return Me.RegieDaten.ErfassungsDatum
            Catch ex As Exception
                Me.LetzteAenderung = Date.Today
                Return Date.Today
            End Try
        End Get
        Set(ByVal Value As Date)
            Me.PropertyChanged("LetzteAenderung")
        End Set
    End Property

#Region "Projektverrechnung"
    ''' <summary>
    ''' Creates or updates the single settlement row that links this order (its own number becomes
    ''' KopfNummer) to the order that settled it. A new row is made only when none exists yet and a
    ''' non-empty target number is passed. Otherwise the existing row's four fields are overwritten.
    ''' </summary>
    Public Sub SetProjektVerrechnung(ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String, ByVal LfdZaehler As Integer)
        Dim KleinteilVerrechnet As tblKleinteil_Projekt_Verrechnung.Kleinteil_Projekt_VerrechnungRow
        KleinteilVerrechnet = Me.Kleinteil_Projekt_VerrechnungRow
        If KleinteilVerrechnet Is Nothing AndAlso AuftragNr <> "" Then
            ' The row is created from, and added to, the in-memory table held by
            ' objTable_KleinteilVerrechnet. Nothing here writes it to the database.
            KleinteilVerrechnet = CType(Me.objTable_KleinteilVerrechnet.Table, tblKleinteil_Projekt_Verrechnung.Kleinteil_Projekt_VerrechnungDataTable).NewKleinteil_Projekt_VerrechnungRow()
            KleinteilVerrechnet.KopfNummer = Me.AuftragNr
            KleinteilVerrechnet.AuftragNr = AuftragNr
            KleinteilVerrechnet.AuftragStatus = AuftragStatus
            KleinteilVerrechnet.SonstKey = SonstKey
            KleinteilVerrechnet.LfdZaehler = LfdZaehler
            CType(Me.objTable_KleinteilVerrechnet.Table, tblKleinteil_Projekt_Verrechnung.Kleinteil_Projekt_VerrechnungDataTable).AddKleinteil_Projekt_VerrechnungRow(KleinteilVerrechnet)
        Else
            KleinteilVerrechnet.AuftragNr = AuftragNr
            KleinteilVerrechnet.AuftragStatus = AuftragStatus
            KleinteilVerrechnet.SonstKey = SonstKey
            KleinteilVerrechnet.LfdZaehler = LfdZaehler
        End If
        ' Only VerrechnetMitAuftrag is announced. VerrechnetMitAuftragNr, VerrechnetMitRechnungNr
        ' and VerrechnetMitDebitorInfo read the same row but get no notification.
        Me.PropertyChanged("VerrechnetMitAuftrag")
    End Sub

    Public ReadOnly Property VerrechnetMitAuftrag() As Boolean
        Get
            ' Linked means that a settlement row exists, whatever its contents are.
            If Me.Kleinteil_Projekt_VerrechnungRow Is Nothing = False Then Return True 'Projektauftrag vorhanden
            Return False
        End Get
    End Property
    Public ReadOnly Property VerrechnetMitAuftragNr() As String
        Get
            If Me.Kleinteil_Projekt_VerrechnungRow Is Nothing = False Then Return Me.Kleinteil_Projekt_VerrechnungRow.AuftragNr
            Return ""
        End Get
    End Property
    Public ReadOnly Property VerrechnetMitRechnungNr() As String
        Get
            ' For linked status 40 or 70, the result is the RechnungNr stored in table Auftrag for
            ' the linked order number. Single quotes are doubled so the number fits the SQL
            ' literal, and a null lookup becomes "". For any other status the SonstKey of the row
            ' is returned unchanged.
            If Me.Kleinteil_Projekt_VerrechnungRow Is Nothing = False Then
                Dim strRechNr = Me.Kleinteil_Projekt_VerrechnungRow.SonstKey
                If Me.Kleinteil_Projekt_VerrechnungRow.AuftragStatus = 40 OrElse Me.Kleinteil_Projekt_VerrechnungRow.AuftragStatus = 70 Then
                    'Rechnung
                    strRechNr = UtilString.NZ(Datenbank.SqlConnect.DLookUp("RechnungNr", "Auftrag", "AuftragNr='" & Replace(Me.Kleinteil_Projekt_VerrechnungRow.AuftragNr, "'", "''") & "'"), "")
                End If
                Return strRechNr
            End If
            Return ""
        End Get
    End Property
    Public ReadOnly Property VerrechnetMitDebitorInfo() As String
        Get
            If Me.Kleinteil_Projekt_VerrechnungRow Is Nothing = False Then
                Dim strRechNr = Me.Kleinteil_Projekt_VerrechnungRow.SonstKey
                ' Resolves the number the same way as VerrechnetMitRechnungNr and then asks for
                ' its open amount.
                If Me.Kleinteil_Projekt_VerrechnungRow.AuftragStatus = 40 OrElse Me.Kleinteil_Projekt_VerrechnungRow.AuftragStatus = 70 Then
                    'Rechnung
                    strRechNr = UtilString.NZ(Datenbank.SqlConnect.DLookUp("RechnungNr", "Auftrag", "AuftragNr='" & Replace(Me.Kleinteil_Projekt_VerrechnungRow.AuftragNr, "'", "''") & "'"), "")
                End If
                Dim decRest As Double
                Try
                    ' An open amount of exactly 0 reads as paid and any other value as booked but
                    ' unpaid. An exception from the lookup gives "", the same as when no link
                    ' exists.
                    decRest = Quatero.Debitoren.Allgemein.DebitorBase.GetOPBetrag(strRechNr)
                    If decRest = 0 Then Return "Debitor bezahlt"
                    Return "Debitor gebucht - nicht bezahlt"
                Catch ex As Exception
                    Return ""
                End Try
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property Verrechenbar() As Boolean
        Get
            ' Offsetting is possible only while no settlement row exists and the status is Druck,
            ' ArtikelBestellen, Eingabe or Teillieferung. Every other status, and any linked
            ' order, gives False.
            If VerrechnetMitAuftrag = False Then
                'Nicht verrechnet. Nun Status aus noch im Prozess befindlichen Kleinteilen.
                If Me.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.Druck OrElse Me.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.ArtikelBestellen OrElse Me.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.Eingabe Then
                    Return True 'Noch nicht verrechnet. Es wird nicht gern berechnet aber die Bedingungen sind erfüllt.
                End If
                If Me.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.Teillieferung Then Return True
            End If
            Return False
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Sachbearbeiter als Zeichenkette ermitteln
    ''' </summary>
    Public Property Sachbearbeiter() As String Implements IProjektRegieVorgang.Sachbearbeiter
        Get
            ' The per-status SonstDaten row found here is the one AdrNrSachbearbeiter writes, so
            ' Wert holds the address number as text. RegieDaten.Sachbearbeiter is used only when
            ' no row exists for the current status. The setter is empty, so assigning this
            ' property stores nothing.
            Dim zeile As tblKleinteil_SonstDaten.Kleinteil_SonstDatenRow = Me.SachbearbeiterZuStatus(Me.AuftragStatus)
            If zeile Is Nothing = False Then
                Return zeile.Wert
            Else
                Return Me.RegieDaten.Sachbearbeiter.ToString
            End If
        End Get
        Set(ByVal Value As String)
        End Set
    End Property
    ''' <summary>
    ''' AdrNummer des Sachbearbeiters. Aus Tabelle SonstDaten
    ''' </summary>
    Public Property AdrNrSachbearbeiter() As Integer
        Get
            Dim DTSachbearbeiter As tblKleinteil_SonstDaten.Kleinteil_SonstDatenRow = Me.SachbearbeiterZuStatus(Me.AuftragStatus)
            If DTSachbearbeiter Is Nothing = False Then
                Try
                    ' A Wert that cannot be converted to an integer is swallowed and reads as 0,
                    ' the same as a missing row.
                    Return CType(DTSachbearbeiter.Wert, Integer)
                Catch ex As Exception
                End Try
            End If
            Return 0
        End Get
        Set(ByVal value As Integer)
            ' Stored under the current status. After AuftragStatus changes, reads go to another
            ' row, and that row may not exist, which gives 0.
            Me.SetSonstDaten(Me.AuftragStatus, "", evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.AdrNrSachbearbeiter, value.ToString)
            Me.PropertyChanged("AdrNrSachbearbeiter")
        End Set
    End Property
    Public Property AuswahlSachbearbeiter() As tblAdressen.AdressenRow
        'implements IProjektRegieVorgang.AuswahlSachbearbeiter Als Objekt geht es nicht, da tblAdressen.AdressenRow in diesem H-Projekt-Strukturvorgang keinen Zugriff auf die Datenbank erlaubt
        Get
            ' The cached address row is reloaded only when the number is positive and the cache is
            ' empty or holds another Nummer. A lookup by group 4 and number is accepted only with
            ' exactly one hit. With zero or several hits the cache keeps whatever it held before.
            If Me.AdrNrSachbearbeiter > 0 Then
                If Me.objAuswahlSachbearbeiter Is Nothing OrElse Me.objAuswahlSachbearbeiter.Nummer <> Me.AdrNrSachbearbeiter Then
                    Using daAdressen As New tblAdressenTableAdapters.AdressenTableAdapter
                        Dim tblAdressen As tblAdressen.AdressenDataTable = daAdressen.GetDataByGruppe_Nummer(4, Me.AdrNrSachbearbeiter)
                        If tblAdressen.Rows.Count = 1 Then
                            Me.objAuswahlSachbearbeiter = CType(tblAdressen.Rows(0), tblAdressen.AdressenRow)
                        End If
                    End Using
                End If
                Return Me.objAuswahlSachbearbeiter
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal Value As tblAdressen.AdressenRow)
            ' Caches the row, then writes its number through AdrNrSachbearbeiter. Passing Nothing
            ' sets the number to 0, so the getter then returns Nothing.
            Me.objAuswahlSachbearbeiter = Value
            If Me.objAuswahlSachbearbeiter Is Nothing = False Then
                Me.Sachbearbeiter = Me.objAuswahlSachbearbeiter.SuchName
                Me.AdrNrSachbearbeiter = Me.objAuswahlSachbearbeiter.Nummer
            Else
                Me.AdrNrSachbearbeiter = 0
            End If
        End Set
    End Property

    Public Function LoadKalkDetails(FuerStatus As Integer) As clsKalkulationDetails
        ' Costing details are kept as XML in the Wert of the row with SonstKey "KalkDetails"
        ' for that status. Only the first match is used.
        Dim KalkDetail = From KalkulationDetails In Me.TableKleinteil_SonstDaten Where KalkulationDetails.Status = FuerStatus AndAlso KalkulationDetails.SonstKey = "KalkDetails" Select KalkulationDetails
        ' The Wert string is UTF-8 encoded into a memory stream for the XmlSerializer. Malformed
        ' XML is swallowed and gives Nothing, as does a missing row.
        Dim destSerialisiert As New System.Xml.Serialization.XmlSerializer(GetType(clsKalkulationDetails))
        If KalkDetail.Count > 0 Then
            Try
                Return CType(destSerialisiert.Deserialize(New System.IO.MemoryStream(System.Text.Encoding.UTF8.GetBytes(KalkDetail.First.Wert))), clsKalkulationDetails)
            Catch ex As Exception
            End Try
        End If
        Return Nothing 'Es existiert kein Detaileintrag.
    End Function
    Public ReadOnly Property Gesamtkalkulation() As clsKalkulationDetails
        Get
            ' Kalk starts as Nothing, so the branch runs on every read. The whole order is
            ' recalculated, the first position's KalkDetails are saved under status 0 and then
            ' returned. At least one position must exist, because First throws on an empty list.
            Dim Kalk As clsKalkulationDetails = Nothing
            If Kalk Is Nothing Then
                Me.Positionen.AuftragKalkulieren()
                Me.SaveKalkDetails(Me.Positionen.First.KalkDetails, 0)
                Kalk = Me.Positionen.First.KalkDetails
            End If
            Return Kalk
        End Get
    End Property
    Public Function SachbearbeiterZuStatus(ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus) As tblKleinteil_SonstDaten.Kleinteil_SonstDatenRow
        ' The query is deferred and is evaluated twice, once by Count and once by First. Only rows
        ' of the given status whose WertID marks the clerk's address number qualify.
        Dim SachbearbeiterQuery = From Sachbearbeiter In Me.TableKleinteil_SonstDaten Where (Sachbearbeiter.Status = AuftragStatus AndAlso Sachbearbeiter.WertID = evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.AdrNrSachbearbeiter) Select Sachbearbeiter
        If SachbearbeiterQuery Is Nothing = False AndAlso SachbearbeiterQuery.Count > 0 Then
            Return SachbearbeiterQuery.First
        End If
        Return Nothing
    End Function
    Public Property Verkaeufer() As String Implements IProjektRegieVorgang.Verkaeufer
        Get
            ' Read live from table Auftrag for the project number on every get, with single quotes
            ' doubled. An empty project number gives "". The setter stores nothing and only
            ' notifies.
            If Me.RegieDaten.ProjektNummer.ToString <> "" Then
                Return Datenbank.SqlConnect.DLookUp("Verkäufer", "Auftrag", "AuftragNr='" & Replace(Me.RegieDaten.ProjektNummer, "'", "''") & "'")
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            Me.PropertyChanged("Verkaeufer")
        End Set
    End Property
    Public Property Bauleiter() As String Implements IProjektRegieVorgang.Bauleiter
        Get
            ' Same live lookup as Verkaeufer, on the Bauleiter column.
            If Me.RegieDaten.ProjektNummer.ToString <> "" Then
                Return Datenbank.SqlConnect.DLookUp("Bauleiter", "Auftrag", "AuftragNr='" & Replace(Me.RegieDaten.ProjektNummer, "'", "''") & "'")
            Else
                Return ""
            End If

        End Get
        Set(value As String)
            Me.PropertyChanged("Bauleiter")
        End Set
    End Property

    Public ReadOnly Property WaehrungenDataset() As DataView
        Get
            ' Loaded once on first read. Later reads return the cached table's default view, so
            ' database changes made after that point are not seen.
            If Me.objWährungen Is Nothing Then
                Dim WährungenAdapter As New tblWährungenTableAdapters.WährungenTableAdapter
                Me.objWährungen = WährungenAdapter.GetData()
            End If
            Return Me.objWährungen.DefaultView
        End Get
    End Property
    Public Property Druckwaehrung() As Byte
        Get
            Return Me.RegieDaten.Druckwährung
        End Get
        Set(ByVal Value As Byte)
            ' The rate lookup uses the currency ID. If no currency row matches, Wechselkurs is
            ' left alone. The Wechselkurs setter stores nothing, so the rate read back still comes
            ' from that getter's cache.
            Me.RegieDaten.Druckwährung = Value
            'Achtung: UI-Reihenfolge beachten (immer Wechselkurs vor IdruckWaehrung) sonst geht es an den eigenen DB-Kurs
            Dim WechselkursData As DataSet = Datenbank.SqlConnect.OpenDataset("SELECT FaktorEUR FROM Währungen WHERE WKZID=" & Value)
            If WechselkursData.Tables(0).Rows.Count > 0 Then
                Me.Wechselkurs = CType(WechselkursData.Tables(0).Rows(0).Item("FaktorEUR"), Double)
            End If

            Me.PropertyChanged("Druckwaehrung")
        End Set
    End Property
    Public Property Wechselkurs() As Double
        Get
            ' -1 marks "not yet determined". Once a rate is found it is cached, and later reads
            ' neither query nor recompute.
            If Me.dblWechselkurs = -1 Then
                Using today = New Kleinteil_SonstDatenTableAdapter
                    ' Loads the SonstDaten rows for this order and status with an empty SonstKey.
                    Dim SonstigeDatenTable = today.GetDataByAuftragNr_Status_SonstKey(Me.AuftragNr, Me.AuftragStatus, "")
                    If SonstigeDatenTable.Rows.Count > 0 Then
                        'Glättungstabelle für Vorschlagswerte
                        Dim VorschlagsPreis As Double = -1
                        For Each kurszeile As tblKleinteil_SonstDaten.Kleinteil_SonstDatenRow In SonstigeDatenTable.Rows
                            ' Stops at the first row whose WertID is 6. A row of the current
                            ' status becomes only a proposal, and a row of any other status
                            ' becomes the rate directly. Wert is parsed with the current culture.
                            If kurszeile.WertID = 6 Then
                                If kurszeile.Status = Me.AuftragStatus Then
                                    VorschlagsPreis = System.Convert.ToDouble(kurszeile.Wert)
                                Else
                                    Me.dblWechselkurs = System.Convert.ToDouble(kurszeile.Wert)
                                End If
                                Exit For
                            End If
                        Next
                        ' The loop ends at the first match, so at most one of the proposal and the
                        ' direct rate is set. This step adopts the proposal when it was the one
                        ' that was set.
                        If VorschlagsPreis <> -1 AndAlso Me.dblWechselkurs = -1 Then
                            Me.dblWechselkurs = VorschlagsPreis
                        End If
                    End If
                End Using
                ' Fallback is the FaktorEUR of the print currency, e.g. 1.08 when that currency
                ' row holds 1.08, or 1 if the currency ID is unknown.
                If Me.dblWechselkurs = -1 Then
                    Dim WechselkursData As DataSet = Datenbank.SqlConnect.OpenDataset("SELECT FaktorEUR FROM Währungen WHERE WKZID=" & Me.Druckwaehrung)
                    If WechselkursData.Tables(0).Rows.Count > 0 Then
                        Me.dblWechselkurs = CType(WechselkursData.Tables(0).Rows(0).Item("FaktorEUR"), Double)
                    Else
                        Me.dblWechselkurs = 1
                    End If
                End If
            End If
            Return Me.dblWechselkurs 'sonstiges PJ-Waehrung
        End Get
        Set(ByVal Value As Double)
            'Do Nothing. Wechselkurs wird ausschließlich in Standardfunktion festgelegt. Property-Set damit Binding funktioniert.
        End Set
    End Property

    Public Property DruckStandardtexte() As ClsDruckStandardtexte 'Als Standardtexte ohne nachfolgende s weil ich immer wieder etwas eintippe was nicht da ist
        Get
            ' Created on first access, so the getter never returns Nothing unless Nothing was
            ' assigned explicitly through the setter.
            If Me.objDruckStandardtexte Is Nothing Then
                Me.objDruckStandardtexte = New ClsDruckStandardtexte
            End If
            Return Me.objDruckStandardtexte
        End Get
        Set(ByVal Value As ClsDruckStandardtexte)
            Me.objDruckStandardtexte = Value
        End Set
    End Property
    Public Property UST() As Double
        Get
            ' Percent view of the stored VAT fraction. Setting 19 stores 0.19 and also sets to 19
            ' the percentage of every entry in ListeMWSTSaetze whose ID is 1.
            Return Me.RegieDaten.MWST * 100.0
        End Get
        Set(ByVal Value As Double)
            Me.RegieDaten.MWST = Value / 100.0
            For Each mwstsatz As clsRegieMWSTSatz In Me.ListeMWSTSaetze
                If mwstsatz.ID = 1 Then
                    mwstsatz.MWSTSatzProzent = Value
                End If
            Next
            Me.PropertyChanged("UST")
        End Set
    End Property
    ''' <summary>
    ''' ID des MWSt-Satzes
    ''' </summary>
    Public Overridable Property MWST() As Integer
        Get
            Return Me.RegieDaten.MwstDruck
        End Get
        Set(ByVal Value As Integer)
            ' The value is a rate ID, not a percentage. ZUGFeRD_MWSTInfo depends on it through
            ' RechnungParagraph13, so that name is announced as well.
            Me.RegieDaten.MwstDruck = Value
            Me.PropertyChanged("MWST")
            Me.PropertyChanged("ZUGFeRD_MWSTInfo")
        End Set
    End Property

    Public ReadOnly Property ZUGFeRD_Dokumente() As clsZUGFeRD_DateianhangCollection
        Get
            ' On first read the list is parsed from the status-0 SonstDaten row of type
            ' WeitereZUGFeRD_Dateien, and that row is kept in objRowZUGFeRD_Dokumente.
            If Me.objZUGFeRD_DateianhangCollection2 Is Nothing Then
                Me.objRowZUGFeRD_Dokumente = Me.GetSonstDatenRow(0, "", evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.WeitereZUGFeRD_Dateien)
                If Me.objRowZUGFeRD_Dokumente Is Nothing = False AndAlso Me.objRowZUGFeRD_Dokumente.IsWertNull = False Then
                    Me.objZUGFeRD_DateianhangCollection2 = clsZUGFeRD_Tools.GetDateilisteFromString(Me.objRowZUGFeRD_Dokumente.Wert, Me)
                End If
            End If
            ' Reached when the row is missing, its Wert is null, or parsing returned Nothing. An
            ' empty collection owned by this order is used instead, and it is cached like a parsed
            ' one.
            If Me.objZUGFeRD_DateianhangCollection2 Is Nothing Then
                Me.objZUGFeRD_DateianhangCollection2 = New Quatero.ProjektRegieauftrag.Basis.clsZUGFeRD_DateianhangCollection(Me)
            End If
            Return Me.objZUGFeRD_DateianhangCollection2
        End Get
    End Property

    Public ReadOnly Property ZUGFeRD_MWSTInfo() As String
        Get
            ' Applies only when RechnungParagraph13 holds. It lists a missing recipient tax ID and
            ' a missing own tax ID, joined by a comma, and otherwise returns "".
            If Me.RechnungParagraph13 Then
                Dim strInfo As String = ""
                If Me.Adresse1.UStIdent = "" Then
                    strInfo = "Steuernummer des Rechnungsempfängers fehlt"
                End If
                If Basis.Firmendaten.UStIdNr = "" Then
                    If strInfo <> "" Then strInfo &= ", "
                    strInfo &= "Eigene Steuernummer fehlt"
                End If
                Return strInfo
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property MWSTSaetzeUngleich0 As System.ComponentModel.ICollectionView
        Get
            ' Always returns Nothing.
            Return Nothing
        End Get
    End Property
    Public Function RechnungParagraph13() As Boolean
        ' True only when the stored rate ID equals 4.
        Return Me.MWST = 4
    End Function
    Public Property WechselkursPJWaehrung() As Double
        Get
            ' Fixed at 1.0. The setter discards its value and only notifies.
            Return 1.0
        End Get
        Set(ByVal Value As Double)
            Me.PropertyChanged("WechselkursPJWaehrung")
        End Set
    End Property
    Public Property Hauswaehrung() As Short
        Get
            Return Me.RegieDaten.Hauswährung
        End Get
        Set(ByVal Value As Short)
            Me.RegieDaten.Hauswährung = Value
            Me.PropertyChanged("Hauswaehrung")
        End Set
    End Property
    Public Property BearbeitungsStatus() As Short
        Get
            ' Always 1. The setter discards its value.
            Return 1
        End Get
        Set(ByVal Value As Short)
            Me.PropertyChanged("BearbeitungsStatus")
        End Set
    End Property
    ''' <summary>
    ''' Gewerk. Hier derzeitiger DB-Vorgabewert abgelegt
    ''' </summary>
    ''' <remarks>Derzeit nicht änderbar, da zu viel dran hängt.</remarks>
    Public Property Gewerk() As String
        Get
            Return Me.RegieDaten.Gewerk
        End Get
        Set(ByVal Value As String)
            Me.RegieDaten.Gewerk = Value
            Me.PropertyChanged("Gewerk")
        End Set
    End Property
    ''' <summary>
    ''' Gemeinkosten - müssen angegeben werden da sonst die Statistik nicht funktioniert.
    ''' </summary>
    Public Property GemeinkostenVorgabe() As Double Implements IProjektRegieVorgang.GemeinkostenVorgabe
        Get
            ' Fixed at 70, and the setter discards its value. LohngebundeneKostenVorgabe behaves
            ' the same way with 60.
            Return 70
        End Get
        Set(ByVal Value As Double)
            Me.PropertyChanged("GemeinkostenVorgabe")
        End Set
    End Property
    Public Property LohngebundeneKostenVorgabe() As Double Implements IProjektRegieVorgang.LohngebundeneKostenVorgabe
        Get
            Return 60
        End Get
        Set(ByVal Value As Double)
            Me.PropertyChanged("LohngebundeneKostenVorgabe")
        End Set
    End Property
    Public Property VorgabeMinutenWahl() As String
        Get
            ' Always "Eigen". The setter only notifies.
            Return "Eigen"
        End Get
        Set(ByVal Value As String)
            Me.PropertyChanged("VorgabeMinutenWahl")
        End Set
    End Property
    Public ReadOnly Property SonstigeDaten() As evrovanRegieauftragSonstigeDaten
        Get
            ' Created on first access and bound to this order. MontageDMProMin reads and writes
            ' its per-minute wage rate through this object.
            If Me.objSonstigeDaten Is Nothing Then Me.objSonstigeDaten = New evrovanRegieauftragSonstigeDaten(Me)
            Return Me.objSonstigeDaten
        End Get
    End Property
    Public Property MontageDMProMin() As Double Implements IProjektRegieVorgang.MontageDMProMin
        Get
            Return Me.SonstigeDaten.VorgabePreisProLohnminute
        End Get
        Set(ByVal Value As Double)
            Me.SonstigeDaten.VorgabePreisProLohnminute = Value
            Me.PropertyChanged("MontageDMProMin")
        End Set
    End Property
    Public Property MitZuschlaegen() As Integer
        Get
            ' Kept in a field of the object, not in RegieDaten, like MitAbschlaegen.
            Return Me.intMitZuschlägen
        End Get
        Set(ByVal Value As Integer)
            Me.intMitZuschlägen = Value
            Me.PropertyChanged("MitZuschlaegen")
        End Set
    End Property
    Public Property MitAbschlaegen() As Integer
        Get
            Return Me.intMitAbschlägen
        End Get
        Set(ByVal Value As Integer)
            Me.intMitAbschlägen = Value
            Me.PropertyChanged("MitAbschlaegen")
        End Set
    End Property

    Public Property KalkulationArt() As String Implements IProjektRegieVorgang.KalkulationArt
        Get
            ' The stored code is compared case-insensitively under Option Compare Text. "L" or "l"
            ' reads as Listenpreise, and every other code, including an empty one, reads as
            ' Zuschlagsgruppen.
            If Me.RegieDaten.KalkulationsArt = "L" Then Return "Listenpreise" Else Return "Zuschlagsgruppen"
        End Get
        Set(ByVal Value As String)
            ' Only the first character is stored, so "Listenpreise" stores "L" and
            ' "Zuschlagsgruppen" stores "Z". Prices are recalculated only when the positions are
            ' already loaded, and this does not force a load.
            Me.RegieDaten.KalkulationsArt = Left(Value, 1)
            If Me.objPositionen Is Nothing = False Then
                Me.objPositionen.AuftragKalkulieren()
                Me.objPositionen.UpdatePositionenPreisanzeige()
            End If
            Me.PropertyChanged("KalkulationArt")
            Me.PropertyChanged("ListenpreisKalkulation")
        End Set
    End Property
    Public ReadOnly Property ListenpreisKalkulation() As Boolean
        Get
            ' Derived from the display text of KalkulationArt, so KalkulationArt's setter also
            ' announces this name.
            Return Me.KalkulationArt = "Listenpreise"
        End Get
    End Property
    Public Property Kalkulation() As Double
        Get
            ' Kalkulation is the surcharge multiplier and LPreisKalkAufschlag the list-price
            ' multiplier, each stored directly in RegieDaten.
            Return Me.RegieDaten.ZuschlagMulti
        End Get
        Set(ByVal Value As Double)
            Me.RegieDaten.ZuschlagMulti = Value
            Me.PropertyChanged("Kalkulation")
        End Set
    End Property
    Public Property LPreisKalkAufschlag() As Double Implements IProjektRegieVorgang.LPreisKalkAufschlag
        Get
            Return Me.RegieDaten.ListeMulti
        End Get
        Set(ByVal Value As Double)
            Me.RegieDaten.ListeMulti = Value
            Me.PropertyChanged("LPreisKalkAufschlag")
        End Set
    End Property
    Public Property LPreisKalkNettoAufschlag() As Double
        Get
            ' Fixed at 0.0, and so is Kalkulation_DataNorm_Netto. Their setters only notify.
            Return 0.0
        End Get
        Set(ByVal Value As Double)
            Me.PropertyChanged("LPreisKalkNettoAufschlag")
        End Set
    End Property
    ''' <summary>
    ''' Normalweise nur für Anzeige, Preise eintragen in andere UI
    ''' </summary>
    Public Property Kalkulation_DataNorm_Art() As String Implements IProjektRegieVorgang.Kalkulation_DataNorm_Art
        Get
            ' Stored as text in the KalkulationNettoPreis field despite that field's name.
            Return Me.RegieDaten.KalkulationNettoPreis
        End Get
        Set(ByVal Value As String)
            Me.RegieDaten.KalkulationNettoPreis = Value
            Me.PropertyChanged("Kalkulation_DataNorm_Art")
        End Set
    End Property
    ''' <summary>
    ''' Normalweise nur für Anzeige, Preise eintragen in andere UI
    ''' </summary>
    Public Property Kalkulation_DataNorm_Netto() As Double
        Get
            Return 0.0
        End Get
        Set(ByVal Value As Double)
            Me.PropertyChanged("Kalkulation_DataNorm_Netto")
        End Set
    End Property

    Public Function OZMaskeWahlfrei() As Boolean
        ' Option Compare Text makes this match regardless of letter case, e.g. "Wahlfrei" counts.
        Return Me.OZMASKE = "WAHLFREI"
    End Function

End Class
