' Represents one small-parts order line as a data entity that lazily builds its related objects
' (heating label, file links and child lines) from tables held by its parent position collection.
' Those objects are matched to this line through its Zähler value. File links are kept in step
' with their table by a collection-changed handler, so adding or removing an entity also adds or
' deletes its row. Values can be copied from another line, from an imported UGL record, or between
' a line and its temp buffer fields. Selection cascades through hierarchy levels and packages, and
' unit and total prices are derived from Vk1/Vk2, Rabatt, Stueck and KalkDetails.
Option Compare Text

Imports System.ComponentModel
Imports Quatero.Basis.PropFramework
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.evrovanProjektauftrag
Imports System.Collections.ObjectModel
Imports Quatero.ProjektRegieauftrag.Basis

Partial Public Class clsKleinteilElementeEntity
    Inherits clsBaseProjektRegiePosition
    Implements INotifyPropertyChanged, IEvrovanEingabeschemaToModel, IPositionDateilinkverarbeitung


    ''' <summary>
    ''' Built lazily on first read and cached in objHeatinglabel, so later reads return the same
    ''' object even if the table changes afterwards.
    ''' </summary>
    Public ReadOnly Property Heatinglabel As clsKleinteil_Positionen_HLEntity
        Get

            ' Comment-link lines never get a heating label and return Nothing, as long as nothing
            ' has been assigned to the cache.
            If objHeatinglabel Is Nothing AndAlso Me.Zeilentyp <> Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.EMMarker_KommentarLink_10 Then

                ' Without a parent collection or its HL table, an empty heating label is made that
                ' is not bound to any row.
                If Me.ParentPositionCollection IsNot Nothing AndAlso Me.ParentPositionCollection.PosHLDataTable IsNot Nothing Then

                    ' The HL row is tied to this line by its LaufendeNummer matching this line's
                    ' Zähler.
                    Dim rowsHL = (From p As tblKleinteil_Positionen_HL.Kleinteil_Positionen_HLRow In Me.ParentPositionCollection.PosHLDataTable _
                                         Where p.LaufendeNummer = Me.Zähler _
                                         Select p).ToList

                    ' If several rows match, only the first is used; with none, an empty label for
                    ' this line is created.
                    If rowsHL.Count > 0 Then
                        objHeatinglabel = New clsKleinteil_Positionen_HLEntity(Me, rowsHL.First)
                    Else
                        objHeatinglabel = New clsKleinteil_Positionen_HLEntity(Me)
                    End If

                Else
                    objHeatinglabel = New clsKleinteil_Positionen_HLEntity(Me)
                End If

            End If

            Return objHeatinglabel

        End Get

    End Property


    ''' <summary>
    ''' Built on first read from the parent's file-link table, using rows whose Zähler equals this
    ''' line's, and cached afterwards.
    ''' </summary>
    Public ReadOnly Property Dateilinks As ObservableCollection(Of clsKT_Positionen_DateilinksEntity)
        Get

            If objDateilinks Is Nothing Then
                objDateilinks = New ObservableCollection(Of clsKT_Positionen_DateilinksEntity)

                If Me.ParentPositionCollection IsNot Nothing Then
                    Dim rows = (From p In Me.ParentPositionCollection.PosDateilinksDataTable Where p.Zähler = Me.Zähler Select p).ToList

                    For Each r In rows
                        objDateilinks.Add(New clsKT_Positionen_DateilinksEntity(Me, r))
                    Next
                End If

                ' The handler is attached after the initial rows are added, so loading does not
                ' create or renumber rows; from then on every Add or Remove writes through to the
                ' table.
                AddHandler objDateilinks.CollectionChanged, AddressOf DateilinksColChanged
            End If

            Return objDateilinks

        End Get

    End Property

    ''' <summary>
    ''' Mirrors collection changes into PosDateilinksDataTable. Removed entities have their rows
    ''' deleted. Added entities get a row if they lack one, and take this line's KopfNummer and
    ''' Zähler with Drucken set.
    ''' </summary>
    Private Sub DateilinksColChanged(sender As Object, e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        ' OldItems is checked first, so a replace action, which carries both lists, only deletes
        ' the old rows here.
        If e.OldItems IsNot Nothing AndAlso e.OldItems.Count > 0 Then
            For Each x As clsKT_Positionen_DateilinksEntity In e.OldItems
                x.Row.Delete()
            Next
        ElseIf e.NewItems IsNot Nothing AndAlso e.NewItems.Count > 0 Then
            Dim blnAdd As Boolean = False

            For Each x As clsKT_Positionen_DateilinksEntity In e.NewItems
                ' Only entities without a row get a new one and are appended to the table;
                ' entities that already carry a row are assumed to be in the table already.
                If x.Row Is Nothing Then
                    blnAdd = True
                    x.Row = Me.ParentPositionCollection.PosDateilinksDataTable.NewRow
                End If
                x.KopfNummer = Me.KopfNummer
                ' During the event the new item is already counted, so this can be one too high
                ' (adding a fourth link gives 5); the renumbering below corrects it.
                x.LfdNummer = Me.Dateilinks.Count + 1
                x.Zähler = Me.Zähler
                x.Drucken = True

                If blnAdd Then
                    blnAdd = False
                    Me.ParentPositionCollection.PosDateilinksDataTable.AddKT_Positionen_DateiLinksRow(x.Row)
                End If
            Next

            ' Renumbers LfdNummer to 1..n in collection order and writes only the values that
            ' differ, so gaps left by earlier removals are closed.
            Dim intZähler As Integer = 1
            For Each x In Me.Dateilinks
                If x.LfdNummer <> intZähler Then x.LfdNummer = intZähler
                intZähler += 1
            Next
        End If
    End Sub


    ''' <summary>
    ''' Replaces this line's file links with the article's pictures found by HKZ and BestellNummer.
    ''' </summary>
    Public Sub LoadDateilinksFromArtikel()
        ' Existing link rows are deleted and that deletion is written to the database at once
        ' through the table adapter, before the new links are read.
        If Dateilinks.Count > 0 Then
            For Each r In Dateilinks
                If r.Row IsNot Nothing Then r.Row.Delete()
            Next
            Using ta As New tblKT_Positionen_DateiLinksTableAdapters.KT_Positionen_DateiLinksTableAdapter
                ta.Update(Me.ParentPositionCollection.PosDateilinksDataTable)
            End Using
        End If

        Dim Rows As tblArtikel_Bilder.Artikel_BilderDataTable

        ' Article pictures are fetched straight from the database, not from the parent's tables.
        Using ta As New tblArtikel_BilderTableAdapters.Artikel_BilderTableAdapter
            Rows = ta.GetDataByHKZ_BestellNr(Me.HKZ, Me.BestellNummer)
        End Using

        For Each r As tblArtikel_Bilder.Artikel_BilderRow In Rows.Rows
            Dim obj As clsKT_Positionen_DateilinksEntity

            ' A table row is created up front only when this line itself has a data row. Otherwise
            ' the entity starts without one, and the collection-changed handler creates and adds
            ' the row when the entity is added below.
            If Row IsNot Nothing Then
                obj = New clsKT_Positionen_DateilinksEntity(Me, Me.ParentPositionCollection.PosDateilinksDataTable.NewKT_Positionen_DateiLinksRow)
            Else
                obj = New clsKT_Positionen_DateilinksEntity(Me, Nothing)
            End If

            obj.KopfNummer = Me.KopfNummer
            obj.LfdNummer = Me.Dateilinks.Count + 1
            obj.Dateiname = r.Dateiname
            obj.Drucken = True
            obj.DateitypID = r.BildTyp

            ' Rows created here are appended before the Add, so the handler sees a row already
            ' present and does not add it a second time.
            If obj.Row IsNot Nothing Then
                Me.ParentPositionCollection.PosDateilinksDataTable.AddKT_Positionen_DateiLinksRow(obj.Row)
            End If

            ' Adding fires DateilinksColChanged, which sets Zähler and renumbers LfdNummer.
            Me.Dateilinks.Add(obj)
        Next
    End Sub


    ''' <summary>
    ''' Reading this builds the Dateilinks collection if it does not exist yet.
    ''' </summary>
    Public Overridable ReadOnly Property HatDateilinks As Boolean
        Get
            Return Me.Dateilinks.Count > 0
        End Get
    End Property


    ''' <summary>
    ''' Rebuilt on every read for hierarchy lines. It returns the lines that follow this one while
    ''' they rank below it. For other lines it returns Nothing and drops any cached collection.
    ''' </summary>
    Public Overridable ReadOnly Property Children As clsKleinteilElementeCollection
        Get
            If IsHierarchiestufe Then

                ' Children is notified only when the collection instance is first created; later
                ' reads clear and refill the same instance.
                Dim CheckListChanged As Boolean

                If objChildren Is Nothing Then
                    CheckListChanged = True
                    ' The child collection shares the parent's order and its HL and file-link
                    ' tables, and is created with False as its second argument.
                    objChildren = New clsKleinteilElementeCollection(Me.ParentPositionCollection.Regieauftrag, False, Me.ParentPositionCollection.PosHLDataTable, Me.ParentPositionCollection.PosDateilinksDataTable)
                Else
                    objChildren.Clear()
                End If

                ' A nested hierarchy line is added itself, and the walk then continues at its
                ' NextHierarchiestufe instead of its NextPosition; the walk stops at the first
                ' line that is not ranked below this one.
                Dim intPos As clsKleinteilElementeEntity = Me.NextPosition
                Do While intPos IsNot Nothing AndAlso intPos.HierarchieKleiner(Me)
                    objChildren.Add(intPos)

                    If intPos.IsHierarchiestufe Then
                        intPos = intPos.NextHierarchiestufe
                    Else
                        intPos = intPos.NextPosition
                    End If
                Loop

                If CheckListChanged Then PropertyChanged("Children")

                Return objChildren
            Else
                ' A line that stops being a hierarchy level loses its cached children, and
                ' listeners are told once.
                If objChildren IsNot Nothing Then
                    objChildren = Nothing
                    PropertyChanged("Children")
                End If

                Return Nothing
            End If
        End Get
    End Property


    ''' <summary>
    ''' Replaces the base Row with the typed small-parts row and raises a change notice for it on
    ''' every set.
    ''' </summary>
    Public Overloads Property Row As tblKleinteilElemente.KleinteilElementeRow
        Get
            Return objRow
        End Get
        Set(value As tblKleinteilElemente.KleinteilElementeRow)
            objRow = value
            PropertyChanged("Row")
        End Set
    End Property


    ''' <summary>
    ''' Accepts two source kinds. Another small-parts line is copied field by field, and a UGL
    ''' record is imported with prices recalculated. Any other source changes nothing.
    ''' </summary>
    Public Overrides Sub CopyFrom(ASrc As clsBasePosition)
        Dim obj As clsKleinteilElementeEntity = TryCast(ASrc, clsKleinteilElementeEntity)

        If obj IsNot Nothing Then
            Me.KopfNummer = obj.KopfNummer
            Me.PositionsNummer = obj.PositionsNummer
            Me.KennungString = obj.KennungString
            Me.Kennung = obj.Kennung
            Me.ISBN = obj.ISBN
            Me.TerminLfdNr = obj.TerminLfdNr
            Me.MATCHCODE = obj.MATCHCODE
            Me.HKZ = obj.HKZ
            Me.Bezeichnung = obj.Bezeichnung
            Me.BestellNummer = obj.BestellNummer
            Me.Kurz1 = obj.Kurz1
            Me.Kurz2 = obj.Kurz2
            Me.Kurz3 = obj.Kurz3
            Me.Langtext = obj.Langtext
            Me.EK = obj.EK
            Me.Vk1 = obj.Vk1
            Me.Vk2 = obj.Vk2
            Me.Multi = obj.Multi
            Me.Rabatt = obj.Rabatt
            Me.Stueck = obj.Stueck
            Me.Lohnminuten = obj.Lohnminuten
            Me.Kennziffer = obj.Kennziffer
            Me.VonPos = obj.VonPos
            Me.BisPos = obj.BisPos
            Me.Paket = obj.Paket
            Me.Kopieren = obj.Kopieren
            Me.Gedruckt = obj.Gedruckt
            Me.Verarbeitet = obj.Verarbeitet
            Me.Mwst = obj.Mwst
            Me.MengenEinheit = obj.MengenEinheit
            Me.ArtikelIdent = obj.ArtikelIdent
            Me.MultiZuschlag = obj.MultiZuschlag
            Me.Zähler = obj.Zähler
            Me.Langtext_Drucken = obj.Langtext_Drucken
            Me.Lagernummer = obj.Lagernummer
            Me.AlternativeArtikelNr = obj.AlternativeArtikelNr
            Me.ArtikelNummer = obj.ArtikelNummer
            Me.LagerGebucht = obj.LagerGebucht
            Me.ZuschlGr = obj.ZuschlGr
            Me.PaketMenge = obj.PaketMenge
            Me.ArtikelZuschlagUnterdrücken = obj.ArtikelZuschlagUnterdrücken
            Me.Mareon_LeistungsSchlüssel = obj.Mareon_LeistungsSchlüssel
            Me.Kupferpreis = obj.Kupferpreis
            Me.Provision = obj.Provision
            Me.PaketPreis = obj.PaketPreis
            Me.Para35AnteilProzent = obj.Para35AnteilProzent
            Me.Brutto = obj.Brutto
            Me.IsPaketEnde = obj.IsPaketEnde

            ' A source that has a heating label is copied into this line's heating label, which is
            ' created on first access.
            If obj.Heatinglabel IsNot Nothing Then Me.Heatinglabel.CopyFromTemp(obj.Heatinglabel)
            CopySonstDaten(obj, Me)

        ElseIf TypeOf ASrc Is clsUGLSatz_P Then
            ' The UGL path sets only article, quantity, text and price fields. Kopf and position
            ' numbers stay as they are.
            Dim objUGL As clsUGLSatz_P = ASrc

            Me.HKZ = objUGL.HKZ
            Me.BestellNummer = objUGL.ArtikelNummer
            Me.Menge = objUGL.Menge
            Me.Einheit = objUGL.Row.Mengeneinheit

            Me.Kurz1 = objUGL.Row.Bez_1
            Me.Kurz2 = objUGL.Row.Bez_2
            Me.EK = objUGL.Row.Netto

            Me.LohnMinutenEigen = objUGL.Lohnminuten
            Me.LohnMinutenFremd = objUGL.Lohnminuten
            Me.Lohnminuten = objUGL.Lohnminuten

            Me.Alternativ = objUGL.Alternativ

            ' A zero gross price from the record leaves this line's Brutto unchanged.
            If objUGL.Row.Brutto = 0.0# Then
            Else
                Me.Brutto = objUGL.Row.Brutto
            End If

            ' Price per labour minute is only set when minutes are positive, which avoids a
            ' division by zero.
            If Me.Lohnminuten > 0.0# Then Me.PreisProLohnMinute = objUGL.Lohnanteil / Me.Lohnminuten

            ' The multiplier is derived from the list price minus the labour share, divided by EK.
            ' For example, ListenVK 120, Lohnanteil 20 and EK 50 give Multi 2. Without EK or list
            ' price, the order's LPreisKalkAufschlag is used.
            If Me.EK <> 0.0# AndAlso objUGL.ListenVK <> 0.0# Then
                Me.Multi = (objUGL.ListenVK - objUGL.Lohnanteil) / Me.EK
            Else
                Me.Multi = Regieauftrag.LPreisKalkAufschlag
            End If

            ' Multi and MultiZuschlag must be set before CalcVK1 and CalcVK2 run, since the sales
            ' prices are computed from them.
            Me.MultiZuschlag = Regieauftrag.Kalkulation
            Me.CalcVK1()
            Me.CalcVK2()
            Me.IsPaketAnfang = objUGL.IsPaketAnfang
            Me.IsPaketEnde = objUGL.IsPaketEnde

            ' The long text is read before the record's POT elements are marked as processed.
            Dim strLangtext As String = RTrim(objUGL.Langtext)
            objUGL.MarkierePOT_ElementeAlsVerarbeitet()

            ' A blank long text (after right trim) keeps the existing Langtext.
            If strLangtext <> "" Then Me.Langtext = strLangtext

            ' Links the record back to the line it produced.
            objUGL.AuftragPosition = Me
            objUGL = Nothing

        Else
        End If

    End Sub

    ''' <summary>
    ''' Backing field of TempMode; nothing else in this class reads or writes it.
    ''' </summary>
    Private _TempMode As Boolean

    ''' <summary>Set when the line is new or changed and waits to be written.</summary>
    Public Property Dirty As Boolean

    ''' <summary>
    ''' True while the line has a data row that is neither deleted nor detached from its table.
    ''' </summary>
    Public Function ValidRow() As Boolean
        Return objRow IsNot Nothing AndAlso Not PosAusDataTableGelöscht()
    End Function

    ''' <summary>
    ''' True when the line's data row has been deleted from its table or taken out of it.
    ''' </summary>
    Public Function PosAusDataTableGelöscht() As Boolean
        Return objRow IsNot Nothing AndAlso (objRow.RowState = DataRowState.Deleted OrElse objRow.RowState = DataRowState.Detached)
    End Function

    Public Property TempMode As Boolean
        Get
            Return _TempMode
        End Get
        Set(value As Boolean)
            _TempMode = value
        End Set
    End Property


    ''' <summary>
    ''' Restores this line's properties from the temp buffer fields of Src that CopyToTemp filled.
    ''' KopfNummer, LaufendeNummer and ID are kept in the buffer but not written back, so the target
    ''' keeps its own identity; LfdZaehler is restored.
    ''' </summary>
    Public Sub CopyFromTemp(Src As clsKleinteilElementeEntity)
        Me.PositionsNummer = Src.strPositionsNummer
        Me.ISBN = Src.strISBN
        Me.TerminLfdNr = Src.strTerminNr
        Me.MATCHCODE = Src.strMATCHCODE
        Me.HKZ = Src.strHKZ
        Me.Bezeichnung = Src.strBezeichnung
        Me.BestellNummer = Src.strBestellNummer
        Me.Kurz1 = Src.strKurz(1)
        Me.Kurz2 = Src.strKurz(2)
        Me.Kurz3 = Src.strKurz(3)
        Me.Langtext = Src.strLangtext
        Me.EK = Src.dblEK
        Me.Vk1 = Src.dblVk1
        Me.Vk2 = Src.dblVk2
        Me.Multi = Src.dblMulti
        Me.Rabatt = Src.dblRabatt
        Me.Stueck = Src.dblStueck
        Me.Lohnminuten = Src.dblLohnminuten
        Me.KennungString = Src.strKennungString
        Me.Kennung = Src.intKennung
        Me.Kennziffer = Src.strKennziffer
        Me.VonPos = Src.intVonPos
        Me.BisPos = Src.intBisPos
        Me.Paket = Src.strPaket
        Me.Kopieren = Src.blnKopieren
        Me.Gedruckt = Src.blnGedruckt
        Me.Verarbeitet = Src.blnVerarbeitet
        Me.Mwst = Src.strMwst
        Me.MengenEinheit = Src.strEinheit
        Me.ArtikelIdent = Src.intArtikelIdent
        Me.MultiZuschlag = Src.dblMultiZuschlag
        Me.Zähler = Src.intZähler
        Me.LfdZaehler = Src.intLfdZaehler
        Me.Langtext_Drucken = Src.blnLangtext_Drucken
        Me.Lagernummer = Src.intLagernummer
        Me.AlternativeArtikelNr = Src.strAlternativeArtikelNr
        Me.ArtikelNummer = Src.strArtikelNummer
        Me.LagerGebucht = Src.blnLagerGebucht
        Me.ZuschlGr = Src.strZuschlGr
        Me.PaketMenge = Src.dblPaketMenge
        Me.ArtikelZuschlagUnterdrücken = Src.blnArtikelZuschlagUnterdrücken
        Me.Mareon_LeistungsSchlüssel = Src.strMareon_LeistungsSchlüssel
        Me.Kupferpreis = Src.dblKupferpreis
        Me.Provision = Src.blnProvision
        Me.PaketPreis = Src.dblPaketPreis
        Me.Para35AnteilProzent = Src.dblPara35Anteil
        Me.Brutto = Src.dblBrutto
        ' Heating label data comes from Src's live Heatinglabel, not from a buffer field.
        If Src.Heatinglabel IsNot Nothing Then Me.Heatinglabel.CopyFromTemp(Src.Heatinglabel)
    End Sub

    ''' <summary>
    ''' Snapshots ASrc's properties into this object's buffer fields (strKurz indices 1 to 3,
    ''' str/dbl/int/bln fields). CType throws InvalidCastException if ASrc is not a small-parts
    ''' line.
    ''' </summary>
    Public Overrides Sub CopyToTemp(ASrc As clsBaseProjektRegiePosition)
        Dim Src As clsKleinteilElementeEntity = CType(ASrc, clsKleinteilElementeEntity)

        Me.strKopfNummer = Src.KopfNummer
        Me.intLaufendeNummer = Src.LaufendeNummer
        Me.strPositionsNummer = Src.PositionsNummer
        Me.strISBN = Src.ISBN
        Me.strTerminNr = Src.TerminLfdNr
        Me.strMATCHCODE = Src.MATCHCODE
        Me.strHKZ = Src.HKZ
        Me.strBezeichnung = Src.Bezeichnung
        Me.strBestellNummer = Src.BestellNummer
        Me.strKurz(1) = Src.Kurz1
        Me.strKurz(2) = Src.Kurz2
        Me.strKurz(3) = Src.Kurz3
        Me.strLangtext = Src.Langtext
        Me.dblEK = Src.EK
        Me.dblVk1 = Src.Vk1
        Me.dblVk2 = Src.Vk2
        Me.dblMulti = Src.Multi
        Me.dblRabatt = Src.Rabatt
        Me.dblStueck = Src.Stueck
        Me.dblLohnminuten = Src.Lohnminuten
        Me.strKennziffer = Src.Kennziffer
        Me.intVonPos = Src.VonPos
        Me.intBisPos = Src.BisPos
        Me.strPaket = Src.Paket
        Me.blnKopieren = Src.Kopieren
        Me.blnGedruckt = Src.Gedruckt
        Me.blnVerarbeitet = Src.Verarbeitet
        Me.strMwst = Src.Mwst
        Me.strEinheit = Src.MengenEinheit
        Me.intArtikelIdent = Src.ArtikelIdent
        Me.dblMultiZuschlag = Src.MultiZuschlag
        Me.intZähler = Src.Zähler
        Me.intLfdZaehler = Src.LfdZaehler
        Me.blnLangtext_Drucken = Src.Langtext_Drucken
        Me.intLagernummer = Src.Lagernummer
        Me.strAlternativeArtikelNr = Src.AlternativeArtikelNr
        Me.strArtikelNummer = Src.ArtikelNummer
        Me.blnLagerGebucht = Src.LagerGebucht
        Me.strZuschlGr = Src.ZuschlGr
        Me.intID = Src.ID
        Me.dblPaketMenge = Src.PaketMenge
        Me.blnArtikelZuschlagUnterdrücken = Src.ArtikelZuschlagUnterdrücken
        Me.strMareon_LeistungsSchlüssel = Src.Mareon_LeistungsSchlüssel
        Me.dblKupferpreis = Src.Kupferpreis
        Me.blnProvision = Src.Provision
        Me.strKennungString = Src.KennungString
        Me.intKennung = Src.Kennung
        Me.dblPaketPreis = Src.PaketPreis
        Me.dblPara35Anteil = Src.Para35AnteilProzent
        Me.dblBrutto = Src.Brutto
    End Sub


    ''' <summary>
    ''' Private event behind INotifyPropertyChanged; it is raised only through
    ''' PropertyChanged(Name).
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Overloads Overrides Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub


    ''' <summary>
    ''' Setting this always raises the notice under the name IsSelected and asks the parent
    ''' collection to refresh its selected count, even when the value does not change.
    ''' </summary>
    Public Overrides Property Selected As Boolean
        Get
            Return MyBase.Selected
        End Get
        Set(value As Boolean)
            MyBase.Selected = value
            PropertyChanged("IsSelected")

            If ParentPositionCollection IsNot Nothing Then ParentPositionCollection.RaiseEvent_AnzahlSelectedChanged()
        End Set
    End Property


    ''' <summary>
    ''' When the value changes, it cascades to the lines a hierarchy level covers or to a whole
    ''' package. Affected lines are set through the blnSelected1 field, so they do not cascade again
    ''' or raise count events themselves. The parent's Selected1 count event is raised on every set.
    ''' </summary>
    Public Overrides Property Selected1 As Boolean
        Get
            Return MyBase.Selected1
        End Get
        Set(value As Boolean)
            If value <> Me.Selected1 Then
                MyBase.Selected1 = value

                ' Unlike Children, this walk goes through every following lower-ranked line,
                ' nested levels included.
                If IsHierarchiestufe Then
                    Dim intPos As clsKleinteilElementeEntity = Me.NextPosition
                    Do While intPos IsNot Nothing AndAlso intPos.HierarchieKleiner(Me)
                        ' The parent may provide a check that vetoes auto-selection per line; a
                        ' vetoed line is cleared to False rather than left as it was.
                        If ParentPositionCollection.CheckBeforeAutoSelect_Selected1 IsNot Nothing Then
                            If ParentPositionCollection.CheckBeforeAutoSelect_Selected1(Me, intPos) Then
                                intPos.blnSelected1 = value
                            Else
                                intPos.blnSelected1 = False
                            End If
                        Else
                            intPos.blnSelected1 = value
                        End If

                        intPos.PropertyChanged("Selected1")
                        intPos = intPos.NextPosition
                    Loop
                ElseIf IsPaketAnfang Then
                    ' The package walk starts with this line itself, so the check can also clear
                    ' this line, and it stops before the line marked IsPaketEnde.
                    Dim CurrentPos As clsKleinteilElementeEntity = Me
                    Do While CurrentPos IsNot Nothing AndAlso Not CurrentPos.IsPaketEnde
                        If ParentPositionCollection.CheckBeforeAutoSelect_Selected1 IsNot Nothing Then
                            If ParentPositionCollection.CheckBeforeAutoSelect_Selected1(Me, CurrentPos) Then
                                CurrentPos.blnSelected1 = value
                            Else
                                CurrentPos.blnSelected1 = False
                            End If
                        Else
                            CurrentPos.blnSelected1 = value
                        End If

                        CurrentPos.PropertyChanged("Selected1")
                        CurrentPos = CurrentPos.NextPosition
                    Loop
                    ' The end line is set through the property, so it raises its own notices and
                    ' count event; if no end line follows, the walk just runs out.
                    If CurrentPos IsNot Nothing Then CurrentPos.Selected1 = value
                End If

                PropertyChanged("Selected1")
                PropertyChanged("AnzeigeFarbe")
            End If

            ParentPositionCollection.RaiseEvent_AnzahlSelected1Changed()
        End Set
    End Property

    ''' <summary>
    ''' Sets only this line's field, without the hierarchy or package cascade and without the
    ''' parent's count event. The Selected1 and AnzeigeFarbe notices are still raised.
    ''' </summary>
    Public Property Selected1_NoPropertyChangedEvent As Boolean
        Get
            Return Me.Selected1
        End Get
        Set(value As Boolean)
            If value <> Me.Selected1 Then
                blnSelected1 = value
                PropertyChanged("Selected1")
                PropertyChanged("AnzeigeFarbe")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unit price is not editable for read-only lines, hierarchy levels, total calculation lines,
    ''' and composite or percentage line types; here the raw Zeilentyp is checked, while EP uses
    ''' ZeilentypKalkulation.
    ''' </summary>
    Public ReadOnly Property EPReadOnly As Boolean
        Get
            Return (Me.PositionReadOnly OrElse Me.IsHierarchiestufe OrElse Me.IsGesamtkalkulation _
                    OrElse Me.Zeilentyp = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Zusammenstellung_itemWorksTyp) OrElse Me.Zeilentyp = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Einzelposition_0Sort_0
        End Get
    End Property


    ''' <summary>
    ''' Unit price. Hierarchy and composite lines use the KalkDetails sum. Other lines use Vk1 under
    ''' list-price calculation, or otherwise Vk2, limited to two decimals.
    ''' </summary>
    Public Property EP As Double
        Get
            If Me.IsHierarchiestufe Then

                If MyBase.KalkDetails IsNot Nothing Then Return MyBase.KalkDetails.Summe

            ElseIf Me.ZeilentypKalkulation = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Zusammenstellung_itemWorksTyp OrElse Me.ZeilentypKalkulation = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Einzelposition_0Sort_0 Then

                If MyBase.KalkDetails IsNot Nothing Then Return MyBase.KalkDetails.Summe

            Else
                ' Rabatt is applied as a surcharge factor only for Kennziffer AP, AA and LP; for
                ' example, Vk2 10.00 with Rabatt 0.1 gives 11.00, and Rabatt -0.1 gives 9.00.
                If Me.Regieauftrag IsNot Nothing AndAlso Me.Regieauftrag.ListenpreisKalkulation Then
                    Dim dblVK2 As Double = UtilDouble.SetNachkomma(Me.Vk1, 2)

                    ' With a nonzero Rabatt and another Kennziffer, or a missing KalkDetails
                    ' above, the getter ends without a Return and yields 0.
                    If Me.Rabatt <> 0.0# Then
                        Select Case Me.Kennziffer
                            Case "AP", "AA", "LP"
                                Return UtilDouble.SetNachkomma(dblVK2 * (1.0# + Me.Rabatt), 2)
                        End Select
                    Else
                        Return dblVK2
                    End If
                Else
                    'Ansonsten EK-Kalkulation
                    Dim dblVK2 As Double = UtilDouble.SetNachkomma(Me.Vk2, 2)

                    If Me.Rabatt <> 0.0# Then
                        Select Case Me.Kennziffer
                            Case "AP", "AA", "LP"
                                Return UtilDouble.SetNachkomma(dblVK2 * (1.0# + Me.Rabatt), 2)
                        End Select
                    Else
                        Return dblVK2
                    End If
                End If

                On Error GoTo 0
            End If
        End Get
        Set(value As Double)

        End Set
    End Property

    ''' <summary>
    ''' Total price. For percentage lines (Einzelposition_0Sort_0), Stueck is a percent of EP: EP
    ''' 200 and Stueck 5 give 10.00. A VAT closing line uses the order's UST instead: EP 1000 at 19
    ''' gives 190.00. Other lines use EP × Stueck: 12.50 × 4 = 50.00.
    ''' </summary>
    Public Overrides Property GP As Double
        Get
            If Me.ZeilentypKalkulation = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Einzelposition_0Sort_0 Then
                If Me.IsRechAbschlussPosition_MwSt Then
                    Return UtilDouble.SetNachkomma(EP * Me.Regieauftrag.UST / 100.0#, 2)
                Else
                    Return UtilDouble.SetNachkomma(EP * Me.Stueck / 100.0#, 2)
                End If
            Else
                Return UtilDouble.SetNachkomma(EP * Me.Stueck, 2)
            End If
        End Get
        Set(value As Double)
            ' The setter turns a total into a unit price by dividing by Stueck; with zero Stueck
            ' the total is passed on as is. EP's setter stores nothing, so the stored price does
            ' not change here.
            If Me.Stueck <> 0.0# Then
                Me.EP = value / Me.Stueck
            Else
                Me.EP = value
            End If

            Me.PropertyChanged("GP")
            Me.PropertyChanged("DruckGP")
        End Set
    End Property

    ''' <summary>
    ''' Printed total. Alternative, eventual, no-charge and ignored lines print 0. Hierarchy and
    ''' composite lines print the KalkDetails sum, or 0 if it is missing. Other lines print DruckEP
    ''' × Stueck.
    ''' </summary>
    Public Property DruckGP As Double
        Get
            If Me.Alternativ OrElse Me.Eventual OrElse Me.OhneBerechnung OrElse Me.Ignorieren Then
                Return 0.0#

            ElseIf Me.IsHierarchiestufe OrElse Me.ZeilentypKalkulation = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Zusammenstellung_itemWorksTyp Then

                If MyBase.KalkDetails IsNot Nothing Then Return MyBase.KalkDetails.Summe

            ElseIf Me.ZeilentypKalkulation = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Einzelposition_0Sort_0 Then

                ' Percentage lines print a percent of the KalkDetails sum: Stueck percent, or the
                ' order's UST for a VAT-sum closing line; without KalkDetails they print 0.
                If MyBase.KalkDetails IsNot Nothing Then
                    If Me.IsRechAbschlussPosition_SummeMwSt Then
                        Return UtilDouble.SetNachkomma(MyBase.KalkDetails.Summe * Regieauftrag.UST / 100.0#, 2)
                    Else
                        Return UtilDouble.SetNachkomma(MyBase.KalkDetails.Summe * Me.Stueck / 100.0#, 2)
                    End If
                Else
                    Return 0.0#
                End If

            Else
                Return UtilDouble.SetNachkomma(Me.DruckEP * Me.Stueck, 2)
            End If
        End Get
        Set(value As Double)
            ' A printed total can only be set on a line that is billed; the value is passed
            ' through GP, and a DruckGP notice is raised a second time.
            If Me.Alternativ = False AndAlso Me.Eventual = False AndAlso Me.OhneBerechnung = False AndAlso Me.Ignorieren = False Then
                Me.GP = value
                PropertyChanged("DruckGP")
            End If
        End Set
    End Property
End Class
