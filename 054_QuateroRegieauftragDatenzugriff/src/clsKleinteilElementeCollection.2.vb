' Keeps an observable list of order positions in step with the order's position DataTable and with
' the appointment views that share those rows. When one position is added, the change handler
' gives it a row, a counter and a sequence number, shifts later numbers up and saves. In an
' appointment view it also inserts a second entity sharing that row into the order-wide list.
' Removing one position deletes its row, can keep a copy in PositionenPapierkorb, and removes the
' matching entity from the other list. NoRenumber and the pending delete list decide when
' renumbering runs. Option Compare Text makes the string = comparisons here, such as HKZ and
' TerminLfdNr matches, case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Collections.Generic
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Artikel.Suchen
Imports System.Data
Imports Quatero.Basis.WPF
Imports System.Collections.Specialized
Imports Quatero.GOBD.Interfaces
Imports Quatero.Regieauftrag.Datenzugriff.tblKleinteilElementeTableAdapters

Partial Public Class clsKleinteilElementeCollection
    Inherits ObservableCollection(Of clsKleinteilElementeEntity)
    Implements IGOBDDatenquelle
    Implements IEvrovanProgressBar
    Implements IPosZusammenstellen
    Implements IEvrovanDataCollection
    Implements IProjektRegiePositionCollection
    Implements INotifyPropertyChanged


