' Adds cached accessors to the order class: position collections and header texts held in VB
' Collections under composed string keys, lookup data loaded on first use, and payment, account,
' cost centre and GAEB header fields. Position collections are created on first request, linked
' back to this order, loaded through SetAuftragDaten and cached, so later calls with the same
' arguments get the same instance; AddToPositionenZuStatusCollection and the property setter write
' into that same cache. Most scalar properties read and write the AuftragDaten row and then raise
' PropertyChanged so bound views refresh. MengenEinheiten, GetNeuenLfdZähler and Kostenstelle work
' through Me.Connection, so it must be set before they are used; the position getter opens one
' itself when it is Nothing. The GAEB mode properties are derived from IstGaeb and GAEBEingelesen,
' and UpdateGAEBWerte re-announces them whenever either changes.
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Vorgaben
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag
Imports Quatero.Kostenueberwachung.Datenzugriff.clsKostenueberwachung
Imports System.Windows
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen.clsBaseDatenhandling

Partial Public Class clsProjektauftrag
    Inherits Global.Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements Global.Quatero.ProjektRegieauftrag.Basis.IProjektRegieVorgang
    Implements quatero.Druckengine.Interfaces.IZUGFeRDErzeugung
    Implements System.IDisposable
    Implements Global.Quatero.Basis.Interfaces.IZUGFeRD_DateianhangVerarbeitung

    ''' <summary>
    ''' Returns the position collection for a status, sonst key and LfdNr range, building and
    ''' caching it on first request. The cache key starts with "K", then GetStatusFürUnterpos of the
    ''' status and ";", then an optional sonst key part, then the range part. Example with no
    ''' Eingrenzung, Von "10", Bis "20", UPosKalkulationErzwingen False, in the branch where the
    ''' status maps to 40: the key is "K40;10;20;False".
    ''' </summary>
    Public Overridable Property PositionenZuStatus(ByVal AAuftragStatus As TypAuftragStatus, _
                                                   ByVal ASonstKey As String, _
                                                   ByVal PosKalkEingrenzung As clsPositionenEingrenzung, _
                                                   ByVal UPosKalkulationErzwingen As Boolean, _
                                                   ByVal AuftragImHintergrundKalkulieren As Boolean, _
                                                   ByVal VonLfdNummer As String, _
                                                   ByVal BisLfdNummer As String) As clsPositionCollection
        Get
            Dim objPosCol As clsPositionCollection = Nothing
            Dim strEingrenzungKey As String = ""
            If PosKalkEingrenzung IsNot Nothing Then
                ' A given Eingrenzung overrides the passed range. The overridden Von/Bis values
                ' are used both in the key and in the later SetAuftragDaten call.
                VonLfdNummer = PosKalkEingrenzung.VonLfdNummer
                BisLfdNummer = PosKalkEingrenzung.BisLfdNummer
                ' The Eingrenzung key is joined straight to the Boolean with no separator. Von
                ' "1", Bis "5", EingrenzungKey "X", True gives "1;5;XTrue".
                strEingrenzungKey = VonLfdNummer & ";" & BisLfdNummer & ";" & PosKalkEingrenzung.EingrenzungKey() & UPosKalkulationErzwingen
            Else
                strEingrenzungKey = VonLfdNummer & ";" & BisLfdNummer & ";" & UPosKalkulationErzwingen
            End If
            ' The cache is created on first use, so callers do not need to initialise it.
            If PositionenZuStatusCollection Is Nothing Then PositionenZuStatusCollection = New Collection
            Try
                ' Loading positions needs an open connection, so one is taken from SqlConnect if
                ' none has been assigned.
                If Connection Is Nothing Then Connection = Global.Quatero.Basis.Datenbank.SqlConnect.GetSqlCon
                ' When several offers are allowed and the status is Angebot, the raw ASonstKey
                ' goes into the key, so each offer gets its own cached collection.
                If MehrereAngeboteMöglich AndAlso AAuftragStatus = TypAuftragStatus.StatusAngebot Then
                    If PositionenZuStatusCollection.Contains("K" & evrovanProjektauftrag.GetStatusFürUnterpos(AAuftragStatus) & ";" & ASonstKey & strEingrenzungKey) Then
                        objPosCol = PositionenZuStatusCollection.Item("K" & evrovanProjektauftrag.GetStatusFürUnterpos(AAuftragStatus) & ";" & ASonstKey & strEingrenzungKey)
                    Else
                        If DELNotierungen.Count <> 0 Then
                        End If
                        ' A new collection is told whether sub-position calculation is forced and
                        ' which order it belongs to. AutoAddNewRow is switched off before
                        ' SetAuftragDaten loads the rows.
                        objPosCol = CreatePositionCollection()
                        objPosCol.UPosKalk_Erzwingen = UPosKalkulationErzwingen
                        objPosCol.Projektauftrag = Me
                        DirectCast(objPosCol, Global.Quatero.Basis.Datentypen.clsBasePositionCollection).AutoAddNewRow = False
                        objPosCol.SetAuftragDaten(AuftragDaten.AuftragNr, AAuftragStatus, ASonstKey, PosKalkEingrenzung, AuftragImHintergrundKalkulieren, VonLfdNummer, BisLfdNummer)
                        ' Stored under the same key that was checked above, so the next request
                        ' with equal arguments takes the Contains branch and gets this instance.
                        PositionenZuStatusCollection.Add(objPosCol, "K" & evrovanProjektauftrag.GetStatusFürUnterpos(AAuftragStatus) & ";" & ASonstKey & strEingrenzungKey)
                    End If
                ElseIf evrovanProjektauftrag.GetStatusFürUnterpos(AAuftragStatus) = 40 Then
                    If PositionenZuStatusCollection.Contains("K" & evrovanProjektauftrag.GetStatusFürUnterpos(AAuftragStatus) & ";" & strEingrenzungKey) Then
                        objPosCol = PositionenZuStatusCollection.Item("K" & evrovanProjektauftrag.GetStatusFürUnterpos(AAuftragStatus) & ";" & strEingrenzungKey)
                    Else
                        If DELNotierungen.Count <> 0 Then
                        End If
                        objPosCol = CreatePositionCollection()
                        objPosCol.UPosKalk_Erzwingen = UPosKalkulationErzwingen
                        objPosCol.Projektauftrag = Me
                        DirectCast(objPosCol, Global.Quatero.Basis.Datentypen.clsBasePositionCollection).AutoAddNewRow = False
                        objPosCol.SetAuftragDaten(AuftragDaten.AuftragNr, AAuftragStatus, ASonstKey, PosKalkEingrenzung, AuftragImHintergrundKalkulieren, VonLfdNummer, BisLfdNummer)
                        PositionenZuStatusCollection.Add(objPosCol, "K" & evrovanProjektauftrag.GetStatusFürUnterpos(AAuftragStatus) & ";" & strEingrenzungKey)
                    End If
                Else
                    If DELNotierungen.Count <> 0 Then
                    End If
                    ' In all other cases GetSonstKeyWennRelevant decides which sonst key enters
                    ' the key. The same reduced value is also passed to SetAuftragDaten, so the
                    ' cached collection and its data agree.
                    If PositionenZuStatusCollection.Contains("K" & evrovanProjektauftrag.GetStatusFürUnterpos(AAuftragStatus) & ";" & evrovanProjektauftrag.GetSonstKeyWennRelevant(AAuftragStatus, ASonstKey) & strEingrenzungKey) Then
                        objPosCol = PositionenZuStatusCollection.Item("K" & evrovanProjektauftrag.GetStatusFürUnterpos(AAuftragStatus) & ";" & evrovanProjektauftrag.GetSonstKeyWennRelevant(AAuftragStatus, ASonstKey) & strEingrenzungKey)
                    Else
                        objPosCol = CreatePositionCollection()
                        objPosCol.UPosKalk_Erzwingen = UPosKalkulationErzwingen
                        objPosCol.Projektauftrag = Me
                        DirectCast(objPosCol, Global.Quatero.Basis.Datentypen.clsBasePositionCollection).AutoAddNewRow = False
                        objPosCol.SetAuftragDaten(AuftragDaten.AuftragNr, AAuftragStatus, evrovanProjektauftrag.GetSonstKeyWennRelevant(AAuftragStatus, ASonstKey), PosKalkEingrenzung, AuftragImHintergrundKalkulieren, VonLfdNummer, BisLfdNummer)
                        PositionenZuStatusCollection.Add(objPosCol, "K" & evrovanProjektauftrag.GetStatusFürUnterpos(AAuftragStatus) & ";" & evrovanProjektauftrag.GetSonstKeyWennRelevant(AAuftragStatus, ASonstKey) & strEingrenzungKey)
                    End If
                End If
            Catch ex As Exception
            End Try
            ' Any exception inside the Try is discarded. The caller then gets Nothing, or the
            ' collection assigned before the failure, which may not be in the cache.
            Return objPosCol
        End Get
        Set(ByVal value As clsPositionCollection)
            ' The setter builds its range part from the passed Von/Bis, adds the Eingrenzung key
            ' when present, and appends no Boolean.
            Dim strEingrenzungKey As String = VonLfdNummer & ";" & BisLfdNummer & ";"
            If PosKalkEingrenzung IsNot Nothing Then strEingrenzungKey &= PosKalkEingrenzung.EingrenzungKey()
            If PositionenZuStatusCollection Is Nothing Then
                PositionenZuStatusCollection = New Collection
            Else
                Try
                    ' A VB Collection throws on Add with an existing key, so any entry under the
                    ' same key is removed first. A failure while removing is ignored.
                    If PositionenZuStatusCollection.Contains("K" & evrovanProjektauftrag.GetStatusFürUnterpos(AAuftragStatus) & ";" & evrovanProjektauftrag.GetSonstKeyWennRelevant(AAuftragStatus, ASonstKey) & strEingrenzungKey) Then PositionenZuStatusCollection.Remove("K" & evrovanProjektauftrag.GetStatusFürUnterpos(AAuftragStatus) & ";" & evrovanProjektauftrag.GetSonstKeyWennRelevant(AAuftragStatus, ASonstKey) & strEingrenzungKey)
                Catch ex As Exception
                End Try
            End If
            ' Passing Nothing only removes the cached entry, so the next getter call rebuilds it.
            If value IsNot Nothing Then PositionenZuStatusCollection.Add(value, "K" & evrovanProjektauftrag.GetStatusFürUnterpos(AAuftragStatus) & ";" & evrovanProjektauftrag.GetSonstKeyWennRelevant(AAuftragStatus, ASonstKey) & strEingrenzungKey)
        End Set
    End Property

    ''' <summary>
    ''' Registers an already built collection in the cache. Status and sonst key are read from the
    ''' collection itself, and Von/Bis are used as passed, not taken from the Eingrenzung as in the
    ''' getter.
    ''' </summary>
    Public Sub AddToPositionenZuStatusCollection(ByVal PosCol As clsPositionCollection, _
                                                 ByVal PosKalkEingrenzung As clsPositionenEingrenzung, _
                                                 ByVal UPosKalkulationErzwingen As Boolean, _
                                                 ByVal VonLfdNummer As String, _
                                                 ByVal BisLfdNummer As String)
        Dim strEingrenzungKey As String = ""
        If PosKalkEingrenzung IsNot Nothing Then
            strEingrenzungKey = VonLfdNummer & ";" & BisLfdNummer & ";" & PosKalkEingrenzung.EingrenzungKey() & UPosKalkulationErzwingen
        Else
            strEingrenzungKey = VonLfdNummer & ";" & BisLfdNummer & ";" & UPosKalkulationErzwingen
        End If
        ' Unlike the getter, this does not create the cache. It relies on an earlier getter or
        ' setter call, and Add throws if the key is already present.
        PositionenZuStatusCollection.Add(PosCol, "K" & evrovanProjektauftrag.GetStatusFürUnterpos(PosCol.AuftragStatus) & ";" & evrovanProjektauftrag.GetSonstKeyWennRelevant(PosCol.AuftragStatus, PosCol.SonstKey) & strEingrenzungKey)
    End Sub

    ''' <summary>
    ''' Voraussetzung: Connection ist gesetzt
    ''' </summary>
    ''' <value>Abfrage/Set Objekt zur Verwaltung eines Textes im Kopfbereich</value>
    ''' <returns>Abfrage/Set Objekt zur Verwaltung eines Textes im Kopfbereich</returns>
    ''' <remarks>Texte und Status haben gemeinsamen Sonstschlüssel, so daß hierüber beide erfragt werden können</remarks>
    ''' <since>3.6.1_700</since>
    Public Property TexteZuStatus(ByVal FürAuftragStatus As TypAuftragStatus, _
                              ByVal FürSonstKey As String) As clsVorSchlußZahltext
        Get
            ' Text objects are created lazily per status and sonst key. Joining an enum with &
            ' yields its numeric value, so a status with value 5 and sonst key "A" gives the key
            ' "K5;A".
            If objTexteZuStatus Is Nothing Then
                objTexteZuStatus = New Collection
                objTexteZuStatus.Add(New clsVorSchlußZahltext(Me.AuftragDaten.AuftragNr, FürAuftragStatus, FürSonstKey), "K" & FürAuftragStatus & ";" & FürSonstKey)
            End If
            If Not objTexteZuStatus.Contains("K" & FürAuftragStatus & ";" & FürSonstKey) Then
                objTexteZuStatus.Add(New clsVorSchlußZahltext(Me.AuftragDaten.AuftragNr, FürAuftragStatus, FürSonstKey), "K" & FürAuftragStatus & ";" & FürSonstKey)
            End If
            Return objTexteZuStatus.Item("K" & FürAuftragStatus & ";" & FürSonstKey)
        End Get
        Set(ByVal Value As clsVorSchlußZahltext)
            ' The setter keys by the row's own Status and LfdNr, not by the property arguments. It
            ' expects objTexteZuStatus to exist already, which means the getter has run at least
            ' once.
            If objTexteZuStatus.Contains("K" & Value.objRow.Status & ";" & Value.objRow.LfdNr) Then
                objTexteZuStatus.Remove("K" & Value.objRow.Status & ";" & Value.objRow.LfdNr)
            End If
            objTexteZuStatus.Add(Value, "K" & Value.objRow.Status & ";" & Value.objRow.LfdNr)
        End Set
    End Property

    Public ReadOnly Property MengenEinheiten() As DataView
        Get
            ' Loaded once per instance through Me.Connection. Later calls return the same view, so
            ' changes to the table made after that are not seen.
            If objMengeneinheiten Is Nothing Then
                objMengeneinheiten = evrovanProjektauftrag.OpenDataset(Me.Connection, "Select Bezeichnung FROM MengenEinheiten ORDER BY Bezeichnung").Tables(0).DefaultView
            End If
            Return objMengeneinheiten
        End Get
    End Property

    ''' <summary>
    ''' Ermittelt einen neue, nicht bereits in Benutzung befindliche Auftragsnummer
    ''' bzw. liefert die gleichzeitig im selben Datensatz abgespeicherte der Gesamtprojektauftrumung. 
    ''' </summary>
    ''' <returns> 
    ''' Neue Auftragsnummer
    ''' </returns>
    ''' <remarks>
    ''' Voraussetzung: Die Connection muß bereits gesetzt sein
    ''' </remarks>
    ''' <since>1.0</since>
    Public Function GetNeuenLfdZähler() As Integer Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegieVorgang.GetNeuenLfdZähler

        ' Delegates to evrovanProjektauftrag, which works through the connection of this instance.
        GetNeuenLfdZähler = evrovanProjektauftrag.AB_GetGrösstenZählerVonAllen(Me.Connection)
    End Function

