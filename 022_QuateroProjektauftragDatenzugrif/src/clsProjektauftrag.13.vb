' Holds the per-order state of a project order: cached position collections keyed by status and
' secondary key, the secondary key that picks the current offer, invoice, credit note or delivery
' note, temporary workers, addresses, print texts, currency conversion and measurement sheets.
' Most members load lazily into private fields on first read and raise PropertyChanged when
' replaced. The position caches are read and removed through one composite key built from the
' status, the secondary key and the narrowing settings. Overridable Create… factories let derived
' classes supply their own collection and model types. Option Compare Text makes every string
' comparison here case-insensitive.
Option Compare Text
Imports System.Collections.ObjectModel
Imports Quatero.Basis
Imports Quatero.Basis.DataSets
Partial Public Class clsProjektauftrag
    Inherits ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements ProjektRegieauftrag.Basis.IProjektRegieVorgang, quatero.Druckengine.Interfaces.IZUGFeRDErzeugung
    Implements IDisposable
    Implements Basis.Interfaces.IZUGFeRD_DateianhangVerarbeitung

#Region "Klassen-Deklarationen"

    'Deklarationen beinhalten Klasseneigenschaften

    Public ReadOnly Property ProjektRegieVorgaben() As ProjektRegieauftrag.Basis.clsVorgaben Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegieVorgang.ProjektRegieVorgaben
        Get
            ' Created on first access and kept per instance, so every later read returns the same
            ' settings object.
            If objProjektRegieVorgaben Is Nothing Then
                objProjektRegieVorgaben = New ProjektRegieauftrag.Basis.clsVorgaben
            End If
            Return objProjektRegieVorgaben
        End Get
    End Property
