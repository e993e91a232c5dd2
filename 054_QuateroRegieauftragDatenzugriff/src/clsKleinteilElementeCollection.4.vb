' Keeps an observable list of small-part position entities in step with the order's positions
' DataTable and the database. A single added item without a row gets a new row, a running number,
' and defaults; later rows are shifted up, everything is saved, and in a Termin view the item is
' mirrored into the order's main position list. A single removed item deletes its row, saves,
' drops its counterpart from the other list, and renumbers the table unless NoRenumber is set.
' TableToCol fills the list from a table with NoRenumber raised so these handlers do no numbering,
' and SaveChanges writes the positions table plus any side tables already loaded.
Option Compare Text

Imports Quatero.Basis.Datentypen.clsBasePosition
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.Interfaces
Imports Quatero.GOBD.Interfaces
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.WPF
Imports Quatero.Basis.WindowsWPF
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.ServicesBasis

Imports Quatero.CFG.Service
Imports System.Security
Imports Quatero.Artikel.Daten
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Partial Public Class clsKleinteilElementeCollection
    Inherits ObservableCollection(Of clsKleinteilElementeEntity)
    Implements IGOBDDatenquelle
    Implements IEvrovanProgressBar
    Implements IPosZusammenstellen
    Implements IEvrovanDataCollection
    Implements IProjektRegiePositionCollection
    Implements INotifyPropertyChanged


#Region "Felder"
    ''' <summary>
    ''' Heating-label rows cached on first read of PosHLDataTable; SaveChanges writes them back only
    ''' once they have been loaded.
    ''' </summary>
    Private objPosHLDataTable As tblKleinteil_Positionen_HL.Kleinteil_Positionen_HLDataTable
    ''' <summary>
    ''' File-link rows, cached and saved the same way as the heating-label table through
    ''' PosDateilinksDataTable.
    ''' </summary>
    Private objPosDateilinksDataTable As tblKT_Positionen_DateiLinks.KT_Positionen_DateiLinksDataTable
#End Region