#Region " Aufruf der Objekte für die OZMaskeFormatierung"
    ''' <summary>
    ''' Gemäß der hinterlegten OZMASKE eingestellten Auftrages die OZ formatieren
    ''' </summary>
    ''' <param name="AOZ">Zu formatierende OZ</param>
    ''' <returns>Formatierte OZ</returns>
    Overloads Function FormatiereOZ(ByVal AOZ As String) As String
        ' Uses the OZ mask of this order, so the same OZ can format differently in orders with
        ' different masks.
        FormatiereOZ = evrovanProjektauftrag.FormatiereOZ(AOZ, Me.OZMaske)
    End Function
#End Region

    Public ReadOnly Property WeitereAuftragdaten() As evrovanProjektauftragSonstigeDaten
        Get
            ' Created on first access with its own connection from SqlConnect, not with
            ' Me.Connection. AuftragNr, SonstKey and AuftragStatus are bound as they stand at that
            ' moment.
            If objWeitereAuftragdaten Is Nothing Then
                objWeitereAuftragdaten = New evrovanProjektauftragSonstigeDaten
                objWeitereAuftragdaten.SetAuftrag(Global.Quatero.Basis.Datenbank.SqlConnect.GetSqlCon, AuftragNr, SonstKey, AuftragStatus)
                objWeitereAuftragdaten.Projektauftrag = Me
            End If
            Return objWeitereAuftragdaten
        End Get
    End Property

#Region " Optionen: Zahlung "
    ''' <summary>
    ''' Zahlungsziel des Lieferanten (in Tagen).
    ''' </summary>
    ''' <value>Setz-/abfragbares Zahlungsziel</value>
    ''' <returns>Setz-/abfragbares Zahlungsziel</returns>
    Public Property Zahlziel() As Integer
        Get
            Return Me.AuftragDaten.Zahlungsziel
        End Get
        Set(ByVal Value As Integer)
            Me.AuftragDaten.Zahlungsziel = Value
            Me.PropertyChanged("Zahlziel")
        End Set
    End Property

    ''' <summary>
    ''' Flag, das bei Berechnung des Fälligkeitsdatums
    ''' gemäss <see cref="Zahlziel">Zahlungsziel</see>
    ''' anzeigt, ob vom Zeitpunkt der Rechnung zu rechnen ist (false)
    ''' oder erst zum Monatsende gerechnet werden soll (true).
    ''' </summary>
    ''' <value>Setz-/abfragbares Flag</value>
    ''' <returns>Setz-/abfragbares Flag</returns>
    Public Property ZahlzielZuMonatsende() As Boolean
        Get
            ' These month-end flags live in WeitereAuftragdaten, not in AuftragDaten, so the first
            ' access triggers that object's loading.
            Return Me.WeitereAuftragdaten.ZahlzielZuMonatsende
        End Get
        Set(ByVal Value As Boolean)
            Me.WeitereAuftragdaten.ZahlzielZuMonatsende = Value
            Me.PropertyChanged("ZahlzielZuMonatsende")
        End Set
    End Property

    ''' <summary>
    ''' Skontoziel des Lieferanten (in Tagen).
    ''' </summary>
    ''' <value>Setz-/abfragbares Skontoziel</value>
    ''' <returns>Setz-/abfragbares Skontoziel</returns>
    Public Property Skontoziel() As Short
        Get
            Return Me.AuftragDaten.SkontoZiel
        End Get
        Set(ByVal Value As Short)
            Me.AuftragDaten.SkontoZiel = Value
            Me.PropertyChanged("Skontoziel")
        End Set
    End Property

    ''' <summary>
    ''' Flag, das bei Berechnung des Tages, bis zu dem Skonto gewährt wird,
    ''' gemäss <see cref="Skontoziel">Skontoziel</see>
    ''' anzeigt, ob vom Zeitpunkt der Rechnung zu rechnen ist (false)
    ''' oder erst zum Monatsende gerechnet werden soll (true).
    ''' </summary>
    ''' <value>Setz-/abfragbares Flag</value>
    ''' <returns>Setz-/abfragbares Flag</returns>
    Public Property SkontozielZuMonatsende() As Boolean
        Get
            Return Me.WeitereAuftragdaten.SkontozielZuMonatsende
        End Get
        Set(ByVal Value As Boolean)
            Me.WeitereAuftragdaten.SkontozielZuMonatsende = Value
            Me.PropertyChanged("SkontozielZuMonatsende")
        End Set
    End Property

    ''' <summary>
    ''' Skontosatz des Auftrages. Werte ab 1 werden als Prozentangabe interpretiert,
    ''' gespeichert wird der Satz als Zahl zwischen 0.0… und 1.0.
    ''' </summary>
    ''' <value>Setz-/abfragbarer Skontosatz</value>
    ''' <returns>Setz-/abfragbarer Skontosatz</returns>
    Public Property Skontosatz() As Double
        Get
            Return Me.AuftragDaten.SKONTO
        End Get
        Set(ByVal Value As Double)
            ' The sign is dropped, and values of 1 or more are read as percent. For example 3 and
            ' -3 store 0.03, 0.03 stores 0.03, and exactly 1 stores 0.01.
            If Math.Abs(Value) >= 1 Then
                Me.AuftragDaten.SKONTO = Math.Abs(Value) / 100
            Else
                Me.AuftragDaten.SKONTO = Math.Abs(Value)
            End If
            Me.PropertyChanged("Skontosatz")
            ' SkontosatzProzent is derived from Skontosatz, so both are announced.
            Me.PropertyChanged("SkontosatzProzent")
        End Set
    End Property
    Public Property SkontosatzProzent() As Double
        Get
            ' For example a stored 0.03 is shown as 3.
            Return Me.Skontosatz * 100.0#
        End Get
        Set(ByVal Value As Double)
            ' The division runs before the Skontosatz setter's own percent check. 3 becomes 0.03
            ' and is stored unchanged, while 150 becomes 1.5 and is divided again, ending as
            ' 0.015.
            Me.Skontosatz = Value / 100.0#
        End Set
    End Property

    ''' <summary>
    ''' Rabatt, den uns der Lieferant bis zur Übergabe an den
    ''' Kunden weitergibt (in%).
    ''' </summary>
    Public Property Rabatt() As Double
        Get
            Return 0
        End Get
        Set(ByVal Value As Double)
        End Set
    End Property

    ''' <summary>
    ''' Kontonummer des Auftrages für die Buchhaltung in einer Finanzbuchhaltung.
    ''' Feld aus dem 14er Satzaufbau
    ''' </summary>
    ''' <value>Setz-/abfragbare Kontonummer des Auftrages</value>
    ''' <returns>Setz-/abfragbare Kontonummer des Auftrages</returns>
    Public Property FibuKontonummer() As String
        Get
            ' ToString converts the stored account value to text for binding.
            Return Me.AuftragDaten.Konto.ToString
        End Get
        Set(ByVal Value As String)
            Me.AuftragDaten.Konto = Value
            Me.PropertyChanged("FibuKontonummer")
        End Set
    End Property
    Public Property Kontonummer() As String
        Get
            Return Me.AuftragDaten.KontoNummer.ToString
        End Get
        Set(ByVal Value As String)
            Me.AuftragDaten.KontoNummer = Value
            Me.PropertyChanged("Kontonummer")
        End Set
    End Property

    Public Property Gegenkonto() As String
        Get
            Return Me.AuftragDaten.GegenKonto.ToString
        End Get
        Set(ByVal Value As String)
            Me.AuftragDaten.GegenKonto = Value
            Me.PropertyChanged("Gegenkonto")
        End Set
    End Property


    Public Property IDBankverbindung() As Integer
        Get
            ' 0 means no bank account is set on the order. The default account's ID is then looked
            ' up on every read, without writing it back into AuftragDaten.
            If Me.AuftragDaten.IDBankverbindung = 0 Then
                Dim dt As Global.Quatero.Basis.DataSets.tblAuftrag_Kreditoren_KtoStammdaten.Auftrag_Kreditoren_KtoStammdatenDataTable
                Dim da As New Global.Quatero.Basis.DataSets.tblAuftrag_Kreditoren_KtoStammdatenTableAdapters.Auftrag_Kreditoren_KtoStammdatenTableAdapter
                dt = da.GetDefaultBankverbindung
                da = Nothing
                If dt.Rows.Count > 0 Then
                    ' The ID of the first default row is converted implicitly to Integer. If there
                    ' are no default rows, the result is 0.
                    Return dt.Rows(0)("ID")
                Else
                    Return 0
                End If

            Else
                Return Me.AuftragDaten.IDBankverbindung
            End If
        End Get

        Set(ByVal value As Integer)
            Me.AuftragDaten.IDBankverbindung = value


            Me.PropertyChanged("IDBankverbindung")
        End Set
    End Property

#End Region


    Public Property Kostenstelle() As String
        Get
            Dim dsKST As DataSet
            ' Read from the database on every access, with no caching. Apostrophes in the order
            ' number are doubled so it can sit inside the SQL string literal, and only the first
            ' matching row is used.
            dsKST = evrovanProjektauftrag.OpenDataset(Me.Connection, "Select Kostenstelle FROM Auftrag_Kostenstellen WHERE AuftragNr='" & Replace(CStr(Me.AuftragDaten.AuftragNr), "'", "''") & "'")
            If dsKST.Tables(0).Rows.Count > 0 Then
                Return dsKST.Tables(0).Rows(0)("Kostenstelle").ToString
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            Dim lcom As New SqlClient.SqlCommand
            ' An existing row decides between UPDATE and INSERT, so each order keeps a single cost
            ' centre row written through this setter.
            Dim ds As DataSet = evrovanProjektauftrag.OpenDataset(Me.Connection, "SELECT Kostenstelle FROM Auftrag_Kostenstellen WHERE AuftragNr='" & Replace(CStr(Me.AuftragDaten.AuftragNr), "'", "''") & "'")
            If ds.Tables(0).Rows.Count > 0 Then
                lcom.CommandText = "UPDATE Auftrag_Kostenstellen SET Kostenstelle=@Kostenstelle WHERE AuftragNr=@AuftragNr"
            Else
                lcom.CommandText = "INSERT INTO Auftrag_Kostenstellen(AuftragNr,Kostenstelle) VALUES(@AuftragNr,@Kostenstelle)"
            End If
            ' If() replaces Nothing with an empty string, so the parameter always has a value.
            lcom.Parameters.AddWithValue("@AuftragNr", If(CStr(Me.AuftragDaten.AuftragNr), ""))
            lcom.Parameters.AddWithValue("@Kostenstelle", If(Value, ""))
            lcom.Connection = Connection
            lcom.CommandType = CommandType.Text

            ' An execution error is only written to debug output. The change notification below is
            ' raised either way.
            Try
                lcom.ExecuteNonQuery()
            Catch ex As Exception
                Debug.Print(ex.Message)
            End Try
            Me.PropertyChanged("Kostenstelle", False)

        End Set
    End Property

#Region "WPF für OZMASKE"
    ''' <summary>
    ''' Gibt die aktuell im Auftrag benutzte OZMaske zurück
    ''' Eigenschaft, um bei Datenbindungen die Maske für eines TextBox.InputMask der UI-Ebene zu setzen. Zutreffende Werte:
    ''' ##.
    ''' ##.##.
    ''' ##.##.####.
    ''' https://msdn.microsoft.com/de-de/library/mte1yb3w(v=vs.110).aspx
    ''' </summary>
    ''' <returns>Maske passend zur AuswertungsKz bezüglich der OZMASKE</returns>
    ''' <remarks>Schema siehe WPF compatibel DS=1,99;L=2.1.1.2.2;S=.1.2;W=99;V=5</remarks>
    Public Property OZMASKEWPFFormat() As String
        Get
            Dim strResult As String
            Dim i As Integer
            Dim cSign As String
            Dim Wert As String = ""

            ' Wenn die OZ frei wählbar ist (leere OZMaske) dann wird kein Value zurückgegeben
            ' -> es ist dann eine normale TextBox ohne Eingabemaske
            If OZMaskeWahlfrei() Then
                Return ""
            End If

            ' Each run of equal characters in the mask becomes that many "#", and a "." is put
            ' between runs. For example "AABBB" gives "##.###". With Option Compare Text, "AAbB"
            ' gives "##.##", because "b" and "B" count as the same character.
            cSign = Left(OZMaske, 1)
            strResult = ""
            For i = 1 To Len(OZMaske)
                If Mid(OZMaske, i, 1) <> cSign And Mid(OZMaske, i, 1) <> "" Then
                    strResult = strResult & "."
                    cSign = Mid(OZMaske, i, 1)
                End If
                strResult = strResult & "#"
            Next
            Return strResult
        End Get
        Set(ByVal value As String)
            ' The value is ignored, because the mask is always derived from OZMaske. Setting it
            ' only re-announces the property.
            PropertyChanged("OZMASKEWPFFormat")
        End Set
    End Property
#End Region

#Region " Schnittstellen-Kompatibilität "
    ' Info für Migration Projektauftrag
    ' unter quatero.ProjektRegieauftrag.Basis/IViewEinzelpositionCollectionSonst.vb

    Public ReadOnly Property GAEB_ListeAusfuehrungsbeschreibungenDetails() As tblAuftrag_GaebAusführung42er._Auftrag_Gaeb_Ausführung42erDataTable
        Get

            ' Loaded once by AuftragNr on first access. Later calls return the cached table, even
            ' if AuftragNr changes.
            If Me.objDTGAEB_ListeAusfuehrungsbeschreibungenDetails Is Nothing Then
                Dim ada As New tblAuftrag_GaebAusführung42erTableAdapters.Auftrag_Gaeb_Ausführung42erTableAdapter()
                objDTGAEB_ListeAusfuehrungsbeschreibungenDetails = ada.GetDataByAuftragNr(Me.AuftragNr)
                ada = Nothing
            End If
            Return Me.objDTGAEB_ListeAusfuehrungsbeschreibungenDetails

        End Get

    End Property

    ' Info für Migration Projektauftrag
    ' unter quatero.ProjektRegieauftrag.Basis/IViewKopf.vb
    Public Property IstGaeb() As Boolean Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegieVorgang.IstGaeb
        Get
            Return Me.AuftragDaten.IstGAEB

        End Get
        Set(ByVal Value As Boolean)
            Me.AuftragDaten.IstGAEB = Value
            ' The GAEB mode properties depend on IstGaeb, so they are re-announced before IstGAEB
            ' itself.
            UpdateGAEBWerte()
            Me.PropertyChanged("IstGAEB")
        End Set
    End Property

    ''' <summary>
    ''' Ausschreibender and Bieter are both derived from IstGaeb and GAEBEingelesen, so they are
    ''' never true together and are both false when the order is not GAEB. Setting Ausschreibender
    ''' to False sets GAEBEingelesen to True.
    ''' </summary>
    Public Overridable Property GAEB_Modus_Ausschreibender() As Boolean
        Get
            Return Me.IstGaeb AndAlso Not Me.GAEBEingelesen
        End Get
        Set(ByVal value As Boolean)
            ' The GAEBEingelesen setter already refreshes the modes and raises
            ' AllowAddDeleteChanged, so both happen twice here.
            Me.GAEBEingelesen = Not value
            UpdateGAEBWerte()
            RaiseEvent AllowAddDeleteChanged()
        End Set
    End Property
    Public Overridable Property GAEB_Modus_Bieter() As Boolean
        Get
            Return Me.IstGaeb AndAlso Me.GAEBEingelesen
        End Get
        Set(ByVal value As Boolean)
            Me.GAEBEingelesen = value
            UpdateGAEBWerte()
            RaiseEvent AllowAddDeleteChanged()
        End Set
    End Property
    ''' <summary>
    ''' Announces the three properties derived from IstGaeb, GAEBEingelesen and the status, so
    ''' bindings re-read them.
    ''' </summary>
    Private Sub UpdateGAEBWerte()
        Me.PropertyChanged("GAEB_Modus_Bieter_Bearbeitung")
        Me.PropertyChanged("GAEB_Modus_Bieter")
        Me.PropertyChanged("GAEB_Modus_Ausschreibender")
    End Sub
    Public ReadOnly Property GAEB_Modus_Bieter_Bearbeitung() As Boolean Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegieVorgang.GAEB_Modus_Bieter_Bearbeitung
        Get
            ' Bieter editing is allowed only in the bidder mode, and only when the status is
            ' Angebot or MinStatus.
            Return Me.GAEB_Modus_Bieter AndAlso (Me.AuftragStatus = TypAuftragStatus.StatusAngebot OrElse Me.AuftragStatus = TypAuftragStatus.MinStatus)
        End Get

    End Property

    Public Property GAEBEingelesen() As Boolean
        Get
            Return Me.AuftragDaten.GAEBeingelesen

        End Get
        Set(ByVal Value As Boolean)
            ' Adding and deleting depend on the GAEB mode, which is why AllowAddDeleteChanged is
            ' raised after the change.
            Me.AuftragDaten.GAEBeingelesen = Value
            UpdateGAEBWerte()
            Me.PropertyChanged("GAEBEingelesen")
            RaiseEvent AllowAddDeleteChanged()
        End Set
    End Property