#End Region


    ''' <summary>
    ''' Cache of loaded position collections, keyed as "K" + sub-position status + ";" + secondary
    ''' key + ";;" + narrowing key + forced flag; Nothing means no cache exists yet.
    ''' </summary>
    Public Property PositionenZuStatusCollection As Collection
    ''' <summary>
    ''' Checks whether the position cache already holds an entry for this status, secondary key and
    ''' narrowing combination; it loads nothing.
    ''' </summary>
    Public Function PositionenZuStatusLoaded(AAuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ASonstKey As String, PosKalkEingrenzung As clsPositionenEingrenzung, UPosKalkulationErzwingen As Boolean) As Boolean

        Dim strKey As String = ""
        ' With no cache allocated, nothing can be loaded, so the result is False.
        If PositionenZuStatusCollection Is Nothing = False Then
            If PosKalkEingrenzung Is Nothing = False Then
                ' The Boolean is concatenated as its text, giving suffixes such as ";;" +
                ' EingrenzungKey + "True"; without a narrowing object it is just ";;False" or
                ' ";;True".
                strKey = ";;" & PosKalkEingrenzung.EingrenzungKey & UPosKalkulationErzwingen
            Else
                strKey = ";;" & UPosKalkulationErzwingen
            End If
            ' When several offers are allowed the raw secondary key always takes part in the key;
            ' otherwise GetSonstKeyWennRelevant decides what, for this status, goes into the key.
            ' Example: if GetStatusFürUnterpos returns 5, the effective secondary key is "A1" and
            ' there is no narrowing with the flag False, the looked-up key is "K5;A1;;False".
            If MehrereAngeboteMöglich Then
                Return PositionenZuStatusCollection.Contains("K" & evrovanProjektauftrag.GetStatusFürUnterpos(AAuftragStatus) & ";" & ASonstKey & strKey)
            Else
                Return PositionenZuStatusCollection.Contains("K" & evrovanProjektauftrag.GetStatusFürUnterpos(AAuftragStatus) & ";" & evrovanProjektauftrag.GetSonstKeyWennRelevant(AAuftragStatus, ASonstKey) & strKey)
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Removes exactly one cached position collection, the one matching status, secondary key,
    ''' narrowing and forced flag; it does nothing when no such entry exists.
    ''' </summary>
    Public Sub RemovePositionenZuStatus(AAuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ASonstKey As String, PosKalkEingrenzung As clsPositionenEingrenzung, UPosKalkulationErzwingen As Boolean)
        Dim strKey As String = ""
        If PositionenZuStatusCollection Is Nothing = False Then
            ' The existence check comes first because Collection.Remove throws for a missing key.
            If PositionenZuStatusLoaded(AAuftragStatus, ASonstKey, PosKalkEingrenzung, UPosKalkulationErzwingen) = True Then
                If PosKalkEingrenzung Is Nothing = False Then
                    ' This key must be built exactly as in PositionenZuStatusLoaded, or the Remove
                    ' below would miss the entry.
                    strKey = ";;" & PosKalkEingrenzung.EingrenzungKey & UPosKalkulationErzwingen
                Else
                    strKey = ";;" & UPosKalkulationErzwingen
                End If
                ' Fetches the collection through the three-argument overload so its foreign-update
                ' checking can be switched off before it leaves the cache.
                Dim Pos As clsBaseAuftragPositionCollection = Me.PositionenZuStatus(AAuftragStatus, ASonstKey, False)
                Pos.CheckFremdupdates = False
                If MehrereAngeboteMöglich Then
                    PositionenZuStatusCollection.Remove("K" & evrovanProjektauftrag.GetStatusFürUnterpos(AAuftragStatus) & ";" & ASonstKey & strKey)
                Else
                    PositionenZuStatusCollection.Remove("K" & evrovanProjektauftrag.GetStatusFürUnterpos(AAuftragStatus) & ";" & evrovanProjektauftrag.GetSonstKeyWennRelevant(AAuftragStatus, ASonstKey) & strKey)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Removes every cached collection whose own AuftragStatus and SonstKey match, whatever
    ''' narrowing key or forced flag it was stored under.
    ''' </summary>
    Public Sub RemovePositionenZuStatus(AAuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ASonstKey As String)
        Dim PosListe As New Collection, Pos As clsPositionCollection
        If PositionenZuStatusCollection Is Nothing = False Then
            ' Collection is 1-based and removal shifts later items down, so walking from Count to
            ' 1 keeps the remaining indices valid.
            For lngCount = PositionenZuStatusCollection.Count To 1 Step -1
                Pos = PositionenZuStatusCollection(lngCount)
                ' Matching uses the collection's own properties, not the cache key, and with
                ' Option Compare Text the SonstKey comparison ignores case.
                If Pos.AuftragStatus = AAuftragStatus AndAlso Pos.SonstKey = ASonstKey Then
                    ' Foreign-update checking is switched off before the collection is dropped
                    ' from the cache.
                    Pos.CheckFremdupdates = False
                    PositionenZuStatusCollection.Remove(lngCount)
                End If
            Next
        End If
    End Sub
#Region "Eigenschaften zur Preisstufe + Rundung"


#End Region