#Region "Events"

    ''' <summary>
    ''' These public wrappers let code outside the class raise the collection's navigation and
    ''' surcharge events for a given position, since Visual Basic events can only be raised from
    ''' inside the declaring class.
    ''' </summary>
    Public Sub RaiseEventZuschlag_SummeEingrenzen(ByVal CurPos As clsKleinteilElementeEntity)
        RaiseEvent Zuschlag_SummeEingrenzen(CurPos)
    End Sub

    Public Sub RaiseEventMoveToNext(ByVal CurPos As clsKleinteilElementeEntity)
        RaiseEvent MoveToNext(CurPos)
    End Sub

    Public Sub RaiseEventMoveToPrev(ByVal CurPos As clsKleinteilElementeEntity)
        RaiseEvent MoveToPrev(CurPos)
    End Sub

#End Region


#Region "Deklarationen"

    ''' <summary>
    ''' When true, ItemsCollectionChanged copies each deleted position into PositionenPapierkorb
    ''' before its row is removed.
    ''' </summary>
    Private blnPapierkorbAktiv As Boolean

#End Region

#Region "Properties"

    Public Sub SetKalkulationAbbrechen(ByVal Abbruch As Boolean)
    End Sub

    Public Property PapierkorbAktiv As Boolean
        Get
            Return blnPapierkorbAktiv
        End Get
        Set(ByVal value As Boolean)
            blnPapierkorbAktiv = value
            MyPropertyChanged("PapierkorbAktiv")
        End Set
    End Property

    ''' <summary>
    ''' Used as the filter for the lazily loaded lookups below and copied onto every position
    ''' created by the change handler.
    ''' </summary>
    Public Property AuftragNr As String Implements IEvrovanDataCollection.AuftragNr, IProjektRegiePositionCollection.AuftragNr

    Public Property CheckFremdUpdates As Boolean

    ''' <summary>
    ''' When true, the change handler skips renumbering, structure refresh, saving and reloading the
    ''' print range. It is forced to true while a mirrored appointment position is inserted, and the
    ''' batch-delete logic resets it.
    ''' </summary>
    Public Property NoRenumber As Boolean

    Private blnNurHKZUndBestellNrUebernehmen As Boolean
    Public Property NurHKZUndBestellNrUebernehmen As Boolean
        Get
            Return blnNurHKZUndBestellNrUebernehmen
        End Get
        Set(ByVal value As Boolean)
            blnNurHKZUndBestellNrUebernehmen = value
            MyPropertyChanged("NurHKZUndBestellNrUebernehmen")
        End Set
    End Property

    Private blnManuellePositionEingabe As Boolean
    Public Property ManuellePositionEingabe As Boolean
        Get
            Return blnManuellePositionEingabe
        End Get
        Set(ByVal value As Boolean)
            blnManuellePositionEingabe = value
            MyPropertyChanged("ManuellePositionEingabe")
        End Set
    End Property

    Private objPosLagerbuchungen As DataView
    ''' <summary>
    ''' Clears the cached view so the next read of PosLagerbuchungen runs the query again, for
    ''' example after AuftragNr or the bookings have changed.
    ''' </summary>
    Public Sub RefreshPosLagerbuchungen()
        objPosLagerbuchungen = Nothing
    End Sub

    ''' <summary>
    ''' Loaded on first access from the stock bookings joined to their movement data for the current
    ''' AuftragNr. It is then cached, so later changes to AuftragNr are not seen until
    ''' RefreshPosLagerbuchungen is called.
    ''' </summary>
    Public ReadOnly Property PosLagerbuchungen As DataView
        Get
            If objPosLagerbuchungen Is Nothing Then
                ' Single quotes in AuftragNr are doubled so the value stays inside the SQL string
                ' literal.
                Dim objDataset As DataSet = SqlConnect.OpenDataset("SELECT Lagerbewegungsdaten.Zugang, Lagerbewegungsdaten.Abgang,Lagerbewegungsdaten.Eingangsdatum,Lagerbewegungsdaten.Lagernummer, KleinteilElemente_Lagerbuchung.LfdZaehler FROM KleinteilElemente_Lagerbuchung INNER JOIN Lagerbewegungsdaten ON KleinteilElemente_Lagerbuchung.PK = Lagerbewegungsdaten.PK WHERE KleinteilElemente_Lagerbuchung.AuftragNr='" & Replace(AuftragNr, "'", "''") & "'")
                objPosLagerbuchungen = objDataset.Tables(0).DefaultView
            End If

            Return objPosLagerbuchungen
        End Get
    End Property

    Dim objPosCUDataTable As Datenzugriff.tblKleinteil_Positionen_CU.Kleinteil_Positionen_CUDataTable
    ''' <summary>
    ''' Filled once via the table adapter with AuftragNr as the head number. Later reads return the
    ''' same table even if AuftragNr changes.
    ''' </summary>
    Public ReadOnly Property PosCUDataTable As Datenzugriff.tblKleinteil_Positionen_CU.Kleinteil_Positionen_CUDataTable
        Get
            If objPosCUDataTable Is Nothing Then
                Dim objPosCUAdapter As New Datenzugriff.tblKleinteil_Positionen_CUTableAdapters.Kleinteil_Positionen_CUTableAdapter
                objPosCUDataTable = objPosCUAdapter.GetDataByKopfNummer(AuftragNr)
                objPosCUAdapter = Nothing
            End If
            Return objPosCUDataTable
        End Get
    End Property

    Public Property KalkulationAbbrechen As Boolean
    Public Property KalkulationInDruckwaehrung As Boolean
    Public Property NoGesamtKalkScreenUpdate As Boolean
    Public Property AuftragStatus As Integer
    Public Property SonstKey As String Implements IEvrovanDataCollection.SonstKey
    Public Property Eingabeschema As Quatero.Basis.WPF.clsEvrovanEingabeschema

    ''' <summary>
    ''' Bearbeiten der Position erlaubt?
    ''' </summary>
    Public ReadOnly Property AllowEdit As Boolean
        Get
            ' Without a loaded Regieauftrag, editing is refused. AllowPosAppend and AllowDelete
            ' follow this same rule.
            Return Regieauftrag IsNot Nothing AndAlso Regieauftrag.BearbeitungErlaubt
        End Get
    End Property

    ''' <summary>
    ''' Append erlaubt?
    ''' </summary>
    Public ReadOnly Property AllowPosAppend As Boolean Implements IProjektRegiePositionCollection.AllowPosAppend
        Get
            Return AllowEdit
        End Get
    End Property

    Public ReadOnly Property AllowDelete As Boolean
        Get
            Return AllowEdit
        End Get
    End Property

    Public Property EKAnzeigen As Boolean
        Get
            Return blnEKAnzeigen
        End Get
        Set(value As Boolean)
            blnEKAnzeigen = value
            OnPropertyChanged(New PropertyChangedEventArgs("EKAnzeigen"))
        End Set
    End Property

#End Region

#Region "Artikelsuche"
    ''' <summary>
    ''' Artikel suchen nach Bestellnummer beim Hersteller
    ''' </summary>
    ''' <param name="HKZ"></param>
    ''' <param name="BestNr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ArtikelBestellNrSuchen(ByVal HKZ As String, ByVal BestNr As String, ByVal LangtextLesen As Boolean, ByVal AlleHKZFallsNichtGefunden As Boolean, ByRef ColDateilinks As Collection) As ArtikelSuchSatz
        ' Runs an exact search on the supplier order number within one manufacturer code. A hit
        ' counts only if at least one record came back and the record's HKZ and BestellNr equal
        ' the inputs (case-insensitively).
        Dim objSuche As New Suche

        objSuche.AufrufVonModul = Artikel.Daten.ArtikelSuchenStored.eAufrufModule.Regie
        objSuche.HKZ = HKZ
        objSuche.SuchIndex = ArtikelSuche.SuchIndexe.cnstBestellNrSuche
        objSuche.LangTextLesen = LangtextLesen
        objSuche.Suchbegriff = BestNr
        objSuche.Suchart = ArtikelSuchenStored.enumSuchRichtung.Exakt
        objSuche.PreisPerBeruecksichtigen = True

        objSuche.StartSatzSuche(False)
        If objSuche.ArtikelSatz IsNot Nothing AndAlso objSuche.AnzahlSaetze > 0 AndAlso objSuche.ArtikelSatz.HKZ = HKZ AndAlso objSuche.ArtikelSatz.BestellNr = BestNr Then
            ' ColDateilinks is ByRef and is only overwritten when the search returned file links;
            ' otherwise the caller's collection is left as it was.
            If objSuche.DateiLinks IsNot Nothing Then ColDateilinks = objSuche.DateiLinks.colArtikel_Bilder
            Return objSuche.ArtikelSatz
        Else
            ' On a miss, the search is optionally repeated once for each dealer number. The
            ' recursive call passes False, so the fallback goes only one level deep. The first
            ' dealer that matches wins, and Nothing is returned if none do.
            If AlleHKZFallsNichtGefunden Then
                Dim objHaendlerAdapter As New Quatero.Basis.DataSets.tblHaendlerTableAdapters.HändlerTableAdapter
                Dim objHaendlerTable As Quatero.Basis.DataSets.tblHaendler.HändlerDataTable = objHaendlerAdapter.GetData

                For Each objH As Quatero.Basis.DataSets.tblHaendler.HändlerRow In objHaendlerTable.Rows
                    Dim objSatz As ArtikelSuchSatz = ArtikelBestellNrSuchen(objH.Nummer, BestNr, LangtextLesen, False, ColDateilinks)
                    If objSatz IsNot Nothing Then
                        Return objSatz
                    End If
                Next
            End If

            Return Nothing
        End If

    End Function