#End Region

    Public Property GAEB_AdresseAG() As clsGAEBAdresseAG
        Get
            ' Each GAEB address object is created on first access with this order passed in, and
            ' is kept until a setter replaces it.
            If Me.objGAEB_AdresseAG Is Nothing Then
                Me.objGAEB_AdresseAG = New clsGAEBAdresseAG(Me)
            End If
            Return Me.objGAEB_AdresseAG
        End Get
        Set(ByVal Value As clsGAEBAdresseAG)
            Me.objGAEB_AdresseAG = Value
            Me.PropertyChanged("GAEB_AdresseAG")
        End Set
    End Property
    Public Property GAEB_AdresseAN() As clsGAEBAdresseAN
        Get
            If Me.objGAEB_AdresseAN Is Nothing Then
                Me.objGAEB_AdresseAN = New clsGAEBAdresseAN(Me)
            End If
            Return Me.objGAEB_AdresseAN
        End Get
        Set(ByVal Value As clsGAEBAdresseAN)
            Me.objGAEB_AdresseAN = Value
            Me.PropertyChanged("GAEB_AdresseAN")
        End Set
    End Property
    Public Property GAEB_AdresseAusfOrt() As clsGAEBAdresseAusfOrt
        Get
            If Me.objGAEB_AdresseAusfOrt Is Nothing Then
                Me.objGAEB_AdresseAusfOrt = New clsGAEBAdresseAusfOrt(Me)
            End If
            Return Me.objGAEB_AdresseAusfOrt
        End Get
        Set(ByVal Value As clsGAEBAdresseAusfOrt)
            Me.objGAEB_AdresseAusfOrt = Value
            Me.PropertyChanged("GAEB_AdresseAusfOrt")
        End Set
    End Property
    Public Property GAEB_AdresseBedarfTraeger() As clsGAEBAdresseBedarfTraeger
        Get
            If Me.objGAEB_AdresseBedarfTraeger Is Nothing Then
                Me.objGAEB_AdresseBedarfTraeger = New clsGAEBAdresseBedarfTraeger(Me)
            End If
            Return Me.objGAEB_AdresseBedarfTraeger
        End Get
        Set(ByVal Value As clsGAEBAdresseBedarfTraeger)
            Me.objGAEB_AdresseBedarfTraeger = Value
            Me.PropertyChanged("GAEB_AdresseBedarfTraeger")
        End Set
    End Property
    Public Property GAEB_VERSDTA() As String
        Get
            Return Me.AuftragDaten.VERSDTA
        End Get
        Set(ByVal Value As String)
            Me.AuftragDaten.VERSDTA = Value
            Me.PropertyChanged("GAEB_VERSDTA")
        End Set
    End Property
    Public Property GAEB_DVNRAG() As String
        Get
            Return Me.AuftragDaten.DVNRAG
        End Get
        Set(ByVal Value As String)
            Me.AuftragDaten.DVNRAG = Value
            Me.PropertyChanged("GAEB_DVNRAG")
        End Set
    End Property
    Public Property GAEB_DVNRAN() As String
        Get
            Return Me.AuftragDaten.DVNRAN
        End Get
        Set(ByVal Value As String)
            Me.AuftragDaten.DVNRAN = Value
            Me.PropertyChanged("GAEB_DVNRAN")
        End Set
    End Property
    Public Property GAEB_LVBEZ() As String
        Get
            Return Me.AuftragDaten.LVBEZ
        End Get
        Set(ByVal Value As String)
            Me.AuftragDaten.LVBEZ = Value
            Me.PropertyChanged("GAEB_LVBEZ")
        End Set
    End Property
    Public Property GAEB_PROBEZ() As String
        Get
            Return Me.AuftragDaten.PROBEZ
        End Get
        Set(ByVal Value As String)
            Me.AuftragDaten.PROBEZ = Value
            Me.PropertyChanged("GAEB_PROBEZ")
        End Set
    End Property
    Public Overridable Sub RefreshCheckBearbeitenErlaubt()
        ' Clears the cached permission results, so the next check is computed again. The
        ' collection is not created if it is missing.
        If Not objCheckBearbeitenErlaubtCol Is Nothing Then objCheckBearbeitenErlaubtCol.Clear()
    End Sub
    ''' <summary>
    ''' Property, um den Sperrgrund auszulesen
    ''' </summary>
    ''' <returns>Sperrgrund als String</returns>
    Public ReadOnly Property Sperrgrund() As String
        Get
            Dim sGrund As String = ""
            ' Returns the text CheckBearbeitenErlaubt leaves in sGrund for the current status and
            ' sonst key. If it sets no reason, the result is "".
            Me.CheckBearbeitenErlaubt(AuftragStatus, SonstKey, sGrund, False, False)
            Return sGrund
        End Get

    End Property
End Class