#Region "Sonstigen Key zuordnen"
    ''' <summary>
    ''' Display number for the current status: the current offer number, the order number, the
    ''' current progress invoice, credit note or delivery note number, or the final invoice number;
    ''' "" for statuses not listed and for offers when no current offer exists.
    ''' </summary>
    Public Property AnzeigeSonstKey() As String
        Get
            Select Case AuftragStatus
                Case evrovanProjektauftrag.TypAuftragStatus.MinStatus, evrovanProjektauftrag.TypAuftragStatus.StatusAngebot
                    ' Without a current offer there is no number to show, so the display key is
                    ' empty.
                    If AktAngebot Is Nothing = False Then
                        Return AktAngebot.AngebotNr
                    Else
                        Return ""
                    End If
                Case evrovanProjektauftrag.TypAuftragStatus.StatusMaterialBedarf, evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung
                    Return AuftragDaten.Anzeige_AuftragNr.ToString
                Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                    Return AktABRechnungNr
                Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                    Return AktGutschriftNr
                Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein
                    Return AktLieferscheinNr
                Case evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung
                    Return AuftragDaten.RechnungNr.ToString
                Case Else
                    Return ""
            End Select
        End Get
        Set(value As String)
            ' All branches are empty; the setter only raises the change notification, and the
            ' getter always derives its value from the current status.
            Select Case AuftragStatus
                Case evrovanProjektauftrag.TypAuftragStatus.MinStatus, evrovanProjektauftrag.TypAuftragStatus.StatusAngebot
                Case evrovanProjektauftrag.TypAuftragStatus.StatusMaterialBedarf
                Case evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung
                Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein
                Case evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung
            End Select
            PropertyChanged("AnzeigeSonstKey")
        End Set
    End Property
    ''' <summary>
    ''' Secondary key for the current status, read from and written to the matching current-document
    ''' field; statuses without such a field use the plain strSonstKey field.
    ''' </summary>
    Public Shadows Property SonstKey As String Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegieVorgang.SonstKey
        Get
            ' MinStatus and the remaining statuses fall through to strSonstKey.
            Select Case AuftragStatus
                Case evrovanProjektauftrag.TypAuftragStatus.StatusAngebot
                    Return AktAngebotNACHTRKZ
                Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                    Return AktABRechnungNr
                Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                    Return AktGutschriftNr
                Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein
                    Return AktLieferscheinNr
                Case Else
                    Return strSonstKey
            End Select
        End Get
        Set(value As String)
            ' While the flag is set, any nested write to SonstKey, such as one caused by the field
            ' assignments below, is ignored, which stops recursion.
            If blnSonstKeyUpdate = False Then
                blnSonstKeyUpdate = True
                Select Case AuftragStatus
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusAngebot
                        ' For offers, the secondary key is the current offer's NACHTRKZ value
                        ' rather than the offer number shown by AnzeigeSonstKey.
                        AktAngebotNACHTRKZ = value
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                        AktABRechnungNr = value
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                        AktGutschriftNr = value
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein
                        AktLieferscheinNr = value
                End Select
                ' strSonstKey is updated for every status, so it keeps the last value written even
                ' when a status-specific field holds the key.
                strSonstKey = value
                blnSonstKeyUpdate = False
                PropertyChanged("SonstKey", False)
                ' AnzeigeSonstKey is derived from the same fields, so its change is announced
                ' together with SonstKey.
                PropertyChanged("AnzeigeSonstKey", False)
            End If
        End Set
    End Property
#End Region

#Region "Leiharbeiter"
    ''' <summary>
    ''' Loads the temporary-worker rows for this order once, then keeps them in sync with the
    ''' database through table events.
    ''' </summary>
    Public ReadOnly Property Leiharbeiter() As tblAuftrag_Leiharbeiter.Auftrag_LeiharbeiterDataTable
        Get
            If objLeiharbeiter Is Nothing Then
                objDALeiharbeiter = New tblAuftrag_LeiharbeiterTableAdapters.Auftrag_LeiharbeiterTableAdapter
                ' Events are hooked only after the fill, so loading the rows does not start a
                ' save.
                objLeiharbeiter = objDALeiharbeiter.GetDataByAuftragNr(AuftragNr)
                AddRemoveLeiharbeiterEvents(True)
                ' Clearing the adapter matters: LeiharbeiterRowModified saves only while this
                ' field is Nothing.
                objDALeiharbeiter = Nothing
            End If
            Return objLeiharbeiter
        End Get
    End Property
    ''' <summary>
    ''' Runs when a new row is created, before it is added to the table, so it sees only the
    ''' existing rows.
    ''' </summary>
    Private Sub LeiharbeiterNewRow(ByVal Sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs)
        Dim R As tblAuftrag_Leiharbeiter.Auftrag_LeiharbeiterRow = TryCast(e.Row, tblAuftrag_Leiharbeiter.Auftrag_LeiharbeiterRow)
        Dim intNr As Short = 0
        If R Is Nothing = False Then
            R.AuftragNr = AuftragNr
            ' LfdNr is the current maximum plus one; with existing numbers 1, 2 and 5 the new row
            ' gets 6, and an empty table yields 1.
            For Each RR As tblAuftrag_Leiharbeiter.Auftrag_LeiharbeiterRow In Sender
                If RR.LfdNr > intNr Then intNr = RR.LfdNr
            Next
            R.LfdNr = intNr + 1
        End If
    End Sub
    ''' <summary>
    ''' Saves the whole table on every row change or deletion.
    ''' </summary>
    Private Sub LeiharbeiterRowModified(ByVal sender As Object, ByVal e As tblAuftrag_Leiharbeiter.Auftrag_LeiharbeiterRowChangeEvent)
        ' The adapter field acts as a re-entry guard: Update accepts the changes and raises
        ' RowChanged again, and that nested event finds the field set and skips a second save.
        If objDALeiharbeiter Is Nothing Then
            objDALeiharbeiter = New tblAuftrag_LeiharbeiterTableAdapters.Auftrag_LeiharbeiterTableAdapter
            objDALeiharbeiter.Update(objLeiharbeiter)
            objDALeiharbeiter = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Must be called with True only after objLeiharbeiter has been loaded, since it attaches to
    ''' that table's events.
    ''' </summary>
    Private Sub AddRemoveLeiharbeiterEvents(ByVal AddEvents As Boolean)
        If AddEvents = True Then
            AddHandler objLeiharbeiter.TableNewRow, AddressOf LeiharbeiterNewRow
            AddHandler objLeiharbeiter.Auftrag_LeiharbeiterRowChanged, AddressOf LeiharbeiterRowModified
            AddHandler objLeiharbeiter.Auftrag_LeiharbeiterRowDeleted, AddressOf LeiharbeiterRowModified
        Else
            RemoveHandler objLeiharbeiter.TableNewRow, AddressOf LeiharbeiterNewRow
            RemoveHandler objLeiharbeiter.Auftrag_LeiharbeiterRowChanged, AddressOf LeiharbeiterRowModified
            RemoveHandler objLeiharbeiter.Auftrag_LeiharbeiterRowDeleted, AddressOf LeiharbeiterRowModified
        End If
    End Sub