#Region "Eigenschaften"
    ''' <summary>
    ''' Backing value for ParentPositionenModel; the setter raises a change notification.
    ''' </summary>
    Private objParentPositionenModel As Object
    ''' <summary>
    ''' Rebuilt by PositionenPrüfen only while XRechnungBedingungenPruefen holds; otherwise the
    ''' previous index stays in place.
    ''' </summary>
    Private objOZIndex As SortedList(Of String, List(Of clsBaseProjektRegiePosition))
#End Region


#Region "Events"

#End Region

    ''' <summary>
    ''' The base call runs first, so observers see the change before any database work; only changes
    ''' carrying exactly one new or one old item get database handling, so multi-item changes and
    ''' the Reset raised by Clear pass straight through.
    ''' </summary>
    Protected Overrides Sub OnCollectionChanged(e As Specialized.NotifyCollectionChangedEventArgs)
        Debug.Print("OnCollectionChanged")
        MyBase.OnCollectionChanged(e)

        If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then
            Dim ejItem = TryCast(e.NewItems(0), clsKleinteilElementeEntity)
            Dim intStart As Integer = 1

            ' Gesamtkalkulation and temporarily deleted items are left alone.
            If ejItem IsNot Nothing AndAlso Not ejItem.IsGesamtkalkulation AndAlso Not ejItem.TempDelete Then
                Dim blnNew As Boolean
                ' An item without a row counts as new; items that already carry a row, such as
                ' those TableToCol adds, fall to the notify-only branch below.
                If ejItem.Row Is Nothing Then
                    blnNew = True
                    ejItem.Row = Regieauftrag.PositionenTable.NewKleinteilElementeRow
                    If Me.AnzeigeFürTermin IsNot Nothing Then
                        ejItem.strTerminNr = Me.AnzeigeFürTermin.LfdNr
                    End If
                    ejItem.CopyFromTemp(ejItem)
                    ejItem.Zähler = Regieauftrag.GetNeuenLfdZähler()
                End If
                If ejItem.ParentPositionCollection Is Nothing Then
                    ejItem.ParentPositionCollection = Me
                End If
                If blnNew Then
                    ' The new number is the predecessor's plus one; for example, inserting after
                    ' an item numbered 5 gives 6, and every table row numbered 6 or more moves up
                    ' by one.
                    If MyBase.IndexOf(ejItem) > 0 Then
                        ejItem.LaufendeNummer = MyBase.Item(MyBase.IndexOf(ejItem) - 1).LaufendeNummer + 1
                        If Not NoRenumber Then
                            Dim TA As New tblKleinteilElementeTableAdapters.KleinteilElementeTableAdapter
                            Dim rowsEj = (From s In Regieauftrag.PositionenTable Where s.LaufendeNummer >= ejItem.LaufendeNummer).OrderBy(Function(s) s.LaufendeNummer).ToList
                            ' Rows are shifted from the highest number down, so no two rows in the
                            ' table share a number at any step; the new row is not in the table
                            ' yet and is not shifted.
                            For intRows As Integer = rowsEj.Count - 1 To 0 Step -1
                                Dim EjRow = rowsEj.ElementAt(intRows)
                                EjRow.LaufendeNummer += 1
                                TA.Update(EjRow)
                            Next
                            TA = Nothing
                        End If
                    Else
                        'Ersten Eintrag - letzte LfdNummer checken !
                        Dim rowsEj = (From s In Regieauftrag.PositionenTable Where s.LaufendeNummer > Me(0).LaufendeNummer).OrderBy(Function(s) s.LaufendeNummer).ToList
                        If rowsEj.Count > 0 Then
                            ejItem.LaufendeNummer = rowsEj.Last.LaufendeNummer + 1
                        Else
                            ejItem.LaufendeNummer = 1
                        End If
                    End If
                    If Me.AnzeigeFürTermin IsNot Nothing Then
                        ejItem.TerminLfdNr = Me.AnzeigeFürTermin.LfdNr
                    End If

                    ejItem.KopfNummer = Regieauftrag.AuftragNr

                    If ejItem.Kennziffer = "" Then ejItem.Kennziffer = "AP"

                    ' A quantity or piece count of 0 is raised to 1.
                    If ejItem.PaketMenge = 0 Then
                        ejItem.PaketMenge = 1
                    End If
                    If ejItem.Stueck = 0 Then
                        ejItem.Stueck = 1
                    End If
                    ' Any exception from adding the row is discarded and SaveChanges still runs.
                    Try
                        Regieauftrag.PositionenTable.AddKleinteilElementeRow(ejItem.Row)
                    Catch ex As Exception
                    End Try

                    SaveChanges()

                    'neu in neue Positionsstruktur
                    If Me.AnzeigeFürTermin IsNot Nothing Then
                        ' Walks the main list to the first position whose number is not below the
                        ' new one; the new entity, sharing the same row, is inserted before it, or
                        ' appended when none is found.
                        Dim objPos As clsKleinteilElementeEntity = Regieauftrag.Positionen.First
                        While objPos IsNot Nothing AndAlso objPos.LaufendeNummer < ejItem.LaufendeNummer
                            objPos = objPos.NextPosition
                        End While
                        Dim objNeuPos As clsKleinteilElementeEntity = Regieauftrag.Positionen.CreatePosition(False)
                        objNeuPos.Row = ejItem.Row
                        Dim objNoRenumber = Regieauftrag.Positionen.NoRenumber
                        ' Renumbering on the main list is suspended for this insert and restored
                        ' to its previous value afterward.
                        Regieauftrag.Positionen.NoRenumber = True
                        If objPos Is Nothing Then
                            Regieauftrag.Positionen.Add(objNeuPos)
                        Else
                            Regieauftrag.Positionen.InsertItem(Regieauftrag.Positionen.IndexOf(objPos), objNeuPos)
                        End If
                        Regieauftrag.Positionen.NoRenumber = objNoRenumber
                        'nun neu einlesen
                        ejItem = Regieauftrag.Positionen(ejItem.LfdZaehler)

                        'jetzt die Laufende Nummer all der weiteren Items nachziehen -> 16.05.17
                        'Aber Renummerierung durch NoRenumber aus ....
                        Dim intI As Integer = Regieauftrag.Positionen.IndexOf(ejItem) + 1
                        For i As Integer = intI To Regieauftrag.Positionen.Count - 1
                            objPos = Regieauftrag.Positionen.ElementAt(i)
                            objPos.RefreshVonBisCollections()
                        Next
                    End If
                    'jetzt die Laufende Nummer all der weiteren Items nachziehen
                    For i As Integer = MyBase.IndexOf(ejItem) + 1 To Me.Count - 1
                        Dim objPos = ElementAt(i)
                        objPos.RefreshVonBisCollections()
                    Next
                Else
                    'temp gespeichert
                    ejItem.NotifyAllPropertiesChanged()
                End If
            End If

        ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then
            '1 Item gelöscht
            Dim ejItem = TryCast(e.OldItems(0), clsKleinteilElementeEntity)
            ' LöschItem starts as the removed item and is replaced by its counterpart in the other
            ' list when one is found.
            Dim LöschItem = ejItem
            Dim UebergeordnetesItem As clsKT_ABA_TerminEntity = Nothing

            ' Only rows still live in the table are handled, so a counterpart sharing an
            ' already-deleted row skips this branch when it is removed.
            If ejItem IsNot Nothing AndAlso Not ejItem.TempDelete AndAlso ejItem.Row IsNot Nothing AndAlso ejItem.Row.RowState <> DataRowState.Deleted AndAlso ejItem.Row.RowState <> DataRowState.Detached Then

                If Me.AnzeigeFürTermin IsNot Nothing Then
                    LöschItem = Regieauftrag.Positionen(ejItem.LfdZaehler)
                Else
                    'In dieser Unterposition kann nicht gelöscht werden
                    If LöschItem.TerminLfdNr <> "" Then
                        ' In the main view the counterpart is looked up in the Termin whose LfdNr
                        ' matches; if none matches, UebergeordnetesItem stays Nothing and no
                        ' second list is touched.
                        For Each objTermin In Regieauftrag.Termine
                            If objTermin.LfdNr = LöschItem.TerminLfdNr Then
                                LöschItem = objTermin.PositionenModel.Positionen.Item_LfdZaehler(ejItem.LfdZaehler)
                                UebergeordnetesItem = objTermin
                                Exit For
                            End If
                        Next
                    End If
                End If

                ' The row is marked deleted before SaveChanges so the adapter sends the delete.
                ejItem.Row.Delete()

                SaveChanges()

                If LöschItem IsNot Nothing Then

                    If Me.AnzeigeFürTermin IsNot Nothing Then
                        Regieauftrag.Positionen.Remove(LöschItem)
                        Try
                            ' Signals a Children change on the list's first position; any
                            ' exception from this is discarded.
                            Regieauftrag.Positionen.First.PropertyChanged("Children")
                        Catch ex As Exception
                        End Try
                    Else
                        If UebergeordnetesItem IsNot Nothing AndAlso UebergeordnetesItem.PositionenModel IsNot Nothing Then
                            UebergeordnetesItem.PositionenModel.Positionen.Remove(LöschItem)
                            Try
                                UebergeordnetesItem.PositionenModel.Positionen.First.PropertyChanged("Children")
                            Catch ex As Exception
                            End Try
                        End If

                    End If
                End If
                ' Spreads renumbering over a multi-delete: with NoRenumber on and three tracked
                ' items, the first two removals keep it on (3>1, 2>1), and the third turns it off
                ' (1>1 is false), so renumbering runs only once, at the end.
                If objLastLöschItems IsNot Nothing AndAlso objLastLöschItems.Count > 0 AndAlso objLastLöschItems.Contains(ejItem) Then
                    '2 löschen ?
                    If NoRenumber Then
                        NoRenumber = objLastLöschItems.Count > 1
                    End If
                    objLastLöschItems.Remove(ejItem)
                End If

                If Not NoRenumber Then
                    ' Rewrites numbers as 1, 2, 3… in number order and updates only rows whose
                    ' number differs; rows still marked deleted or detached are skipped but still
                    ' use up a number.
                    Dim intLfdNummer As Integer = 1
                    Using TA As New tblKleinteilElementeTableAdapters.KleinteilElementeTableAdapter
                        For Each row In (From s In Regieauftrag.PositionenTable Select s Order By s.LaufendeNummer).ToList
                            If row.RowState <> DataRowState.Deleted AndAlso row.RowState <> DataRowState.Detached Then
                                If row.LaufendeNummer <> intLfdNummer Then
                                    row.LaufendeNummer = intLfdNummer
                                    TA.Update(row)
                                End If
                            End If
                            intLfdNummer += 1
                        Next
                    End Using
                    SaveChanges()
                End If
            End If
        End If

    End Sub

