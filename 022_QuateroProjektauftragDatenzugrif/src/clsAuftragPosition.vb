' Handles an order position that can carry sub-positions or head a package of following top-level
' positions. ConvertUnterpositionen2Paket and ConvertPaket2Unterpositionen move content between
' those two shapes, both working through ParentPositionCollection and its data tables. STLB-Bau
' data, the heating label and the RALDEREL view are each built on first read from tables held by
' that parent collection and then cached in fields. The save methods write the heating-label and
' other-data rows back through table adapters. PositionPrüfen adds heating-label and price-split
' warnings between StartPositionPrüfen and EndPositionPrüfen.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.ProjektAllgemein.Basis
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports System.Windows
Imports System.ComponentModel
Imports Quatero.Basis.DataSets
Imports Quatero.Terminplaner.Allgemein

<Serializable()> _
Partial Public Class clsAuftragPosition
    Inherits clsBaseAuftragPosition
    Implements IReadFromArtikelSuche, IObjectXMLPropertyConnector, IProjektPosition

    Private objUndoCopy As clsAuftragPosition
    ''' <summary>
    ''' Built once by RALDERELDaten and reused afterwards, so a later status change does not switch
    ''' its source.
    ''' </summary>
    Private objRALDERELView As ICollectionView
    ''' <summary>
    ''' Stays Nothing until STLBBau is first read, or after the setter clears it.
    ''' </summary>
    Private objSTLBBau As clsAuftrag_STLBBauEntity
    Private blnBeiMultiUpdate As Boolean

    'jetzt wegen Terminplaner-upload schusswaffengebrauch. später eventuell nochmal verallgemeinern.
    Public objSonstDaten As System.Collections.ObjectModel.ObservableCollection(Of tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenRow)
    Private objTmpSonstDatenTable As tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenDataTable

    Private objRowPosBemerkung As DataRow
    Private objListeBezugPositionen As System.Collections.ObjectModel.ObservableCollection(Of clsAuftragPosition)

    Public Overridable ReadOnly Property UndoCopy As clsBasePosition
        Get
            Return objUndoCopy
        End Get

    End Property

    ''' <summary>
    ''' Status 60 takes the rate from the record GetABRechnung returns for SonstKey, and status 80
    ''' takes it from the GetGutschrift record. Every other status uses the base rate.
    ''' </summary>
    Public Overrides ReadOnly Property MWSTSatzProzent As Double
        Get
            Select Case AuftragStatus
                Case 60
                    Dim objABRechnung = Me.Projektauftrag.GetABRechnung(SonstKey)
                    Return objABRechnung.MWST_Satz
                Case 80
                    Dim objGutschrift = Me.Projektauftrag.GetGutschrift(SonstKey)
                    Return objGutschrift.MWST_Satz
            End Select
            Return MyBase.MWSTSatzProzent
        End Get
    End Property

#Region "Paketbehandlung"
    Public Overrides Function ToString() As String
        Return LfdNummer & " " & Zeilentyp & " " & Kennung & " " & Kurz1
    End Function

    ''' <summary>
    ''' ToString follows the current culture, so under a comma-decimal culture 2.5 comes out as
    ''' "2,5" and is turned into "2.5".
    ''' </summary>
    Private Function FormatNumber(D As Double) As String
        Return Replace(D.ToString, ",", ".")
    End Function

    ''' <summary>
    ''' Each sub-position becomes a new top-level position placed after this one, and this position
    ''' becomes a package head with zeroed prices. Nothing happens when there are no sub-positions.
    ''' </summary>
    Public Sub ConvertUnterpositionen2Paket()
        Dim colNeuePositionen As New Collection
        Dim colAltePositionen As New System.Collections.ObjectModel.Collection(Of clsBaseAuftragPosition)
        Dim objNeuePosition As clsAuftragPosition
        ' Captured so the flag can be set back after the bulk change, which runs with change
        ' checks switched off.
        Dim blnCheckFremdupdates As Boolean = ParentPositionCollection.CheckFremdupdates

        If Not Unterpositionen Is Nothing AndAlso Unterpositionen.Count > 0 Then
            ParentPositionCollection.CheckFremdupdates = False
            Dim arrLfdNummern(Unterpositionen.Count - 1) As String
            Dim intIndex As Integer = 0
            For Each objUnterposition As clsUnterposition In Unterpositionen.Items
                objNeuePosition = CType(ParentPositionCollection.CreatePosition(False), clsAuftragPosition)
                objNeuePosition.CopyToTemp(objUnterposition)
                ' Inside a package the quantity is scaled by this position's quantity. For
                ' example, a sub quantity of 2 under a quantity of 3 becomes 6.
                If IsPaketPos Then objNeuePosition.Menge = objNeuePosition.Menge * Menge
                colNeuePositionen.Add(objNeuePosition)
                colAltePositionen.Add(objUnterposition)
                arrLfdNummern(intIndex) = objUnterposition.LfdNummer
                intIndex += 1
            Next
            CType(Unterpositionen, clsUnterpositionCollection).Delete(colAltePositionen)
            ' The last new position closes the package when nothing follows, when the next
            ' position is outside a package, or when the next position starts its own package.
            ' When the next position continues a package, no end mark is set. The VB Collection is
            ' 1-based, so index Count is the last item.
            If Not (Not NextPosition Is Nothing AndAlso NextPosition.IsPaketPos) OrElse NextPosition.IsPaketAnfang Then colNeuePositionen(colNeuePositionen.Count).IsPaketEnde = True

            Dim objNextPosition As clsAuftragPosition = CType(NextPosition, clsAuftragPosition)
            ' The new positions are handed to CopyPositionen together with the position that
            ' followed this one.
            ParentPositionCollection.CopyPositionen(colNeuePositionen, objNextPosition)
            ' A position that already belongs to a package keeps its role and does not become a
            ' second package start.
            If Not IsPaketPos Then IsPaketAnfang = True
            ' The amounts now sit on the new positions, so the head is cleared before saving.
            EPDirekt = 0
            LohnMinutenEigen = 0
            LohnMinutenFremd = 0
            PreisProLohnMinute = 0
            PreisInfoPreis = 0
            BruttoPreis = 0
            SaveChanges()
            ParentPositionCollection.SaveDataTableToDB()
            ' Restored only after both the position and the collection table have been saved.
            ParentPositionCollection.CheckFremdupdates = blnCheckFremdupdates
        End If
    End Sub

    ''' <summary>
    ''' Reverses the package form. The following positions up to the package end become
    ''' sub-positions of this head, and the originals are deleted. This runs only on a package
    ''' start.
    ''' </summary>
    Public Sub ConvertPaket2Unterpositionen()
        Dim colKopien As New System.Collections.ObjectModel.Collection(Of clsBaseAuftragPosition)
        Dim colAltePositionen As New System.Collections.ObjectModel.Collection(Of clsBaseAuftragPosition)
        Dim objKopie As clsAuftragPosition
        Dim intPos As Integer
        Dim objPosition As clsAuftragPosition
        Dim intZähler As Integer
        Dim objUnterposition As clsUnterposition

        If IsPaketAnfang Then
            ' The loop walks forward from the next position and stops after the first one marked
            ' as package end. Without such a mark it runs to the end of the collection.
            For intPos = ParentPositionCollection.IndexOf(Me) + 1 To ParentPositionCollection.Count - 1
                objPosition = CType(ParentPositionCollection.Items(intPos), clsAuftragPosition)
                objKopie = CType(ParentPositionCollection.CreatePosition(False), clsAuftragPosition)
                objKopie.CopyToTemp(objPosition)
                ' Copies keep their running numbers so the sub-positions show the same numbering.
                objKopie.LfdNummer = objPosition.LfdNummer
                colKopien.Add(objKopie)
                colAltePositionen.Add(objPosition)
                If objPosition.IsPaketEnde Then
                    ' Only the copy loses the end mark, because a sub-position list has no package
                    ' end.
                    objKopie.IsPaketEnde = False
                    Exit For
                End If
            Next
            IsPaketAnfang = False
            intZähler = 0
            ' Suppresses total-calculation screen updates while appending. The flag is cleared
            ' just before the last copy, so with 3 copies it drops before the third one.
            CType(Unterpositionen, clsUnterpositionCollection).NoGesamtKalkScreenUpdate = True
            ' Any own price or labour minutes of the head are kept as a first sub-position copied
            ' from the head itself, so they are not lost when the sub-positions are summed.
            If EP <> 0 OrElse Lohnminuten <> 0 Then
                objUnterposition = CType(Unterpositionen.CreatePosition(True), clsUnterposition)
                objUnterposition.ParentPosUpdateUnterdrücken = True
                objUnterposition.CopyFrom(Me)
                Unterpositionen.Append(objUnterposition)
                objUnterposition.ParentPosUpdateUnterdrücken = False
            End If
            For Each objKopiePosition As clsBaseAuftragPosition In colKopien
                intZähler += 1
                If intZähler = colKopien.Count Then CType(Unterpositionen, clsUnterpositionCollection).NoGesamtKalkScreenUpdate = False
                objUnterposition = CType(Unterpositionen.CreatePosition(True), clsUnterposition)
                objUnterposition.ParentPosUpdateUnterdrücken = True
                objUnterposition.CopyFrom(objKopiePosition)
                Unterpositionen.Append(objUnterposition)
                objUnterposition.ParentPosUpdateUnterdrücken = False
            Next
            ' The originals are deleted only after every copy has been appended.
            ParentPositionCollection.Delete(colAltePositionen)
            ' Recalculates this position from its new sub-positions.
            CType(Unterpositionen, clsUnterpositionCollection).CalcUPos2Position(True, True)
        End If
    End Sub

    Public Overrides Sub PositionPrüfen()
        StartPositionPrüfen()
        MyBase.PositionPrüfen()
        ' A heating-label line checks the order-level selection. Any other line is checked against
        ' its own heating label, and only when a label is possible there.
        If Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Heizungslabel Then
            If Not Me.Projektauftrag.Heatinglabel.AuswahlOK Then Warnungen.Add(New clsPositionFehlerWarnung("Anlagedaten für Heizungslabel nicht komplett", Me))
        ElseIf HeatinglabelMoeglich AndAlso Heatinglabel.DatenNichtKomplett Then
            Warnungen.Add(New clsPositionFehlerWarnung(Heatinglabel.Fehlertext, Me))
        End If
        ' Warns when split unit prices are enabled and the split parts do not add up.
        If EPAUFGL AndAlso DifferenzEPANTEILE <> 0 Then Warnungen.Add(New clsPositionFehlerWarnung("Einzelpreise wurden nicht korrekt aufgegliedert", Me))
        EndePositionPrüfen()
    End Sub

    Public ReadOnly Property RALDERELDaten As ICollectionView
        Get
            If objRALDERELView Is Nothing Then
                Dim objViewSource As New System.Windows.Data.CollectionViewSource
                ' Statuses not listed here leave the source unset.
                Select Case AuftragStatusFürUnterpos
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusAngebot
                        objViewSource.Source = CType(ParentPositionCollection, clsPositionCollection).RALDEREL_Pos_AngebotTable
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                        objViewSource.Source = CType(ParentPositionCollection, clsPositionCollection).RALDEREL_PosTable_Gutschriften
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein
                        objViewSource.Source = CType(ParentPositionCollection, clsPositionCollection).RALDEREL_PosTable_Lieferscheine
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung
                        objViewSource.Source = CType(ParentPositionCollection, clsPositionCollection).RALDEREL_PosTable
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                        objViewSource.Source = CType(ParentPositionCollection, clsPositionCollection).RALDEREL_PosTable_Rechnungen
                End Select
                objRALDERELView = objViewSource.View
                objRALDERELView.Filter = AddressOf RALDERELFilter
            End If
            Return objRALDERELView
        End Get
    End Property

    ''' <summary>
    ''' Looked up lazily only when there is no row or the row is valid. A parent collection that is
    ''' not a clsPositionCollection leaves the value Nothing.
    ''' </summary>
    Public Property STLBBau As clsAuftrag_STLBBauEntity
        Get
            If objSTLBBau Is Nothing AndAlso (objRow Is Nothing OrElse MyBase.ValidRow()) Then
                Dim objCollection = TryCast(ParentPositionCollection, clsPositionCollection)
                If Not objCollection Is Nothing Then
                    Try
                        ' Uses the first STLB-Bau row accepted by IstSTLBBauZeile. If no row
                        ' matches, or the lookup throws, the entity is created without a row.
                        Dim objTmpArray = objCollection.STLBBauDataTable.Where(AddressOf IstSTLBBauZeile).Select(Function(z) z)
                        If objTmpArray.Count > 0 Then
                            objSTLBBau = New clsAuftrag_STLBBauEntity(Me, objTmpArray.First)
                        Else
                            objSTLBBau = New clsAuftrag_STLBBauEntity(Me, Nothing)
                        End If
                    Catch ex As Exception
                        objSTLBBau = New clsAuftrag_STLBBauEntity(Me, Nothing)
                    End Try
                End If
            End If
            Return objSTLBBau
        End Get
        Set(value As clsAuftrag_STLBBauEntity)
            ' Nothing drops the cached entity, so the next read looks the row up again.
            objSTLBBau = value
        End Set
    End Property

    ''' <summary>
    ''' Does nothing when the STLB-Bau entity was never loaded.
    ''' </summary>
    Public Sub SaveChangesSTLBBau()
        If Not objSTLBBau Is Nothing Then objSTLBBau.SaveChanges()
    End Sub

    ''' <summary>
    ''' Relevant when either the position's own label or any sub-position's label is relevant.
    ''' </summary>
    Public Overrides ReadOnly Property InfoIsHeatinglabelRelevant As Boolean
        Get
            If Heatinglabel.HeizungslabelRelevant Then
                Return True
            Else
                For Each objUnterposition As clsUnterposition In Unterpositionen.Items
                    If objUnterposition.Heatinglabel.HeizungslabelRelevant Then Return True
                Next
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Matches the heating-label row by SonstKey and the status used for sub-positions, and takes
    ''' the first match. Without a match or a table, the entity starts without a row. Without a
    ''' parent collection the value stays Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property Heatinglabel As Object
        Get
            If objHeatinglabel Is Nothing AndAlso Not ParentPositionCollection Is Nothing Then
                If Not ParentPositionCollection.PosHLDataTable Is Nothing Then
                    Dim objTmpArray = (From X In ParentPositionCollection.PosHLDataTable
                                      Where X.SonstKey = SonstKey AndAlso X.AuftragStatus = CInt(AuftragStatusFürUnterpos)).Select(Function(z) z)
                    If objTmpArray.Count > 0 Then
                        objHeatinglabel = New clsAuftrag_Positionen_HLEntity(Me, objTmpArray(0))
                    Else
                        objHeatinglabel = New clsAuftrag_Positionen_HLEntity(Me)
                    End If

                Else
                    objHeatinglabel = New clsAuftrag_Positionen_HLEntity(Me)
                End If
            End If
            Return objHeatinglabel
        End Get
    End Property

    'wird von den zypfen aufgerufen
    Public Overrides Sub SaveChangesHeatingLabel(Optional KeineArtikelUpdateFrage As Boolean = False)
        ' Only a label that has already been read can have changes to save.
        If Not objHeatinglabel Is Nothing Then
            Dim objTmpAdapter As New tblAuftrag_Positionen_HLTableAdapters.Auftrag_Positionen_HLTableAdapter
            If objHeatinglabel.Row Is Nothing Then 'neue Zeile
                If objHeatinglabel.DatenGewählt Then 'Wenn keine Datem ausgewählt wurden, dann auch keine Zeile
                    Dim objTmpRow = ParentPositionCollection.PosHLDataTable.NewAuftrag_Positionen_HLRow
                    Dim objTmpHeatinglabel = objHeatinglabel
                    objTmpRow.AuftragNr = AuftragNr
                    objTmpRow.AuftragStatus = CInt(AuftragStatusFürUnterpos)
                    objTmpRow.SonstKey = SonstKey
                    objTmpRow.LfdZaehler = LfdZaehler
                    objTmpRow.HeizungslabelRelevant = objTmpHeatinglabel.HeizungslabelRelevant
                    objTmpRow.Produkttyp = objTmpHeatinglabel.Produkttyp
                    objTmpRow.LieferantenID = objTmpHeatinglabel.LieferantenID
                    objTmpRow.Produktnummer = objTmpHeatinglabel.Produktnummer
                    objTmpRow.GTIN = objTmpHeatinglabel.GTIN
                    ParentPositionCollection.PosHLDataTable.AddAuftrag_Positionen_HLRow(objTmpRow)
                    objTmpHeatinglabel = Nothing 'wegen UndoCopy. Komische Referenzen vermeiden
                    ' The row is linked to the entity before the update, so later saves take the
                    ' existing-row branch.
                    objHeatinglabel.Row = objTmpRow
                    ' The adapter writes every pending change in the shared PosHLDataTable, not
                    ' only this row.
                    objTmpAdapter.Update(ParentPositionCollection.PosHLDataTable)
                    ' Unless the caller opts out, ArtikelHeatinglabelAktualisieren decides whether
                    ' the label data is also written to the article identified by HKZ and
                    ' BestellNummer.
                    If Not KeineArtikelUpdateFrage AndAlso ArtikelHeatinglabelAktualisieren() Then Heatinglabel.UpdateArtikel(HKZ, BestellNummer)
                End If
            Else
                If objHeatinglabel.Row.RowState <> DataRowState.Unchanged Then
                    ' A product type of 0 together with not relevant counts as empty, so the
                    ' stored row is removed instead of updated.
                    If objHeatinglabel.Produkttyp = 0 AndAlso objHeatinglabel.HeizungslabelRelevant = False Then
                        'keine Heizungslabeldaten
                        RemoveHeatinglabelDaten()
                    Else : objTmpAdapter.Update(ParentPositionCollection.PosHLDataTable)
                    End If

                    If Not KeineArtikelUpdateFrage AndAlso ArtikelHeatinglabelAktualisieren() Then Heatinglabel.UpdateArtikel(HKZ, BestellNummer)
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Wird von den von SaveChanges des Tabelladapters aufgerufen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SaveChangesSonstDaten()
        'Sonstdaten stehen noch nicht im Kopframe für die Position
        'Die Liste mit 1 Eintrag
        If Not objSonstDaten Is Nothing AndAlso objSonstDaten.Count > 0 Then
            ' Only a clsPositionCollection holds the PosSonstDatenTable that the adapter writes.
            If TypeOf (ParentPositionCollection) Is clsPositionCollection Then
                For Each aktRow In objSonstDaten
                    ' The first changed row triggers one update of the whole shared table, which
                    ' writes all pending rows at once. The loop then stops, so the table is never
                    ' written twice.
                    If aktRow.RowState <> DataRowState.Unchanged Then
                        Using objAdapter = New tblAuftrag_Positionen_SonstDatenTableAdapters.Auftrag_Positionen_SonstDatenTableAdapter()
                            objAdapter.Update(CType(ParentPositionCollection, clsPositionCollection).PosSonstDatenTable)
                        End Using
                        Exit For
                    End If
                Next

            End If

        End If
    End Sub
#End Region
End Class