#End Region

#Region "Collection-Events & Methoden"

    ''' <summary>
    ''' Holds the positions of a pending multi-item delete. The remove branch uses it to keep
    ''' NoRenumber on until the last item of the batch is gone.
    ''' </summary>
    Private objLastLöschItems As Collections.ObjectModel.Collection(Of clsKleinteilElementeEntity)
    Private Sub ItemsCollectionChanged(ByVal sender As Object, ByVal e As NotifyCollectionChangedEventArgs)
        ' During initial loading, items are being filled from existing rows, so none of the row
        ' creation, numbering or saving below may run.
        If blnInitialLadung Then Exit Sub
        Debug.Print("ItemsCollectionChanged")

        ' Only changes carrying exactly one new or one old item are handled. An event with one new
        ' item takes the insert branch even if it also carries old items. Events with several
        ' items only reach the count event at the end.
        If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then
            Dim objNewPos As clsKleinteilElementeEntity = TryCast(e.NewItems(0), clsKleinteilElementeEntity)

            Dim blnNeuNummerieren As Boolean = False
            ' Text premium rows, entities already owned by a collection, and temporarily deleted
            ' entities skip row creation and are passed to PositionMultisPruefen instead.
            If objNewPos IsNot Nothing AndAlso objNewPos.Zeilentyp <> Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.PraemierteText AndAlso objNewPos.ParentPositionCollection Is Nothing AndAlso Not objNewPos.TempDelete Then
                ' A missing Row marks a brand-new entity that still needs its backing DataTable
                ' row, counter and numbering.
                If objNewPos.Row Is Nothing Then
                    blnNeuNummerieren = True

                    ' erst hier gehört Position zur Kollektion
                    If Me.AnzeigeFürTermin IsNot Nothing Then objNewPos.TerminLfdNr = Me.AnzeigeFürTermin.LfdNr

                    objNewPos.Row = Regieauftrag.PositionenTable.NewKleinteilElementeRow
                    objNewPos.CopyFromTemp(objNewPos)

                    objNewPos.ParentPositionCollection = Me
                    objNewPos.AuftragStatus = Me.AuftragStatus
                    objNewPos.AuftragNr = Me.AuftragNr
                    objNewPos.SonstKey = Me.SonstKey
                    ' The counter comes from the order so it is unique across all positions of the
                    ' order. It is also the key used later to find the same position in the
                    ' order-wide list.
                    objNewPos.Zähler = Regieauftrag.GetNeuenLfdZähler()

                    If objNewPos.ParentPositionCollection Is Nothing Then objNewPos.ParentPositionCollection = Me
                    Regieauftrag.Position_VorgabenChecken(objNewPos, Me)

                    If Not Me.NoRenumber Then
                        Dim objKleinteilElementeAdapter As New tblKleinteilElementeTableAdapters.KleinteilElementeTableAdapter
                        'Die nachfolgenden Datensätze renummerieren +1
                        Dim objNachI As List(Of tblKleinteilElemente.KleinteilElementeRow) = (From s In Regieauftrag.PositionenTable Where s.LaufendeNummer >= objNewPos.LaufendeNummer Order By s.LaufendeNummer).ToList

                        ' Rows at or after the new number are shifted up by one and written at
                        ' once. Going from the highest number down means no row is ever written
                        ' with a number that a not-yet-shifted row still holds. For example, with
                        ' 3, 4, 5 and a new position 3, the order is 5→6, then 4→5, then 3→4.
                        For objIndex As Integer = objNachI.Count - 1 To 0 Step -1
                            Dim objReihe As tblKleinteilElemente.KleinteilElementeRow = objNachI(objIndex)
                            objReihe.LaufendeNummer += 1
                            objKleinteilElementeAdapter.Update(objReihe)
                        Next
                        objKleinteilElementeAdapter = Nothing
                    End If

                    ' neue Zeile an Position in der DataTable einfügen
                    If Me.IndexOf(objNewPos) > 0 Then
                        objNewPos.LaufendeNummer = Item(Me.IndexOf(objNewPos) - 1).LaufendeNummer + 1
                        Regieauftrag.PositionenTable.Rows.Add(objNewPos.Row)
                    Else
                        objNewPos.LaufendeNummer = 1
                        Regieauftrag.PositionenTable.Rows.Add(objNewPos.Row)
                    End If

                    If Me.IndexOf(objNewPos) >= 0 Then
                        objNewPos.LaufendeNummer = CType(Item(Me.IndexOf(objNewPos) - 1), clsKleinteilElementeEntity).LaufendeNummer + 1
                    Else
                        ' For an entity not found in this collection, the number follows the
                        ' highest number below its current one. For example, table numbers 1, 2
                        ' and 7 with a current value of 7 give 3. An empty table gives 1.
                        Dim objPositionen = (From s In Regieauftrag.PositionenTable Where s.LaufendeNummer < objNewPos.LaufendeNummer Order By s.LaufendeNummer).ToList
                        If objPositionen.Count > 0 Then
                            objNewPos.LaufendeNummer = objPositionen.Last.LaufendeNummer + 1
                        Else
                            objNewPos.LaufendeNummer = 1
                        End If

                    End If

                    If Me.AnzeigeFürTermin IsNot Nothing Then objNewPos.TerminLfdNr = Me.AnzeigeFürTermin.LfdNr
                    objNewPos.KopfNummer = Regieauftrag.AuftragNr
                    ' Defaults for an empty code and zero quantities, so a new position never
                    ' starts with a package quantity or piece count of 0.
                    If objNewPos.Kennziffer = "" Then objNewPos.Kennziffer = "AP"
                    If objNewPos.PaketMenge = 0 Then objNewPos.PaketMenge = 1
                    If objNewPos.Stueck = 0 Then objNewPos.Stueck = 1

                    ' The row was already added to PositionenTable above. The exception ADO.NET
                    ' raises when a row is added to a table it already belongs to is swallowed
                    ' here.
                    Try
                        Regieauftrag.PositionenTable.AddKleinteilElementeRow(objNewPos.Row)
                    Catch ex As Exception

                    End Try

                    SaveChanges()

                    ' Termin-Position erzeugen
                    If Me.AnzeigeFürTermin IsNot Nothing Then
                        ' The walk via NextPosition finds the first order-wide position whose
                        ' number is not below the new one. The mirrored entity is inserted in
                        ' front of it, or appended when none exists.
                        Dim objVorGängerI As clsKleinteilElementeEntity = Regieauftrag.Positionen.First

                        While objVorGängerI IsNot Nothing AndAlso objVorGängerI.LaufendeNummer < objNewPos.LaufendeNummer
                            objVorGängerI = objVorGängerI.NextPosition
                        End While

                        Dim objNewTerminPos As clsKleinteilElementeEntity = Regieauftrag.Positionen.CreatePosition(False)
                        ' The mirrored entity shares the same DataRow, so both lists show and edit
                        ' one record.
                        objNewTerminPos.Row = objNewPos.Row

                        Dim tmpNoRenumber As Boolean = Regieauftrag.Positionen.NoRenumber
                        ' NoRenumber is forced on during the insert so the order-wide list does
                        ' not renumber again for a row that was already numbered here. The
                        ' caller's value is restored afterwards.
                        Regieauftrag.Positionen.NoRenumber = True
                        If objVorGängerI Is Nothing Then
                            Regieauftrag.Positionen.Add(objNewTerminPos)
                        Else
                            Regieauftrag.Positionen.InsertItem(Regieauftrag.Positionen.IndexOf(objVorGängerI), objNewTerminPos)
                        End If
                        Regieauftrag.Positionen.NoRenumber = tmpNoRenumber

                        ' nach Add() hat sich die Referenz des Items verändert, muss neu an Collection geholt werden
                        objNewPos = Regieauftrag.Positionen(objNewPos.LfdZaehler)

                        ' Die Termin-Positionen des restlichen Termins aktualisieren
                        For objIndex As Int32 = Regieauftrag.Positionen.IndexOf(objNewPos) + 1 To Regieauftrag.Positionen.Count - 1
                            objVorGängerI = Regieauftrag.Positionen.ElementAt(objIndex)
                            objVorGängerI.RefreshVonBisCollections()
                        Next
                    End If
                    ' Die nachfolgenden Positionen aktualisieren
                    For objIndex As Int32 = Me.IndexOf(objNewPos) + 1 To Me.Count - 1
                        Dim objPos As clsKleinteilElementeEntity = Me.ElementAt(objIndex)
                        objPos.RefreshVonBisCollections()
                    Next
                End If

                ' Die Neue Position ist immer dirty
                objNewPos.Dirty = True
                objNewPos.SaveChanges()

                If Not Me.NoRenumber Then
                    NeuNummerieren()
                    StrukturdatenAktualisieren()
                End If

                AfterPositionInsert(objNewPos)

                ' Top-Down-Weitergabe der letzten neuen Postion als Statmachine-Übernahme sicherstellen
                ParentPositionenModel.SetLetzteAngelegtePos(objNewPos)
            Else
                ' Position muss zusammengestellt werden
                Regieauftrag.PositionMultisPruefen(objNewPos)
            End If

            ' Die nachfolgenden Positionen aktualisieren
            For objIndex As Int32 = Me.IndexOf(objNewPos) + 1 To Me.Count - 1
                Dim objPos As clsKleinteilElementeEntity = Me.ElementAt(objIndex)
                objPos.RefreshVonBisCollections()
            Next
            If Not Me.NoRenumber AndAlso ParentPositionenModel IsNot Nothing AndAlso Not objNewPos.TempDelete Then
                If ParentPositionenModel.IsDruckEingrenzungNull = False Then
                    ParentPositionenModel.DruckEingrenzung.ReloadEingrenzungen()
                End If
            End If

        ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then
            Dim objOldPos As clsKleinteilElementeEntity = TryCast(e.OldItems(0), clsKleinteilElementeEntity)

            ' Only positions whose row is still live are processed. An entity already deleted or
            ' detached from the table, or flagged TempDelete, skips the delete logic.
            If objOldPos IsNot Nothing AndAlso objOldPos.Row IsNot Nothing AndAlso Not objOldPos.TempDelete AndAlso objOldPos.Row.RowState <> DataRowState.Deleted AndAlso objOldPos.Row.RowState <> DataRowState.Detached Then
                If Me.PapierkorbAktiv Then
                    ' The bin entry is a new entity filled from the removed one. Its parent is set
                    ' only for the copy and cleared afterwards, so it does not count as owned by
                    ' this collection.
                    Dim objPapierkorbPos As clsKleinteilElementeEntity = CreatePosition(False)
                    objPapierkorbPos.ParentPositionCollection = Me
                    objPapierkorbPos.CopyToTemp(objOldPos)
                    objPapierkorbPos.ParentPositionCollection = Nothing
                    Me.PositionenPapierkorb.Add(objPapierkorbPos)
                End If

                Dim objPos As clsKleinteilElementeEntity = objOldPos
                Dim objTermin As clsKT_ABA_TerminEntity = Nothing

                ' The matching entity is looked up by LfdZaehler. From an appointment view, it is
                ' found in the order-wide list. From the order-wide list, it is found in the
                ' appointment whose LfdNr equals the position's TerminLfdNr. With no TerminLfdNr,
                ' objPos stays the removed entity and nothing else is removed.
                If Me.AnzeigeFürTermin IsNot Nothing Then
                    objPos = Regieauftrag.Positionen(objOldPos.LfdZaehler)
                Else
                    ' Gesamtauftragspositionen, kann Termin-Pos sein
                    If objPos.TerminLfdNr <> "" Then
                        For Each objT As clsKT_ABA_TerminEntity In Regieauftrag.Termine
                            If objT.LfdNr = objPos.TerminLfdNr Then
                                objPos = objT.PositionenModel.Positionen.Item_LfdZaehler(objOldPos.LfdZaehler)
                                objTermin = objT
                                Exit For
                            End If
                        Next

                    End If
                End If
                ' The row is deleted before the matching entity is removed from its list, and that
                ' removal raises the other collection's change event in turn.
                DeleteFromDataTable(objOldPos)

                If objPos IsNot Nothing Then
                    If Me.AnzeigeFürTermin IsNot Nothing Then
                        Regieauftrag.Positionen.Remove(objPos)
                    Else
                        ' Gesamtauftragspositionen, kann Termin-Pos sein
                        If objTermin IsNot Nothing AndAlso objTermin.PositionenModel IsNot Nothing Then
                            objTermin.PositionenModel.Positionen.Remove(objPos)
                        End If
                    End If
                End If

                ' Batch deletes: while NoRenumber is on, it stays on as long as more than this
                ' item remain in objLastLöschItems. With three pending items, the first two
                ' removals keep it on and the third sets it off, so saving and renumbering run
                ' once, on the last delete.
                If Me.ParentPositionenModel IsNot Nothing AndAlso objLastLöschItems IsNot Nothing AndAlso objLastLöschItems.Count > 0 Then
                    If objLastLöschItems.Contains(objOldPos) Then
                        If Me.NoRenumber Then
                            Me.NoRenumber = objLastLöschItems.Count > 1
                        End If
                        objLastLöschItems.Remove(objOldPos)
                    Else
                        Debug.Print("hm")

                    End If
                End If

                ' Ausführen der AfterDeleteroutine nur in einem Fall: im übergeordneten Objekt
                ' darf und Position in der TerminKollection nicht gefunden wurde
                If Not Me.NoRenumber Then
                    SaveChanges()
                    NeuNummerieren()
                    StrukturdatenAktualisieren()
                End If

                AfterPositionDelete()
            End If

            If Not Me.NoRenumber AndAlso Not objOldPos.TempDelete AndAlso ParentPositionenModel IsNot Nothing AndAlso ParentPositionenModel.IsDruckEingrenzungNull = False Then
                ParentPositionenModel.DruckEingrenzung.ReloadEingrenzungen()
            End If
        End If
        ' With a parent model whose position list has renumbering suppressed, the count event is
        ' held back, for example during a batch or a mirrored insert. Without a parent model it is
        ' always raised.
        If ParentPositionenModel IsNot Nothing Then
            If ParentPositionenModel.Positionen.NoRenumber = False Then
                RaiseEvent AnzahlPositionenChanged(Me)
            End If
        Else
            RaiseEvent AnzahlPositionenChanged(Me)
        End If

    End Sub