#Region "IProjektRegiePositionCollection Interface"
    ''' <summary>
    ''' The positions table is written first, then each item's heating-label data, then each side
    ''' table only if its backing field is set, so saving never triggers the lazy loads.
    ''' </summary>
    Public Sub SaveChanges()
        Dim TA As New tblKleinteilElementeTableAdapters.KleinteilElementeTableAdapter
        TA.Update(Regieauftrag.PositionenTable)
        For Each listItem In Me
            listItem.SaveChangesHeatingLabel()
        Next

        If objPosHLDataTable IsNot Nothing Then
            Dim TAHL As New tblKleinteil_Positionen_HLTableAdapters.Kleinteil_Positionen_HLTableAdapter
            TAHL.Update(PosHLDataTable)
        End If
        If objPosDateilinksDataTable IsNot Nothing Then
            Dim TADL As New tblKT_Positionen_DateiLinksTableAdapters.KT_Positionen_DateiLinksTableAdapter
            TADL.Update(PosDateilinksDataTable)
        End If
        If objPosSonstDatenTable IsNot Nothing Then
            Using TASD As New tblKleinteilElemente_SonstDatenTableAdapters.KleinteilElemente_SonstDatenTableAdapter
                TASD.Update(objPosSonstDatenTable)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' alle selectierten Positionen ins Heizungslabel zusammenstellen
    ''' </summary>
    ''' <returns></returns>
    Public Function GewaehltePositionenInHeadinglabelUebertragen() As Integer
        Dim objItem As clsKleinteilElementeEntity
        Dim TAHK As Quatero.Basis.DataSets.tblHeizungslabel_KopfTableAdapters.Heizungslabel_KopfTableAdapter = Nothing
        Dim TADet As New Quatero.Basis.DataSets.tblHeizungslabel_DetailsTableAdapters.Heizungslabel_DetailsTableAdapter
        ' This detail table receives the new detail rows and is written once after the loop.
        Dim objDetailTable = TADet.GetDataByHeizungslabelID_Richtung(-1, "")
        Dim objKopfRow As Quatero.Basis.DataSets.tblHeizungslabel_Kopf.Heizungslabel_KopfRow = Nothing
        Dim intPos As Integer = 0
        For Each objItem In Items
            If objItem.Selected1 Then
                ' The header row is created only for the first selected item, so an order with no
                ' selection writes no header and returns 0.
                If TAHK Is Nothing Then
                    TAHK = New Quatero.Basis.DataSets.tblHeizungslabel_KopfTableAdapters.Heizungslabel_KopfTableAdapter
                    Dim objKopfTable = TAHK.GetDataByHerkunft_VorgangNr("R", "&/§öäü")
                    objKopfTable.AddHeizungslabel_KopfRow(Quatero.Basis.App.Globals.ProgID, "", "R", Regieauftrag.AuftragNr, 0, "", Regieauftrag.Heatinglabel.Anlagenfunktion, Regieauftrag.Heatinglabel.Anlagentyp, Regieauftrag.Heatinglabel.Lastprofil, Regieauftrag.Heatinglabel.Einbausituation, Regieauftrag.Heatinglabel.Solarverwendung, Regieauftrag.Heatinglabel.LieferantVerbundanlage, #12/31/1899#, #12/31/1899#, False)
                    TAHK.Update(objKopfTable)
                    ' The new header is taken as the first row, which presumes that the query
                    ' above returned no rows.
                    objKopfRow = CType(objKopfTable.Rows(0), Quatero.Basis.DataSets.tblHeizungslabel_Kopf.Heizungslabel_KopfRow)
                End If
                ' Selected items that are not heating-label relevant still cause the header to be
                ' created but add no detail; for example, three selected and two relevant give one
                ' header with details at positions 1 and 2.
                If objItem.Heatinglabel.HeizungslabelRelevant Then
                    intPos += 1
                    ' The quantity is the piece count when a free quantity is allowed and 1
                    ' otherwise; the two short texts are joined with a line break.
                    objDetailTable.AddHeizungslabel_DetailsRow(objKopfRow.HeizungslabelID, "S", intPos, objItem.LaufendeNummer, 0, 0, objItem.LaufendeNummer, "", _
                                        objItem.HKZ, objItem.BestellNummer, objItem.PositionsNummer, objItem.MengenEinheit, _
                                        IIf(objItem.Heatinglabel.FreieMengeMoeglich, objItem.Stueck, 1), objItem.Stueck, objItem.Langtext, objItem.Kurz1 & vbCrLf & objItem.Kurz2, "", "", _
                                        objItem.Heatinglabel.Produkttyp, 0, objItem.Heatinglabel.LieferantenID, objItem.Heatinglabel.GTIN, objItem.Heatinglabel.Produktnummer, _
                                        0, "", True, True, False, False, False)
                End If
            End If
        Next
        If objDetailTable IsNot Nothing Then
            TADet.Update(objDetailTable)
            If objKopfRow IsNot Nothing Then
                ' Returns the header's HeizungslabelID, or 0 when no header was created.
                Return objKopfRow.HeizungslabelID
            Else
                Return 0
            End If
        Else
            Return 0
        End If
    End Function
#End Region

#Region "Selected / Table"
    Public ReadOnly Property PosHLDataTable As tblKleinteil_Positionen_HL.Kleinteil_Positionen_HLDataTable
        Get
            If objPosHLDataTable Is Nothing Then
                Using TAHL As New tblKleinteil_Positionen_HLTableAdapters.Kleinteil_Positionen_HLTableAdapter
                    ' Loaded once for the current AuftragNr and kept for the life of the
                    ' collection.
                    objPosHLDataTable = TAHL.GetDataByKopfNummer(AuftragNr)
                End Using
            End If
            Return objPosHLDataTable
        End Get
    End Property

    Public ReadOnly Property PosDateilinksDataTable As tblKT_Positionen_DateiLinks.KT_Positionen_DateiLinksDataTable
        Get
            If objPosDateilinksDataTable Is Nothing Then
                Using TADL As New tblKT_Positionen_DateiLinksTableAdapters.KT_Positionen_DateiLinksTableAdapter
                    objPosDateilinksDataTable = TADL.GetDataByKopfNummer(AuftragNr)
                End Using
            End If
            Return objPosDateilinksDataTable
        End Get
    End Property

    ''' <summary>
    ''' Read-only auto-property; it can only be assigned inside the class.
    ''' </summary>
    Public ReadOnly Property Para35Auswerten As Boolean

    Public Property Parent As IGOBDDatenquelle Implements IGOBDDatenquelle.Parent
        Get
            ' Always returns Nothing, and the setter ignores the value.
            Return Nothing
        End Get
        Set(value As IGOBDDatenquelle)
        End Set
    End Property


    Public Property ParentPositionenModel As Object
        Get
            Return objParentPositionenModel
        End Get
        Set(ByVal value As Object)
            objParentPositionenModel = value
            MyPropertyChanged("ParentPositionenModel")
        End Set
    End Property


    Public Sub Requery()
        Try
            ' If saving throws, the reload is skipped; every exception here is discarded.
            SaveChanges()
            SetAuftragDaten(AuftragNr)
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Formatierung"
    ''' <summary>
    ''' Rows outside VonLfdNr..BisLfdNr are skipped; objTable must be a KleinteilElementeDataTable,
    ''' or the cast below throws.
    ''' </summary>
    Private Sub TableToCol(objTable As DataTable, Optional VonLfdNr As Integer = -1, Optional BisLfdNr As Integer = 999999)
        Dim blnPaketIn As Boolean = False
        Dim objPlaceObject As clsKleinteilElementeEntity, blnToSave As Boolean, blnNeuNummerieren As Boolean = False, _
            blnAllowEdit As Boolean = AllowEdit, objTA As tblKleinteilElementeTableAdapters.KleinteilElementeTableAdapter = Nothing
        ' These flags stay raised for the whole load so the change handler does no numbering; they
        ' are reset at the end.
        blnInitialLadung = True
        NoRenumber = True 'soll keine laufende Nummer vergeben - fest lt. Spez.

        Clear()
        If blnAllowEdit AndAlso objTable.Rows.Count > 0 Then
            ' Numbers are written straight to the database only when the first row in the table's
            ' own order has a number of at least 1; otherwise a mismatch only marks the list for
            ' NeuNummerieren after the loop.
            If objTable.Rows(0)("LaufendeNummer") >= 1 Then
                blnToSave = True
                objTA = New tblKleinteilElementeTableAdapters.KleinteilElementeTableAdapter
            End If
        End If

        'Def objekt,  einbauen für Liste bearbeiten Schaltfläche oben war in Terminplanung Standard2005
        MyBase.Add(New clsKleinteilElementeEntity(Me, Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Kopfposition))

        ' The header entity already occupies index 0, so each row is expected to carry the current
        ' Count; rows numbered 2 and 5 become 1 and 2 when editing is allowed.
        For Each objRow As tblKleinteilElemente.KleinteilElementeRow In (From s In CType(objTable, tblKleinteilElemente.KleinteilElementeDataTable) Select s Order By s.LaufendeNummer).ToList
            If VonLfdNr <= objRow.LaufendeNummer AndAlso objRow.LaufendeNummer <= BisLfdNr Then
                'neu wie in Termin
                objPlaceObject = New clsKleinteilElementeEntity(Me, objRow)
                If objPlaceObject.IsPaketAnfang Then blnPaketIn = True
                ' IsPaketPos is true from a package start through its package end, inclusive.
                objPlaceObject.IsPaketPos = blnPaketIn
                If blnAllowEdit AndAlso objPlaceObject.LaufendeNummer <> Count Then
                    '04.06.2019 2 Kalkulationsschema ?
                    If blnToSave Then
                        objPlaceObject.LaufendeNummer = Count
                        objTA.Update(objRow)
                    Else
                        blnNeuNummerieren = True
                    End If
                End If

                MyBase.Add(objPlaceObject)
                If objPlaceObject.IsPaketEnde Then blnPaketIn = False
            End If
        Next

        If blnNeuNummerieren Then
            NeuNummerieren()
        End If
        ' Structure update, checks and calculation run once, after all rows are in place.
        StrukturdatenAktualisieren()
        PositionenPrüfen()
        PositionenKalkulieren()
        NoRenumber = False
        blnInitialLadung = False
    End Sub

    Public Sub PositionenPrüfen()
        If Me.XRechnungBedingungenPruefen Then
            objOZIndex = GetOZIndex()
        End If
        ' Each position runs its own check after the OZ index has been set.
        For Each objPos In Me
            objPos.PositionPrüfen()
        Next
    End Sub

#End Region

#Region "Save"
#Region "Selected"

#End Region
#End Region


    ''' <summary>
    ''' Bestehende Positionen im bestehende Collection updaten !
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReloadPositionen() As Integer
        'nur für Kopfposition
        If AnzeigeFürTermin Is Nothing Then
            ' Only the main view without a Termin reloads; a Termin view returns 0.
            Using TAMain As New tblKleinteilElementeTableAdapters.KleinteilElementeTableAdapter
                ' Fetched rows go into the existing positions table without clearing it first, and
                ' the adapter's row count is returned.
                TAMain.ClearBeforeFill = False
                Return TAMain.FillByNummer(Regieauftrag.PositionenTable, Regieauftrag.AuftragNr)
            End Using
        Else
            Return 0
        End If
    End Function

End Class