#End Region

#Region "Adressen"
    ''' <summary>
    ''' Customer address, loaded on first read together with its attention line, back-reference to
    ''' this order and address-type label.
    ''' </summary>
    Public Overridable Property Adresse1() As clsAuftragAdresse
        Get
            If objAdresse1 Is Nothing Then
                objAdresse1 = LoadAdresse(1, intAdrKunde, evrovanProjektauftrag.TypAuftragStatus.StatusNichtFestgelegt, "")
                objAdresse1.ZuHaenden = AuftragDaten.ZuHänden_Kunde
                objAdresse1.Projektauftrag = Me
                objAdresse1.AdrArtBezeichnung = GetAdrLabel(1)
            End If
            Return objAdresse1
        End Get
        Set(ByVal value As clsAuftragAdresse)
            ' An assigned value replaces the cached address as given; only the label is refreshed,
            ' and assigning Nothing makes the next read load it again.
            objAdresse1 = value
            If objAdresse1 Is Nothing = False Then
                objAdresse1.AdrArtBezeichnung = GetAdrLabel(1)
            End If
            PropertyChanged("Adresse1", False)
        End Set
    End Property
    ''' <summary>
    ''' Unlike addresses 1 and 4, this address is never loaded here and stays Nothing until it is
    ''' assigned.
    ''' </summary>
    Public Overridable Property Adresse2() As clsAuftragAdresse
        Get
            Return objAdresse2
        End Get
        Set(ByVal value As clsAuftragAdresse)
            objAdresse2 = value
            If objAdresse2 Is Nothing = False Then
                objAdresse2.AdrArtBezeichnung = GetAdrLabel(2)
            End If
            PropertyChanged("Adresse2", False)
        End Set
    End Property
    ''' <summary>
    ''' Like address 2, this one holds only what was assigned.
    ''' </summary>
    Public Overridable Property Adresse3() As clsAuftragAdresse
        Get
            Return objAdresse3
        End Get
        Set(ByVal value As clsAuftragAdresse)
            objAdresse3 = value
            If objAdresse3 Is Nothing = False Then
                objAdresse3.AdrArtBezeichnung = GetAdrLabel(3)
            End If
            PropertyChanged("Adresse3", False)
        End Set
    End Property
    ''' <summary>
    ''' Postal address, loaded lazily like address 1 but from intAdrAnschrift and with the attention
    ''' line for that address.
    ''' </summary>
    Public Overridable Property Adresse4() As clsAuftragAdresse
        Get
            If objAdresse4 Is Nothing Then
                objAdresse4 = LoadAdresse(1, intAdrAnschrift, evrovanProjektauftrag.TypAuftragStatus.StatusNichtFestgelegt, "")
                objAdresse4.ZuHaenden = AuftragDaten.ZuHänden_Anschrift
                objAdresse4.Projektauftrag = Me
                objAdresse4.AdrArtBezeichnung = GetAdrLabel(4)
            End If
            Return objAdresse4
        End Get
        Set(ByVal value As clsAuftragAdresse)
            objAdresse4 = value
            If objAdresse4 Is Nothing = False Then
                objAdresse4.AdrArtBezeichnung = GetAdrLabel(4)
            End If
            PropertyChanged("Adresse4", False)
        End Set
    End Property
#End Region

#Region "Alle Sonderstände dieses Auftrags"
#End Region

#Region "Drucktexte"
    ''' <summary>
    ''' Created on first read from the current DrucktexteLKZ; a later change to that value has no
    ''' effect until the property is set back to Nothing.
    ''' </summary>
    Public Property DruckStandardtexte() As ProjektRegieauftrag.Basis.clsDruckStandardtexte
        Get
            If objDruckStandardtexte Is Nothing Then
                objDruckStandardtexte = New ProjektRegieauftrag.Basis.ClsDruckStandardtexte(DrucktexteLKZ)
            End If
            Return objDruckStandardtexte
        End Get
        Set(ByVal value As ProjektRegieauftrag.Basis.clsDruckStandardtexte)
            objDruckStandardtexte = value
        End Set
    End Property
#End Region

#Region "Bezug zu Leistungen (Preise in Fremdwährung)"
    'Hier muss die Beziehung zu den aktuellen Wechselkursen hergestellt werden, dient als Auffangklasse für aktuellen Auftrag!!
    Public Property WährungsUmrechnung() As ProjektRegieauftrag.Basis.clsWährungen
        Get
            ' Connection and order rounding are set only once, when the object is created.
            If objWährungsUmrechnung Is Nothing Then
                objWährungsUmrechnung = New ProjektRegieauftrag.Basis.clsWährungen(Basis.Datenbank.SqlConnect.GetSqlCon)
                objWährungsUmrechnung.SetAuftragRundung(AuftragNr)
            End If
            ' The conversion factor is reapplied on every read, so a changed Wechselkurs takes
            ' effect without recreating the object, even for an instance assigned through the
            ' setter.
            objWährungsUmrechnung.SetUmrechnungsfaktor(Wechselkurs)
            Return objWährungsUmrechnung
        End Get
        Set(ByVal value As ProjektRegieauftrag.Basis.clsWährungen)
            objWährungsUmrechnung = value
        End Set
    End Property

#End Region

#Region "Aufmaßblätter"
    ''' <summary>
    ''' Returns True when, for every position with quantities on measurement sheets, the summed
    ''' sheet quantity equals the position's MengeAufmass.
    ''' </summary>
    Public Function AufmassMengen_SpalteUpToDate() As Boolean
        Dim dsResult As DataSet
        Dim dtResult As DataTable
        ' Control sheets (non-empty KontrolleZuBlattNr) are left out of the sums, and only
        ' positions of line type 0 or above 40 are compared. A position with MengeAufmass 10 whose
        ' sheets add up to 12 is returned as a row, which makes the result False. Positions that
        ' have no sheet quantities are never returned.
        dsResult = Basis.Datenbank.SqlConnect.OpenDataset("SELECT Auftrag_Position_AuftragNr, Position_LfdZaehler, SUM(Menge) AS SumMenge FROM Auftrag_Aufmaß_Mengen INNER JOIN Auftrag_Aufmaß ON Auftrag_Aufmaß_Mengen.Auftrag_Position_AuftragNr = " & _
        "Auftrag_Aufmaß.Aufmass_AuftragNr AND Auftrag_Aufmaß_Mengen.BlattNr = Auftrag_Aufmaß.BlattNr WHERE Auftrag_Aufmaß.Aufmass_AuftragNr='" & Replace(AuftragNr, "'", "''") & "' AND " & _
        "(Auftrag_Aufmaß.KontrolleZuBlattNr = '' OR Auftrag_Aufmaß.KontrolleZuBlattNr IS NULL) GROUP BY Auftrag_Position_AuftragNr, Position_LfdZaehler HAVING EXISTS(SELECT MengeAufmass FROM Auftrag_Positionen WHERE Auftrag_Positionen.AuftragNr=Auftrag_" & _
        "Aufmaß_Mengen.Auftrag_Position_AuftragNr AND (Auftrag_Positionen.Zeilentyp = 0 OR Auftrag_Positionen.Zeilentyp > 40) AND Auftrag_Positionen.LfdZaehler=Auftrag_Aufmaß_Mengen.Position_LfdZaehler AND MengeAufmass <> SUM(Auftrag_Aufmaß_Mengen.Menge))")
        dtResult = dsResult.Tables(0)
        ' Any returned row is a mismatch, so only an empty result counts as up to date.
        Return dtResult.Rows.Count = 0
    End Function
    ''' <summary>
    ''' Shared lazily created defaults, used by every order instance in the process.
    ''' </summary>
    Public Shared ReadOnly Property GlobaleVorgaben() As clsProjektauftragVorgaben
        Get
            If objVorgaben Is Nothing Then
                objVorgaben = New clsProjektauftragVorgaben
            End If
            Return objVorgaben
        End Get
    End Property

    ''' <summary>
    ''' The sheet collection comes from the overridable factory, so derived classes can supply their
    ''' own collection type.
    ''' </summary>
    Public Overridable Property AufmassBlaetter() As clsAufmassBlaetterCollection
        Get
            If objAufmassBlaetter Is Nothing Then
                objAufmassBlaetter = CreateAufmassBlaetterCollection()
                ' The parent-child view depends on this collection, so its change is announced
                ' when the collection is first built.
                PropertyChanged("AufmassBlaetterParentChild")
            End If
            Return objAufmassBlaetter
        End Get
        Set(value As clsAufmassBlaetterCollection)
            objAufmassBlaetter = value
            PropertyChanged("AufmassBlaetter")
            PropertyChanged("AufmassBlaetterParentChild")
        End Set
    End Property

    ''' <summary>
    ''' Linear search by sheet number; reading AufmassBlaetter loads the sheets if needed, and the
    ''' comparison ignores case.
    ''' </summary>
    Public Function AufmassblattExists(BlattNr As String) As Boolean
        For Each Blatt As clsAufmassBlatt In AufmassBlaetter.Items
            If Blatt.BlattNr = BlattNr Then Return True
        Next
        Return False
    End Function
    Public Overridable Function CreateAufmassBlaetterCollection() As clsAufmassBlaetterCollection
        Return New clsAufmassBlaetterCollection(Me)
    End Function