#End Region

    ''' <summary>
    ''' Rounds a sales price by the rule code that RundungsTabelle stores for the range containing
    ''' the absolute price. The sign is restored at the end. A zero price returns 0, and code 0 or
    ''' an unknown code returns the price unchanged.
    ''' </summary>
    Public Shared Function VKPreiseRunden(ByVal Preis As Double, Optional ByVal RundenGeprüft As String = "Nein") As Double
        'im Projektauftrag anzeigen (alle Preise)
        Dim L_Zeiger As Double = 1
        Dim RundungAuf As Integer

        If UtilDouble.NZ(Preis) = 0 Then
            Return 0
        End If

        ' The table ranges are looked up with the positive amount. L_Zeiger remembers the sign,
        ' for example -12.347 is looked up as 12.347 and the result is multiplied by -1.
        If Preis < 0 Then
            Preis = Preis * -1 ' muss wieder negativ werden

            L_Zeiger = -1        'Zeiger

        End If

        ' wenn der Preis groesser oder gleich sein soll wie der Wert von 
        RundungAuf = UtilInt.NZ(SqlConnect.OpenDataset("SELECT RundungAuf FROM RundungsTabelle WHERE VonWert <= " & UtilString.ReplaceKomma(CStr(Preis)) & " AND AufWert >= " & UtilString.ReplaceKomma(CStr(Preis))))

        If RundungAuf = 0 Then
            'Nicht Runden
        Else


            Select Case RundungAuf
                Case 1
                    'Kaufmaennisch _ mit cent Betrag
                    Return L_Zeiger * Math.Round(Preis, 2)
                Case 2
                    ' 5 / 10 Cent auch 0,05 und 0,1 möglich
                    ' hier als 0,5 und 1 gerundet
                    If Preis > 0.05 Then
                        Return L_Zeiger * UtilDouble.SetNachkomma(Math.Round(Preis, 1), 2)
                    End If
                    Return L_Zeiger * 0.1
                Case 3
                    ' Code 3 rounds to whole units, for example 7.6 gives 8. Prices up to 0.5
                    ' become 1.
                    If Preis > 0.5 Then
                        Return L_Zeiger * UtilDouble.SetNachkomma(Math.Round(Preis, 0), 2)
                    End If
                    Return L_Zeiger * 1
                Case 4
                    If Preis > 5 Then
                        ' Code 4 rounds to tens: 1234 / 100 = 12.34, which rounds to 12.3, times
                        ' 100 gives 1230. Prices up to 5 become 10.
                        Return L_Zeiger * (Math.Round(Preis / 100, 1) * 100)
                    End If
                    Return L_Zeiger * 10
                Case 5
                    If Preis > 50 Then
                        ' Code 5 rounds to hundreds: 1234 / 1000 = 1.234, which rounds to 1.2,
                        ' giving 1200. Prices up to 50 become 100.
                        Return L_Zeiger * (Math.Round(Preis / 1000, 1) * 1000)
                    End If
                    Return L_Zeiger * 100
                Case 6
                    If Preis > 500 Then
                        ' Code 6 rounds to thousands: 12345 / 10000 = 1.2345, which rounds to 1.2,
                        ' giving 12000. Prices up to 500 become 1000.
                        Return L_Zeiger * (Math.Round(Preis / 10000, 1) * 10000)
                    End If
                    Return L_Zeiger * 1000

            End Select
        End If

        ' Reached for code 0 and for any code outside 1 to 6, returning the original amount with
        ' its sign.
        Return L_Zeiger * Preis

    End Function

End Class
