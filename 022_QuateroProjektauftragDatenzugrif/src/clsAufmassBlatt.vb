' Option Compare Text makes every string comparison in this file ignore case, including sheet
' numbers, XML node names and empty checks. The class models one Aufmass sheet of an order, stored
' in a DataRow (objRow) once saved and in private fields before that. Setting ParentCollection
' copies the order number in. Reading AufmassMengen lazily loads the sheet's amount entries and
' aligns them with the order's positions. SaveChanges inserts or updates the sheet row, then saves
' dirty amount entries and any loaded file links. The app-import properties are not kept in the
' row: each one reads or writes a separate per-order store keyed by order number and sheet number.
' ImportFromAufmassApp and CopyTo move the sheet's data in from and out to XML.
Option Compare Text

Imports System.Collections.ObjectModel
Imports System.Xml
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.IxmeTo
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Aufmaß_DateilinksTableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Aufmass_MengenTableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Pos_AufmassApp_LinkTableAdapters

Public Class clsAufmassBlatt
    Inherits clsBasePosition

    ''' <summary>
    ''' Aufmass mit Kontrollblatt - auch wenn ein Aufmassblatt ohne Kontrollblatt angelegt wurde
    ''' </summary>
    Public ReadOnly Property MitKontrollblatt As Boolean
        Get
            ' True when the global setting AUFTR_KontrollAufmass is on, or when this sheet points
            ' at another sheet. Trim makes a whitespace-only KontrolleZuBlattNr count as empty.
            Return clsProjektauftrag.GlobaleVorgaben.AUFTR_KontrollAufmass OrElse _
                   KontrolleZuBlattNr.Trim <> ""
        End Get
    End Property

    ''' <summary>
    ''' Sheet-level view of the file links, built once from objDTDateilinks on the first read of
    ''' Dateilinks_ZuBlatt. Nothing means it has not been built yet.
    ''' </summary>
    Private objDateilinks As ObservableCollection(Of clsAuftrag_Aufmaß_DateilinksEntity) = Nothing
    ''' <summary>
    ''' Every file-link row for this order and sheet, including rows tied to positions. It is filled
    ''' on the first Dateilinks read and written back by SaveChanges only if it was loaded.
    ''' </summary>
    Private objDTDateilinks As tblAuftrag_Aufmaß_Dateilinks.Auftrag_Aufmaß_DateilinksDataTable
    ''' <summary>
    ''' Gives access to the order, the shared sheet table and the sibling sheets; several members
    ''' dereference it without a check.
    ''' </summary>
    Private objParentCollection As clsAufmassBlaetterCollection
    ''' <summary>
    ''' Nothing until AufmassMengen first builds it; AufmassMengenLoaded and ReloadAufmassMengen
    ''' test this to avoid forcing a load.
    ''' </summary>
    Private objAufmassMengen As clsAufmassMengenCollection
    ''' <summary>
    ''' These backing fields hold the values while objRow is Nothing, and they also serve as the
    ''' temp copy used by WerteUebertragenAlsTemp and WerteUebertragenVonTemp.
    ''' </summary>
    Private strAuftragNr As String
    Private strBlattNr As String
    Private datDatum As Date
    Private strErläuterung As String = ""
    Private strKontrolleZuBlattNr As String = ""

    ''' <summary>
    ''' Nothing is cached: every get queries the store for this order and sheet, and every set
    ''' deletes or saves the entry at once. The getter returns Nothing when the load call reports no
    ''' entry.
    ''' </summary>
    Public Property AufmassAppImportAm As Date?
        Get
            Dim ret As Date?
            Dim Str As String = ""
            If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassAppImportDatum, Str, BlattNr, 40, "", True, False) Then
                ' CDate parses the stored text with the current culture, so a stored value that is
                ' not a date makes the getter throw.
                ret = CDate(Str)
            Else
                ret = Nothing
            End If
            Return ret
        End Get
        Set(value As Date?)
            If Not value.HasValue Then
                Call evrovanProjektauftragSonstigeDaten.AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon(), AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassAppImportDatum,
                         BlattNr,
                         40, True)
            Else
                Call evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon(), AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassAppImportDatum, value.Value, BlattNr,
                         40, True)
            End If
            PropertyChanged("AufmassAppImportAm")
        End Set
    End Property

    ''' <summary>
    ''' Same store pattern as AufmassAppImportAm, under the AufmassAppImportSendeDatum type; a
    ''' Nothing value removes the entry.
    ''' </summary>
    Public Property AufmassAppImportSendeDatum As Date?
        Get
            Dim ret As Date?
            Dim Str As String = ""
            If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassAppImportSendeDatum, Str, BlattNr, 40, "", True, False) Then
                ret = CDate(Str)
            Else
                ret = Nothing
            End If
            Return ret
        End Get
        Set(value As Date?)
            If Not value.HasValue Then
                Call evrovanProjektauftragSonstigeDaten.AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon(), AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassAppImportSendeDatum,
                         BlattNr,
                         40, True)
            Else
                Call evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon(), AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassAppImportSendeDatum, value.Value, BlattNr,
                         40, True)
            End If
            PropertyChanged("AufmassAppImportSendeDatum")
        End Set
    End Property

    ''' <summary>
    ''' Same store pattern as AufmassAppImportAm, under the AufmassAppImportAnlageDatumApp type.
    ''' </summary>
    Public Property AufmassAppImportAnlageDatumApp As Date?
        Get
            Dim ret As Date?
            Dim Str As String = ""
            If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassAppImportAnlageDatumApp, Str, BlattNr, 40, "", True, False) Then
                ret = CDate(Str)
            Else
                ret = Nothing
            End If
            Return ret
        End Get
        Set(value As Date?)
            If Not value.HasValue Then
                Call evrovanProjektauftragSonstigeDaten.AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon(), AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassAppImportAnlageDatumApp,
                         BlattNr,
                         40, True)
            Else
                Call evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon(), AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassAppImportAnlageDatumApp, value.Value, BlattNr,
                         40, True)
            End If
            PropertyChanged("AufmassAppImportAnlageDatumApp")
        End Set
    End Property
    ''' <summary>
    ''' String variant of the store pattern: assigning "" deletes the entry and a missing entry
    ''' reads back as "", so the two states cannot be told apart.
    ''' </summary>
    Public Property AufmassAppImportVon As String
        Get
            Dim Str As String = ""
            If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassAppImportVon, Str, BlattNr, 40, "", True, False) Then
                Return Str
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            If value = "" Then
                Call evrovanProjektauftragSonstigeDaten.AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon(), AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassAppImportVon,
                         BlattNr,
                         40, True)
            Else
                Call evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon(), AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassAppImportVon, value, BlattNr,
                         40, True)
            End If
            PropertyChanged("AufmassAppImportVon")
        End Set
    End Property
    ''' <summary>
    ''' Same string store pattern as AufmassAppImportVon, under the AufmassAppImportBlattNr type.
    ''' </summary>
    Public Property AufmassAppImportBlattNr As String
        Get
            Dim Str As String = ""
            If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassAppImportBlattNr, Str, BlattNr, 40, "", True, False) Then
                Return Str
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            If value = "" Then
                Call evrovanProjektauftragSonstigeDaten.AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon(), AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassAppImportBlattNr,
                         BlattNr,
                         40, True)
            Else
                Call evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon(), AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassAppImportBlattNr, value, BlattNr,
                         40, True)
            End If
            PropertyChanged("AufmassAppImportBlattNr")
        End Set
    End Property
    ''' <summary>
    ''' Same string store pattern; AllowEdit treats a non-empty sender as the sign that the sheet
    ''' came from the app.
    ''' </summary>
    Public Property AufmassAppImportAbsender As String
        Get
            Dim Str As String = ""
            If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassAppImportAbsender, Str, BlattNr, 40, "", True, False) Then
                Return Str
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            If value = "" Then
                Call evrovanProjektauftragSonstigeDaten.AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon(), AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassAppImportAbsender,
                         BlattNr,
                         40, True)
            Else
                Call evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon(), AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassAppImportAbsender, value, BlattNr,
                         40, True)
            End If
            PropertyChanged("AufmassAppImportAbsender")
        End Set
    End Property

    ''' <summary>
    ''' Editing needs a reachable Projektauftrag that allows editing. On top of that, one of three
    ''' things must hold: the global app-sheet lock is off, an import is running, or no sender is
    ''' stored. For example, with the lock on, sender "X" stored and no import running, the result
    ''' is False. Because of the short-circuit, the sender is only read from the store when the lock
    ''' is on and no import is running.
    ''' </summary>
    Public ReadOnly Property AllowEdit As Boolean
        Get
            Return Projektauftrag IsNot Nothing AndAlso
                   Projektauftrag.BearbeitungErlaubt AndAlso
                   (
                       Not clsProjektauftrag.GlobaleVorgaben.AUFTR_SperreAufmassAppBlaetter OrElse
                       ImportFromAufmassAppLaeuft OrElse
                       Me.AufmassAppImportAbsender = ""
                   )
        End Get
    End Property

    ''' <summary>
    ''' Inverse of AllowEdit, for bindings that expect a read-only flag.
    ''' </summary>
    Public ReadOnly Property IsReadOnly As Boolean
        Get
            Return Not AllowEdit
        End Get
    End Property

    ''' <summary>
    ''' Lazy load of the file-link table by order and sheet number. The adapter is only needed for
    ''' the fetch; later writes go through a new adapter in SaveChanges.
    ''' </summary>
    Public ReadOnly Property Dateilinks As tblAuftrag_Aufmaß_Dateilinks.Auftrag_Aufmaß_DateilinksDataTable
        Get
            If objDTDateilinks Is Nothing Then
                Dim TA As New Auftrag_Aufmaß_DateilinksTableAdapter
                objDTDateilinks = TA.GetDataByAuftragNr_BlattNr(AuftragNr, BlattNr)
                TA = Nothing
            End If
            Return objDTDateilinks
        End Get
    End Property
    Public ReadOnly Property Dateilinks_ZuBlatt As ObservableCollection(Of clsAuftrag_Aufmaß_DateilinksEntity)
        Get
            ' Built once. Rows added to Dateilinks directly afterwards do not appear here; only
            ' changes made through this collection reach the table via the handler.
            If objDateilinks Is Nothing Then
                objDateilinks = New ObservableCollection(Of clsAuftrag_Aufmaß_DateilinksEntity)
                For Each Dlink As tblAuftrag_Aufmaß_Dateilinks.Auftrag_Aufmaß_DateilinksRow In Dateilinks.Rows
                    ' Rows with a nonzero PosLfdZaehler stay in the DataTable and are still saved,
                    ' but they are not exposed as sheet links.
                    If Dlink.PosLfdZaehler = 0 Then 'bei Positionsverknüpfung nicht anzeigen
                        objDateilinks.Add(New clsAuftrag_Aufmaß_DateilinksEntity(Dlink))
                    End If
                Next
                ' The handler is attached only after the initial fill, so loading existing rows
                ' does not create duplicate rows or set Dirty.
                AddHandler objDateilinks.CollectionChanged, AddressOf AuftragAufmassDateilinks_CollectionChanged
            End If
            Return objDateilinks
        End Get
    End Property

    Public ReadOnly Property DateilinksVerzeichnis As String
        Get
            Return clsVorgaben.GetAuftragAufmaßBlattFilesPfad(AuftragNr)
        End Get
    End Property

    ''' <summary>
    ''' A single-item add stamps the new entity with this sheet's keys and, if it has no row yet,
    ''' creates and appends one to Dateilinks. A single-item removal deletes the entity's row. Both
    ''' cases set Dirty, and SaveChanges later pushes the table to the database.
    ''' </summary>
    Private Sub AuftragAufmassDateilinks_CollectionChanged(sender As Object, e As Specialized.NotifyCollectionChangedEventArgs)
        If Not e.NewItems Is Nothing AndAlso e.NewItems.Count = 1 Then
            Dim neuerLink As clsAuftrag_Aufmaß_DateilinksEntity = TryCast(e.NewItems(0), clsAuftrag_Aufmaß_DateilinksEntity)
            If Not neuerLink Is Nothing Then
                neuerLink.AuftragNr = AuftragNr
                neuerLink.BlattNr = BlattNr
                neuerLink.PosLfdZaehler = 0
                If neuerLink.Row Is Nothing Then
                    ' The new item is already the last element, so index Count-2 is the previous
                    ' last link. For example, with existing LfdNr 1 and 4, adding a third link
                    ' reads index 1 and assigns 5. If the new link is the only item, it gets 1.
                    If Dateilinks_ZuBlatt.Count > 1 Then
                        neuerLink.LfdNr = Dateilinks_ZuBlatt(Dateilinks_ZuBlatt.Count - 2).LfdNr + 1
                    Else
                        neuerLink.LfdNr = 1
                    End If
                    ' The row is created from the table, filled from the entity's values and then
                    ' added. This puts it in the Added state, so the adapter update in SaveChanges
                    ' inserts it.
                    neuerLink.Row = Dateilinks.NewAuftrag_Aufmaß_DateilinksRow
                    neuerLink.CopyFromTemp(neuerLink)
                    Dateilinks.AddAuftrag_Aufmaß_DateilinksRow(neuerLink.Row)
                End If
                Dirty = True
            End If
        ElseIf Not e.OldItems Is Nothing AndAlso e.OldItems.Count = 1 Then
            Dim gelöschterLink As clsAuftrag_Aufmaß_DateilinksEntity = TryCast(e.OldItems(0), clsAuftrag_Aufmaß_DateilinksEntity)
            ' A link that never got a row has nothing to delete. DataRow.Delete drops an Added row
            ' outright and marks an existing row for deletion at the next update.
            If Not gelöschterLink.Row Is Nothing Then
                gelöschterLink.Row.Delete()
            End If
            Dirty = True
        ElseIf e.Action = Specialized.NotifyCollectionChangedAction.Reset Then
            Dim i As clsAuftrag_Aufmaß_DateilinksEntity
            For Each i In sender
                i.Row.Delete()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing while the sheet has no parent collection, which AllowEdit relies on.
    ''' </summary>
    Public ReadOnly Property Projektauftrag As clsProjektauftrag
        Get
            If ParentCollection IsNot Nothing Then
                Return ParentCollection.Projektauftrag
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Assigning a parent copies its order's AuftragNr into this sheet, writing into objRow when
    ''' one exists. The parent must therefore already have a Projektauftrag.
    ''' </summary>
    Public Overridable Property ParentCollection As clsAufmassBlaetterCollection
        Get
            Return objParentCollection
        End Get
        Set(value As clsAufmassBlaetterCollection)
            objParentCollection = value
            If objParentCollection IsNot Nothing Then
                If objParentCollection IsNot Nothing Then
                    AuftragNr = objParentCollection.Projektauftrag.AuftragNr
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Overridable factory so derived sheets can supply their own collection type; AufmassMengen
    ''' sets the keys again and links the parent sheet afterwards.
    ''' </summary>
    Public Overridable Function CreateAufmassMengenCollection() As clsAufmassMengenCollection
        CreateAufmassMengenCollection = New clsAufmassMengenCollection
        CreateAufmassMengenCollection.AuftragNr = AuftragNr
        CreateAufmassMengenCollection.BlattNr = BlattNr
    End Function

    ''' <summary>
    ''' Positions of the order at status StatusAuftragBestätigung; this requires ParentCollection to
    ''' be set.
    ''' </summary>
    Public Overridable ReadOnly Property Positionen As clsPositionCollection
        Get
            Return ParentCollection.Projektauftrag.PositionenZuStatus(evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, "", True)
        End Get
    End Property

    ''' <summary>
    ''' Tells whether the amounts were ever built, without triggering the lazy load in
    ''' AufmassMengen.
    ''' </summary>
    Function AufmassMengenLoaded() As Boolean
        Return objAufmassMengen IsNot Nothing
    End Function

    ''' <summary>
    ''' Does nothing when the amounts were never loaded, since the next AufmassMengen read loads
    ''' fresh data anyway. Otherwise the collection is emptied and refilled in place, so existing
    ''' references to it stay valid.
    ''' </summary>
    Sub ReloadAufmassMengen()
        If objAufmassMengen IsNot Nothing Then
            objAufmassMengen.Clear()
            LoadAufmassBlattMengen()
        End If
    End Sub
    ''' <summary>
    ''' Hook called by PositionenOhneAufmassmengeErzeugen when it had to create amount entries;
    ''' empty here, for derived classes.
    ''' </summary>
    Protected Overridable Sub AfterReloadAufmassMengen()
    End Sub

    Public ReadOnly Property AufmassMengen As clsAufmassMengenCollection
        Get
            ' The collection is not built for a sheet whose row is Detached or Deleted, so for
            ' such a sheet the property can return Nothing.
            If objAufmassMengen Is Nothing AndAlso
                (objRow Is Nothing OrElse (objRow.RowState <> DataRowState.Detached AndAlso objRow.RowState <> DataRowState.Deleted)) Then
                objAufmassMengen = CreateAufmassMengenCollection()
                objAufmassMengen.AuftragNr = AuftragNr
                objAufmassMengen.BlattNr = BlattNr
                objAufmassMengen.ParentAufmassBlatt = Me
                LoadAufmassBlattMengen()
            End If
            Return objAufmassMengen
        End Get
    End Property

    ''' <summary>
    ''' The order matters. Stored amounts are loaded first, then missing entries for positions are
    ''' created, and finally orphans are reported. objAufmassMengen must already exist.
    ''' </summary>
    Public Sub LoadAufmassBlattMengen()
        objAufmassMengen.LoadAufmaßmengen()
        PositionenOhneAufmassmengeErzeugen()
        CheckItemsNothing()
    End Sub

    ''' <summary>
    ''' Aligns the amount entries with the order's positions in two passes. Entries whose parent
    ''' position has an invalid row are detached and removed. The survivors are indexed by "K" &amp;
    ''' LfdZaehler, so two entries with the same LfdZaehler make Collection.Add throw. Then every
    ''' position except Zeilentyp 110 gets its existing entry or a new one.
    ''' </summary>
    Public Sub PositionenOhneAufmassmengeErzeugen()
        Dim NeueKollektion As New Collection
        Dim LoeschKollektion As New Collection
        Dim m As clsAufmassPosition
        Dim Ungültig As Boolean = False

        If objAufmassMengen IsNot Nothing Then
            For Each m In objAufmassMengen.Items
                If m.ParentPosition Is Nothing OrElse m.ParentPosition.ValidRow Then
                    NeueKollektion.Add(m, "K" & m.LfdZaehler.ToString)
                Else
                    LoeschKollektion.Add(m)
                End If
            Next
            ' Removal happens in a separate loop, because removing from Items while enumerating it
            ' would invalidate the For Each.
            For Each m In LoeschKollektion
                m.ParentPosition = Nothing
                objAufmassMengen.Items.Remove(m)
            Next

            Dim AufmassPos As clsAufmassPosition
            Dim Pos As clsAuftragPosition
            For Each Pos In Positionen.Items
                ' Positions with Zeilentyp 110 get no amount entry.
                If Pos.Zeilentyp <> 110 Then
                    If NeueKollektion.Contains("K" & Pos.LfdZaehler.ToString) Then
                        AufmassPos = NeueKollektion("K" & Pos.LfdZaehler.ToString)
                    Else
                        AufmassPos = objAufmassMengen.CreateAufmassPosition
                        AufmassPos.ParentPositionCollection = objAufmassMengen
                        AufmassPos.BlattNr = BlattNr
                        ' A numeric LfdNummer is treated as 1-based. With 10 entries, "3" inserts
                        ' at index 2, while "12" or a non-numeric value such as "A1" appends.
                        If IsNumeric(Pos.LfdNummer) Then
                            If Pos.LfdNummer >= objAufmassMengen.Count Then
                                objAufmassMengen.Add(AufmassPos)
                            Else
                                objAufmassMengen.Insert(Pos.LfdNummer - 1, AufmassPos)
                            End If
                        Else
                            objAufmassMengen.Add(AufmassPos)
                        End If

                        ' Remembers that entries were created, so the hook runs once after the
                        ' loop rather than per position.
                        Ungültig = True
                    End If
                    ' After linking, the position's MengeAufmass is reset to Menge,
                    ' VonAufmassBlätter is cleared and the position is saved immediately. This
                    ' happens only if the sheet had kept at least one existing entry and the
                    ' position's collection allows editing. In addition, either
                    ' AUFTR_Aufmass_KopierePaketPosLVMenge is on and the position is a non-start
                    ' package member whose package start has a nonzero MengeAufmass, or
                    ' AUFTR_Aufmass_KopiereZuschlagPosLVMenge is on and the Zeilentyp is 70.
                    ' Finally, the two amounts must differ.
                    AufmassPos.ParentPosition = Pos
                    'mit der Verarbeitung kommen Änderungen, die wieder als VonAufmassBlatt übernommen wurden. Dieses Flag hier löschen.
                    If (NeueKollektion.Count > 0) AndAlso Pos.ParentPositionCollection.AllowEdit AndAlso
                      (
                          (
                              Pos.Projektauftrag.ProjektRegieVorgaben.AUFTR_Aufmass_KopierePaketPosLVMenge AndAlso
                              Not Pos.IsPaketAnfang AndAlso Pos.IsPaketPos AndAlso
                              CType(Pos.PaketAnfang, clsAuftragPosition).MengeAufmass <> 0
                          ) OrElse
                          (
                              Pos.Projektauftrag.ProjektRegieVorgaben.AUFTR_Aufmass_KopiereZuschlagPosLVMenge AndAlso
                              Pos.Zeilentyp = 70
                          )
                      ) AndAlso
                      Pos.MengeAufmass <> Pos.Menge Then

                        'Es ist wohl auch egal, was für ein Paket-Listentyp es ist.
                        Pos.MengeAufmass = Pos.Menge : Pos.VonAufmassBlätter = False : Pos.SaveChanges()
                    End If

                End If
            Next
            ' Run only when new entries were created, to let a derived class react once.
            If Ungültig Then AfterReloadAufmassMengen()
        End If
    End Sub

    ''' <summary>
    ''' Diagnostic only: it writes orphaned entries to the debug output, which is compiled away
    ''' outside debug builds, and changes nothing. Reading AufmassMengen here can itself trigger the
    ''' lazy load.
    ''' </summary>
    Public Sub CheckItemsNothing()
        Dim AufmassPos As clsAufmassPosition
        For Each AufmassPos In AufmassMengen.Items
            If AufmassPos.ParentPosition Is Nothing Then
                Debug.Print("ParentPosition=Nothing " & AufmassPos.BlattNr & " " & AufmassPos.LfdZaehler)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Read from and written to the Aufmass_AuftragNr column when a row exists, otherwise kept in
    ''' strAuftragNr.
    ''' </summary>
    Public Property AuftragNr As String
        Get
            If objRow Is Nothing Then
                Return strAuftragNr
            Else
                Return objRow("Aufmass_AuftragNr")
            End If
        End Get
        Set(value As String)
            If objRow Is Nothing Then
                strAuftragNr = value
            Else
                objRow("Aufmass_AuftragNr") = value
            End If
            PropertyChanged("Aufmass_AuftragNr")
        End Set
    End Property

    ''' <summary>
    ''' With a row, a changed number is written and the sheet is saved at once. The new number is
    ''' then pushed into every amount entry, each saved separately. Sibling sheets whose
    ''' KontrolleZuBlattNr held the old number are updated and saved too. Without a row, only the
    ''' field changes. Because of Option Compare Text, a change in case alone is ignored.
    ''' </summary>
    Public Property BlattNr As String
        Get
            If objRow Is Nothing Then
                Return strBlattNr
            Else
                Return objRow("BlattNr")
            End If
        End Get
        Set(value As String)
            ' Captured before the write, because sibling sheets are matched against the old number
            ' afterwards.
            Dim AlteBlattnummer As String = Me.BlattNr
            If Me.BlattNr <> value Then
                If objRow Is Nothing Then
                    strBlattNr = value
                Else
                    objRow("BlattNr") = value
                    ' The sheet row is saved before the amounts are renumbered, so the sheet
                    ' already carries the new number in the database when its entries are updated.
                    SaveChanges()
                    Dim AufmassPos As clsAufmassPosition
                    For Each AufmassPos In AufmassMengen.Items
                        If AufmassPos.BlattNr <> value Then
                            AufmassPos.BlattNr = value
                            AufmassPos.SaveChanges()
                        End If
                    Next

                    ' Keeps control-sheet references consistent; this needs ParentCollection and
                    ' loads AufmassMengen if it was not loaded.
                    For Each AufmassBlatt As clsAufmassBlatt In ParentCollection.Items
                        If AufmassBlatt.KontrolleZuBlattNr = AlteBlattnummer Then
                            AufmassBlatt.KontrolleZuBlattNr = value
                            AufmassBlatt.SaveChanges()
                        End If
                    Next
                End If
            End If
            PropertyChanged("BlattNr")
        End Set
    End Property
    ''' <summary>
    ''' Row-or-field pattern like AuftragNr, using the Datum column.
    ''' </summary>
    Public Property Datum As Date
        Get
            If objRow Is Nothing Then
                Return datDatum
            Else
                Return objRow("Datum")
            End If
        End Get
        Set(value As Date)
            If objRow Is Nothing Then
                datDatum = value
            Else
                objRow("Datum") = value
            End If
            PropertyChanged("Datum")
        End Set
    End Property
    ''' <summary>
    ''' Returns the first line of Erlaeuterung. CRLF is first normalised to LF, so "A" CRLF "B"
    ''' gives "A". An empty text gives "", because Split returns one empty element.
    ''' </summary>
    Public ReadOnly Property ErlaeuterungKurz As String
        Get
            Dim x() As String
            x = Erlaeuterung.Replace(vbCrLf, vbLf).Split(Microsoft.VisualBasic.Chr(10))
            Return x(0)
        End Get
    End Property

    ''' <summary>
    ''' The getter falls back to the field for Deleted or Detached rows, since reading a deleted
    ''' row's current values throws. ToString turns a DBNull column into "".
    ''' </summary>
    Public Property Erlaeuterung As String
        Get
            If objRow Is Nothing OrElse objRow.RowState = DataRowState.Deleted OrElse objRow.RowState = DataRowState.Detached Then
                Return strErläuterung
            Else
                Return objRow("Erläuterung").ToString
            End If
        End Get
        Set(value As String)
            If objRow Is Nothing Then
                strErläuterung = value
            Else
                objRow("Erläuterung") = value
            End If
            ' Both names are raised because ErlaeuterungKurz is derived from this value.
            PropertyChanged("Erlaeuterung")
            PropertyChanged("ErlaeuterungKurz")
        End Set
    End Property
    ''' <summary>
    ''' A Nothing or unchanged value is ignored. A real change is stored and makes the parent
    ''' collection re-align amounts with positions, which requires ParentCollection. The
    ''' notification always fires, also for IsKontrollBlatt.
    ''' </summary>
    Public Overridable Property KontrolleZuBlattNr As String
        Get
            If objRow Is Nothing Then
                Return strKontrolleZuBlattNr
            Else
                Return objRow("KontrolleZuBlattNr").ToString
            End If
        End Get
        Set(value As String)
            If value IsNot Nothing AndAlso value <> KontrolleZuBlattNr Then
                If objRow Is Nothing Then
                    strKontrolleZuBlattNr = value
                Else
                    objRow("KontrolleZuBlattNr") = value
                End If
                ParentCollection.AufmassMengenMitPositionenAbgleichen(False)
            End If
            PropertyChanged("KontrolleZuBlattNr", "IsKontrollBlatt")
        End Set
    End Property

    ''' <summary>
    ''' A sheet counts as a control sheet as soon as it names another sheet number.
    ''' </summary>
    Public ReadOnly Property IsKontrollBlatt As Boolean
        Get
            Return KontrolleZuBlattNr <> ""
        End Get
    End Property

    ''' <summary>
    ''' Only swaps the backing row; cached amounts and file links from a previous row are kept.
    ''' </summary>
    Public Overrides Sub ReadFromDataRow(Row As DataRow)
        objRow = Row
    End Sub

    ''' <summary>
    ''' Runs in this order: each amount entry deletes itself, pending changes are saved, and the
    ''' sheet row is deleted in the database by its keys. The sheet is then removed from the
    ''' parent's Items and its row from the shared table, which avoids a second delete on a later
    ''' table update. Finally objRow is cleared.
    ''' </summary>
    Public Overrides Sub Delete()
        Dim AufmassBlattTA As New tblAuftrag_AufmassTableAdapters.Auftrag_AufmaßTableAdapter
        For Each AufmassPos As clsAufmassPosition In AufmassMengen.Items
            AufmassPos.Delete()
        Next
        SaveChanges()
        AufmassBlattTA.Delete(AuftragNr, BlattNr)

        If objRow IsNot Nothing Then
            Dim AufmassBlatt As clsAufmassBlatt
            For Each AufmassBlatt In ParentCollection.Items
                If AufmassBlatt.BlattNr = BlattNr Then
                    ' Exit For is needed because removing from the collection being enumerated
                    ' would break the next iteration.
                    ParentCollection.Items.Remove(AufmassBlatt)
                    Exit For
                End If
            Next
            ParentCollection.TableAufmassBlaetter.Rows.Remove(objRow)
            objRow = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Without a row, the sheet is inserted and then read back into the parent's shared table, and
    ''' the last table row becomes objRow. With a row, that row is updated. Afterwards, every dirty
    ''' amount entry is saved through one shared adapter, and the file-link table is updated if it
    ''' was loaded.
    ''' </summary>
    Public Overrides Sub SaveChanges()
        Dim AufmassBlattTA As New tblAuftrag_AufmassTableAdapters.Auftrag_AufmaßTableAdapter
        Debug.Print(">>clsAufmassBlatt.SaveChanges")
        If objRow Is Nothing Then
            'die Einfüg-Methode gibt die Zeile nicht zurück!!!!
            AufmassBlattTA.Insert(AuftragNr, BlattNr, Datum, Erlaeuterung, KontrolleZuBlattNr)
            ' Filling without clearing keeps the other sheets' rows in the shared table; taking
            ' Last relies on the fetched row being appended at the end.
            AufmassBlattTA.ClearBeforeFill = False
            Call AufmassBlattTA.FillByAuftragNrBlattNr(ParentCollection.TableAufmassBlaetter, AuftragNr, BlattNr)

            objRow = ParentCollection.TableAufmassBlaetter.Last
        Else
            AufmassBlattTA.Update(objRow)
        End If

        Dim Aufmaß_MengenTA As New Auftrag_Aufmaß_MengenTableAdapter
        Dim s As clsAufmassPosition
        ' Reading AufmassMengen here loads the amounts if they were never loaded, so a first save
        ' of a new sheet also builds its entries.
        For Each s In AufmassMengen.Items
            If s.Dirty Then
                s.SaveChanges(Aufmaß_MengenTA)
            End If
        Next
        If objDTDateilinks IsNot Nothing Then
            Dim TA As New Auftrag_Aufmaß_DateilinksTableAdapter
            Call TA.Update(objDTDateilinks)
            TA = Nothing
        End If
        Debug.Print("clsAufmassBlatt.SaveChanges>>")
    End Sub

    ''' <summary>
    ''' Wraps an existing sheet row; all row-backed properties read and write it directly.
    ''' </summary>
    Sub New(R As tblAuftrag_Aufmass.Auftrag_AufmaßRow)
        MyBase.New()
        objRow = R
    End Sub

    ''' <summary>
    ''' Creates an unsaved sheet whose values live in the private fields until SaveChanges inserts a
    ''' row.
    ''' </summary>
    Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Copies Quell's current values into this object's backing fields, leaving any row untouched,
    ''' so the copy can be edited and later written back.
    ''' </summary>
    Overridable Sub CopyToTemp(Quell As clsAufmassBlatt)
        WerteUebertragenAlsTemp(Me, Quell)
    End Sub

    ''' <summary>
    ''' Writes the fields directly and bypasses property setters, so no saves, cascades or
    ''' notifications happen.
    ''' </summary>
    Shared Sub WerteUebertragenAlsTemp(Ziel As clsAufmassBlatt, Quell As clsAufmassBlatt)
        With Ziel
            .strBlattNr = Quell.BlattNr
            .strKontrolleZuBlattNr = Quell.KontrolleZuBlattNr
            .datDatum = Quell.Datum
            .strErläuterung = Quell.Erlaeuterung
        End With
    End Sub

    ''' <summary>
    ''' Writes back through the setters, so the usual side effects run. A changed BlattNr saves and
    ''' cascades, and a changed KontrolleZuBlattNr makes the parent re-align amounts.
    ''' </summary>
    Shared Sub WerteUebertragenVonTemp(Ziel As clsAufmassBlatt, Quell As clsAufmassBlatt)
        With Ziel
            .BlattNr = Quell.strBlattNr
            .KontrolleZuBlattNr = Quell.strKontrolleZuBlattNr
            .Datum = Quell.datDatum
            .Erlaeuterung = Quell.strErläuterung
        End With
    End Sub

    ''' <summary>
    ''' Processes each child node named Position or Aufmaßmenge. The node is first resolved to an
    ''' order position, then its amount is either added as a detail or stored as a plain amount
    ''' entry. Failures are caught per node, so the remaining nodes still import. The amounts are
    ''' re-aligned at the end, and the result is True in every case.
    ''' </summary>
    Public Function ImportFromAufmassApp(AbsenderID As Integer, XMLNode As XmlNode) As Boolean
        Dim NewPosition As clsAuftragPosition
        Dim MengenPosition As clsAufmassPosition = Nothing
        Dim LastPositionAuftrag As clsAuftragPosition = Nothing
        ' Target positions of the order at confirmation status; new positions from the app are
        ' created in this collection.
        Dim mengePositionen As clsPositionCollection = ParentCollection.Projektauftrag.PositionenZuStatus(evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, "", False)
        Dim MengeSeiten As Integer = AufmassMengen.Count
        AufmassMengen.AuftragNr = AuftragNr
        AufmassMengen.BlattNr = BlattNr

        Dim VorgangLfdZaehler As Integer
        Dim auftragPosLinksTA As New Auftrag_Pos_AufmassApp_LinkTableAdapter
        ' The link table that maps the app's counters to order positions is loaded once for this
        ' sender and order, and only read during the import.
        Dim auftragPosLinks As tblAuftrag_Pos_AufmassApp_Link.Auftrag_Pos_AufmassApp_LinkDataTable = auftragPosLinksTA.GetDataBySenderID_AuftragNr(AbsenderID, AuftragNr)
        auftragPosLinksTA = Nothing

        ' New positions are placed after the position handled last, starting from the first one,
        ' so app positions keep their relative order.
        If mengePositionen.Count > 0 Then
            LastPositionAuftrag = mengePositionen(0)
        End If
        For Each x As Xml.XmlNode In XMLNode.ChildNodes
            Try
                ' Set per node, so AllowEdit permits writes to locked app sheets during the
                ' import; Finally resets it even after an exception.
                ImportFromAufmassAppLaeuft = True
                If x.Name = "Position" OrElse x.Name = "Aufmaßmenge" Then
                    Dim PosLink As tblAuftrag_Pos_AufmassApp_Link.Auftrag_Pos_AufmassApp_LinkRow

                    ' A non-numeric LfdZaehler is an app-side id whose first character is dropped.
                    ' For example, "A17" gives 17, which is looked up in the link table. A numeric
                    ' value is taken directly as the order position's LfdZaehler.
                    If Not IsNumeric(clsXMLObjectPropertyConnector.GetInnerText(x("LfdZaehler"), "abc")) Then
                        PosLink = auftragPosLinks.FindBySenderIDAuftragNrAppLfdZaehler(AbsenderID, AuftragNr,
                            CInt(Mid(clsXMLObjectPropertyConnector.GetInnerText(x("LfdZaehler"), "0"), 2, 20)))
                        If PosLink Is Nothing Then
                            'Neu Anlage
                            NewPosition = mengePositionen.CreatePosition(True)
                            ' Appended when there is no previous position or it is the last one;
                            ' otherwise inserted just before the previous position's successor.
                            If LastPositionAuftrag Is Nothing OrElse LastPositionAuftrag.NextPosition Is Nothing Then
                                mengePositionen.Append(NewPosition, False, True)
                            Else
                                mengePositionen.Insert(New clsBasePosition() {NewPosition}, LastPositionAuftrag.NextPosition)
                            End If
                            ' The position and its table are saved before the remark is set and
                            ' saved again, and VorgangLfdZaehler is read only after these saves.
                            NewPosition.SaveChanges()
                            mengePositionen.SaveDataTableToDB()
                            NewPosition.PosBemerkung = "Anlage über Aufmaß-App " & Date.Now.ToShortDateString & " " & Date.Now.ToShortTimeString
                            NewPosition.SaveChanges()
                            VorgangLfdZaehler = NewPosition.LfdZaehler
                        Else
                            VorgangLfdZaehler = PosLink.LfdZaehler
                            NewPosition = mengePositionen.Item_LfdZaehler(VorgangLfdZaehler)
                        End If
                    Else
                        ' The default 0 is used when the node text is missing, and the result is
                        ' converted implicitly to Integer.
                        VorgangLfdZaehler = clsXMLObjectPropertyConnector.GetInnerText(x("LfdZaehler"), 0)
                        NewPosition = mengePositionen.Item_LfdZaehler(VorgangLfdZaehler)
                    End If

                    ' If no entry matches, the loop ends with MengenPosition on another entry
                    ' whose LfdZaehler differs, which the check below detects.
                    Dim istEineEinzelneSchätzAppMenge As Boolean = False

                    'bei Einzelschätzung suchen OK ansonsten immer Anlage überschreiben
                    'die Menge darf dann auch nicht verschoben werden
                    For Each MengenPosition In AufmassMengen.Items
                        If MengenPosition.LfdZaehler = VorgangLfdZaehler Then
                            If MengenPosition.BerechnungsFeld <> "" Then istEineEinzelneSchätzAppMenge = True
                            Exit For
                        End If
                    Next

                    ' For an entry that already has a BerechnungsFeld, the node becomes an
                    ' additional detail with REB_FormelNr 200. On the first such import, the
                    ' entry's existing BerechnungsFeld and SortKey are first moved into a detail
                    ' of their own, and SortKey is cleared. After adding, the parent's
                    ' BerechnungsFeld is recalculated from the details.
                    If istEineEinzelneSchätzAppMenge Then
                        Dim AufmassMengenPositionDetails As New clsAufmassPositionDetails(MengenPosition, Nothing)
                        AufmassMengenPositionDetails.REB_FormelNr = 200
                        If MengenPosition.MengenDetails.Count = 0 Then
                            AufmassMengenPositionDetails.BerechnungsFeld = MengenPosition.BerechnungsFeld
                            AufmassMengenPositionDetails.Bemerkung = MengenPosition.SortKey
                            MengenPosition.SortKey = ""
                            MengenPosition.MengenDetails.Add(AufmassMengenPositionDetails)
                            AufmassMengenPositionDetails = New clsAufmassPositionDetails(MengenPosition, Nothing)
                            AufmassMengenPositionDetails.REB_FormelNr = 200
                        End If
                        AufmassMengenPositionDetails.ImportFromAufmassApp(x)
                        MengenPosition.MengenDetails.Add(AufmassMengenPositionDetails)
                        AufmassMengenPositionDetails.UpdateParentBerechnungsfeld()
                    Else
                        Dim neueMenge As Boolean = False
                        ' An existing entry is updated in place, while a new one joins
                        ' AufmassMengen only if its node import reports success.
                        If MengenPosition.LfdZaehler <> VorgangLfdZaehler Then
                            MengenPosition = AufmassMengen.CreateAufmassPosition
                            neueMenge = True
                        End If
                        MengenPosition.BlattNr = BlattNr
                        MengenPosition.AuftragNr = AuftragNr
                        'gleiche LfdZahler sind nur für eine Menge von Schätz App gültig(Einzelschätzung)
                        If NewPosition IsNot Nothing Then
                            ' Nothing is stored when no order position could be resolved for the
                            ' node.
                            MengenPosition.ParentPosition = NewPosition
                            If MengenPosition.ImportFromAufmassApp(x) Then
                                If neueMenge Then
                                    Call AufmassMengen.Add(MengenPosition)
                                End If
                            End If
                        End If
                    End If
                    ' Also runs when NewPosition is Nothing, in which case the next new position
                    ' is appended at the end.
                    LastPositionAuftrag = NewPosition
                End If
            Catch ex As Exception
            Finally
                ImportFromAufmassAppLaeuft = False
            End Try
        Next
        ' Creates entries for positions that still have none and runs the AfterReloadAufmassMengen
        ' hook if any were added.
        PositionenOhneAufmassmengeErzeugen()

        Return True
    End Function

    ''' <summary>
    ''' True only while a single XML node is being imported; AllowEdit reads it.
    ''' </summary>
    Public Property ImportFromAufmassAppLaeuft As Boolean

    ''' <summary>
    ''' Maps the sheet's properties to XML names and defaults. Erlaeuterung is written as
    ''' "Erläuterung" and the amount items as "Aufmaßmengen"; Art is not used. Building the list
    ''' loads AufmassMengen and Dateilinks if needed.
    ''' </summary>
    Public Overrides Function XMLExportDefinition(Optional ByVal Art As Integer = 0) As Collection(Of clsXMLObjectPropertyConnector)
        Dim Result As New Collection(Of clsXMLObjectPropertyConnector)
        Result.Add(New clsXMLObjectPropertyConnector(Me, "BlattNr", ""))
        Result.Add(New clsXMLObjectPropertyConnector(Me, "Datum", #12/31/1899#))
        Result.Add(New clsXMLObjectPropertyConnector(Me, "Erlaeuterung", "Erläuterung", ""))
        Result.Add(New clsXMLObjectPropertyConnector(Me, "KontrolleZuBlattNr", ""))
        Result.Add(New clsXMLObjectPropertyConnector(Me.AufmassMengen, "Items", "Aufmaßmengen", Nothing))
        Result.Add(New clsXMLObjectPropertyConnector(Me, "Dateilinks", Nothing))
        Return Result
    End Function

    ''' <summary>
    ''' Creates an "Aufmaßblatt" element under Ziel and exports the definition into it. Ziel must be
    ''' a node inside a document, because an XmlDocument's own OwnerDocument is Nothing.
    ''' </summary>
    Overrides Sub CopyTo(Ziel As XmlNode)
        Dim NewChild As XmlNode
        Dim ConnectorNode As XmlNode

        NewChild = Ziel.OwnerDocument.CreateElement("Aufmaßblatt")
        Ziel.AppendChild(NewChild)
        ConnectorNode = NewChild
        Call clsXMLObjectPropertyConnector.DoExport(XMLExportDefinition, ConnectorNode)
    End Sub
End Class