#End Region

    ''' <summary>
    ''' Overridable so derived classes can supply their own position collection type.
    ''' </summary>
    Public Overridable Function CreatePositionCollection() As clsPositionCollection
        Return New clsPositionCollection
    End Function

#Region "Multiple Angebote/Abschlagsrechnungen/Gutschriften/Lieferscheine"
    ''' <summary>
    ''' Returned as Object so an override can produce a collection of a derived model type.
    ''' </summary>
    Public Overridable Function CreateAngeboteCollection() As Object  'Overrides beim vererben in Kalkulationen auf ObservableCollection(Of clsAngebotModel))
        Return New ObservableCollection(Of clsAngebotModel)
    End Function
    Public Overridable Function CreateAngebotModel(R As tblAuftrag_Angebote.Auftrag_AngeboteRow) As clsAngebotModel ' Overrides beim vererben in Kalkulationen auf Kalkulationstype
        Return New clsAngebotModel(Me, R)
    End Function
    Public Overridable Function CreateABRechnungCollection() As Object    'Overrides beim vererben in Kalkulationen auf ObservableCollection(Of clsABRechnungModel))
        Return New ObservableCollection(Of clsABRechnungModel)
    End Function
    Public Overridable Function CreateABRechnungModel(R As tblAuftrag_Rechnungen.Auftrag_RechnungenRow) As clsABRechnungModel ' Overrides beim vererben in Kalkulationen auf Kalkulationstype
        Return New clsABRechnungModel(Me, R)
    End Function
    Public Overridable Function CreateGutschriftCollection() As Object   'Overrides beim vererben in Kalkulationen auf ObservableCollection(Of clsGutschriftModel))
        Return New ObservableCollection(Of clsGutschriftModel)
    End Function
    Public Overridable Function CreateGutschriftModel(R As tblAuftrag_Gutschriften.Auftrag_GutschriftenRow) As clsGutschriftModel ' Overrides beim vererben in Kalkulationen auf Kalkulationstype
        Return New clsGutschriftModel(Me, R)
    End Function
    Public Overridable Function CreateLieferscheinCollection() As Object  'Overrides beim vererben in Kalkulationen auf ObservableCollection(Of clsLieferscheinModel))
        Return New ObservableCollection(Of clsLieferscheinModel)
    End Function
    Public Overridable Function CreateLieferscheinModel(R As tblAuftrag_Lieferschein.Auftrag_LieferscheinRow) As clsLieferscheinModel ' Overrides beim vererben in Kalkulationen auf Kalkulationstype
        Return New clsLieferscheinModel(Me, R)
    End Function
#End Region

    ''' <summary>
    ''' Overloads of PositionenZuStatus forward to the full seven-argument form; this one passes no
    ''' narrowing and restricts positions to the given LfdNummer range.
    ''' </summary>
    Public Property PositionenZuStatus(ByVal AAuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal ASonstKey As String, VonLfdNummer As String, BisLfdNummer As String) As clsPositionCollection
        Get
            Return PositionenZuStatus(AAuftragStatus, ASonstKey, Nothing, False, False, VonLfdNummer, BisLfdNummer)
        End Get
        Set(ByVal value As clsPositionCollection)
            PositionenZuStatus(AAuftragStatus, ASonstKey, Nothing, False, False, VonLfdNummer, BisLfdNummer) = value
        End Set
    End Property
    ''' <summary>
    ''' Interface form taking the status as an Integer and returning Object; the value is converted
    ''' to the status enum and forwarded.
    ''' </summary>
    Public Property PositionenZuStatus(AAuftragStatus As Integer, ASonstKey As String, AuftragImHintergrundKalkulieren As Boolean) As Object Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegieVorgang.PositionenZuStatus
        Get
            Return PositionenZuStatus(CType(AAuftragStatus, evrovanProjektauftrag.TypAuftragStatus), ASonstKey, Nothing, False, AuftragImHintergrundKalkulieren)
        End Get
        Set(ByVal value As Object)
            PositionenZuStatus(CType(AAuftragStatus, evrovanProjektauftrag.TypAuftragStatus), ASonstKey, Nothing, False, AuftragImHintergrundKalkulieren) = value
        End Set
    End Property
    Public Property PositionenZuStatus(AAuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ASonstKey As String, AuftragImHintergrundKalkulieren As Boolean) As clsPositionCollection
        Get
            Return PositionenZuStatus(AAuftragStatus, ASonstKey, Nothing, False, AuftragImHintergrundKalkulieren)
        End Get
        Set(ByVal value As clsPositionCollection)
            PositionenZuStatus(AAuftragStatus, ASonstKey, Nothing, False, AuftragImHintergrundKalkulieren) = value
        End Set
    End Property
    ''' <summary>
    ''' Forwards with an empty LfdNummer range, meaning no range restriction is passed on.
    ''' </summary>
    Public Overridable Property PositionenZuStatus(ByVal AAuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal ASonstKey As String, ByVal PosKalkEingrenzung As clsPositionenEingrenzung, ByVal UPosKalkulationErzwingen As Boolean, ByVal AuftragImHintergrundKalkulieren As Boolean) As clsPositionCollection 'ist overridable, weil es in Kalkulationen angepasst wird)
        Get
            Return PositionenZuStatus(AAuftragStatus, ASonstKey, PosKalkEingrenzung, False, AuftragImHintergrundKalkulieren, "", "")
        End Get
        Set(ByVal value As clsPositionCollection)
            PositionenZuStatus(AAuftragStatus, ASonstKey, PosKalkEingrenzung, False, AuftragImHintergrundKalkulieren, "", "") = value
        End Set
    End Property
    ''' <summary>
    ''' Shows the child positions of the first item of the position collection for this status and
    ''' secondary key.
    ''' </summary>
    Public Overridable Property _
        PositionenZuStatusParentChild(ByVal AAuftragStatus As evrovanProjektauftrag.TypAuftragStatus,
                                      ByVal ASonstKey As String) As ObservableCollection(Of clsBaseAuftragPosition) ' ist overridable, weil es in Kalkulationen angepasst wird)
        Get

            Dim objPositionenCollection As clsPositionCollection = Nothing
            Try
                objPositionenCollection = Me.PositionenZuStatus(AAuftragStatus, ASonstKey, True)
            Catch ex As Exception
                ' On a failed load only the parent-child cache is allocated; the exception is not
                ' passed on.
                If objPosZuStatusParentChild Is Nothing Then
                    objPosZuStatusParentChild = New Collection
                End If
            End Try

            ' Item(0) serves as the root position whose Children form the tree view.
            Return objPositionenCollection.Item(0).Children
        End Get
        Set(ByVal value As ObservableCollection(Of clsBaseAuftragPosition))
            ' The cache key here is "K" + numeric status + ";" + secondary key, without the
            ' narrowing suffix used by the position cache.
            If objPosZuStatusParentChild Is Nothing Then
                objPosZuStatusParentChild = New Collection
            Else
                Try
                    ' Collection.Add throws on an existing key, so an older entry is removed first
                    ' and the assignment replaces it.
                    If objPosZuStatusParentChild.Contains("K" & CStr(AAuftragStatus) & ";" & ASonstKey) = True Then
                        objPosZuStatusParentChild.Remove("K" & CStr(AAuftragStatus) & ";" & ASonstKey)
                    End If
                Catch ex As Exception
                End Try
            End If
            objPosZuStatusParentChild.Add(value, "K" & CStr(AAuftragStatus) & ";" & ASonstKey)
            PropertyChanged("PositionZuStatusParentChild")
        End Set
    End Property

    ''' <summary>
    ''' Builds calculation details for the positions of a status, optionally using measured
    ''' quantities.
    ''' </summary>
    Public Overridable ReadOnly Property KalkulationDetailsZuStatus(AAuftragStatus As evrovanProjektauftrag.TypAuftragStatus,
                                                           ASonstKey As String,
                                                           MengeLautAufmaß As Boolean) As clsKalkulationDetails 'ist overridable, weil es in Kalkulationen angepasst wird)
        Get
            Dim PosCol As clsPositionCollection
            Dim KD As clsKalkulationDetails
            Dim Pos As clsBaseAuftragPosition

            ' A Nothing secondary key is turned into "" before the lookup.
            PosCol = PositionenZuStatus(AAuftragStatus, Basis.Datentypen.UtilString.NZ(ASonstKey, ""), Nothing, False, False)
            If MengeLautAufmaß = True Then
                ' Switching the quantity field to "MengeAufmass" and recalculating changes the
                ' quantities in the cached collection itself, not only in the result.
                PosCol.AktAnzeigeMengenFeld = "MengeAufmass"
                PosCol.AuftragNeuKalkulieren()
            End If
            ' Starts from an empty details object and adds the first position's details to it
            ' through the class's += operator.
            KD = New clsKalkulationDetails(0, Nothing)

            KD += PosCol.Item(0).KalkDetails

            ' A fresh position of line type SummeSubpositionen is set as ParentPos of the result.
            Pos = PosCol.CreatePosition(False)
            Pos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.SummeSubpositionen
            KD.ParentPos = Pos

            Return KD
        End Get
    End Property

End Class
