' Provides the lazily loaded parts of a project order that sit beside its main data: notes, the
' heating label, DEL notations per document status and key, and a filtered view of VAT rates. Each
' getter loads or builds its data the first time it is read, keeps it in a backing field, and then
' returns that cached object. The matching save methods write back only what was loaded this way.
' A change of SonstKey sets a reload flag, rechecks edit permission and raises SonstKeyChanged,
' whose handler makes every position collection re-announce its edit flags.
Imports Quatero.Basis.Datentypen

Partial Public Class clsProjektauftrag
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegieVorgang

#Region " Member "

#End Region

    ''' <summary>
    ''' The value is stored in AuftragDaten.Anzeige_AuftragNr. The getter passes it through
    ''' UtilString.NZ, and the setter raises PropertyChanged by a literal name so bindings refresh.
    ''' </summary>
    Public Property ProjektNummer As String
        Get
            Return UtilString.NZ(AuftragDaten.Anzeige_AuftragNr)
        End Get
        Set(value As String)
            AuftragDaten.Anzeige_AuftragNr = value
            PropertyChanged("ProjektNummer")
        End Set
    End Property

    ''' <summary>
    ''' This auto-property keeps its value only on this object and does not touch AuftragDaten.
    ''' </summary>
    Public Property VorgangArt As Byte Implements ProjektRegieauftrag.Basis.IProjektRegieVorgang.VorgangArt

#Region " Notizen "

    ''' <summary>
    ''' The table is loaded once by the current AuftragNr and then cached, so a later change of
    ''' AuftragNr does not reload it. Edits collect in this table until SaveChangesBemerkungen is
    ''' called.
    ''' </summary>
    Public ReadOnly Property TableBemerkungen() As tblAuftrag_Bemerkung.Auftrag_BemerkungDataTable
        Get
            If objDTBemerkungen Is Nothing Then
                Using obig As New tblAuftrag_BemerkungTableAdapters.Auftrag_BemerkungTableAdapter
                    objDTBemerkungen = obig.GetDataByAuftragNr(Me.AuftragNr)
                End Using
            End If
            Return objDTBemerkungen
        End Get
    End Property

    ''' <summary>
    ''' If the notes were never read, there is nothing to save and the call does nothing. Otherwise
    ''' Update writes the added, changed and deleted rows of the cached table.
    ''' </summary>
    Public Sub SaveChangesBemerkungen()
        If objDTBemerkungen IsNot Nothing Then
            Using obit As New tblAuftrag_BemerkungTableAdapters.Auftrag_BemerkungTableAdapter
                obit.Update(objDTBemerkungen)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' The note goes into a new temp file named with the prefix "Notiz" and the extension ".tmp",
    ''' and the path is returned. When SafeRTFFormat is True, Notiz is written unchanged; when it is
    ''' False, the text is converted with UtilString.RTF2ASCII first.
    ''' </summary>
    Public Shared Function SaveBemerkungToTempFile(Bem As tblAuftrag_Bemerkung.Auftrag_BemerkungRow,
                                                   SafeRTFFormat As Boolean) As String
        Dim strTempFileName As String = Quatero.Basis.App.ProgPfad.CreateWebServiceTempFilename("Notiz", ".tmp")
        If SafeRTFFormat Then
            IO.File.WriteAllText(strTempFileName, Bem.Notiz)
        Else
            IO.File.WriteAllText(strTempFileName, UtilString.RTF2ASCII(Bem.Notiz))
        End If
        Return strTempFileName
    End Function

#End Region

#Region " Heatinglabel "

    ''' <summary>
    ''' The Heatinglabel getter fills this table. SaveChangesHeatinglabel adds new rows to it, so
    ''' the getter must have run before an insert.
    ''' </summary>
    Public Property HeatinglabelDataTable As Projektauftrag.Datenzugriff.tblAuftrag_Heatinglabel.Auftrag_HeatinglabelDataTable

    Public Property Heatinglabel() As clsAuftrag_HeatinglabelEntity

        Get
            ' Only the first loaded row is used. With no row, the entity is created without one,
            ' and Row stays Nothing until the first save.
            If objHeatinglabel Is Nothing Then
                Dim obig As New tblAuftrag_HeatinglabelTableAdapters.Auftrag_HeatinglabelTableAdapter
                HeatinglabelDataTable = obig.GetDataByAuftragNr(Me.AuftragNr)
                If HeatinglabelDataTable.Rows.Count > 0 Then
                    objHeatinglabel = New clsAuftrag_HeatinglabelEntity(Me, HeatinglabelDataTable.Rows(0))
                Else
                    objHeatinglabel = New clsAuftrag_HeatinglabelEntity(Me)
                End If
            End If
            Return objHeatinglabel
        End Get
        Set(value As clsAuftrag_HeatinglabelEntity)
            ' The setter replaces only the entity, not HeatinglabelDataTable.
            objHeatinglabel = value
        End Set
    End Property

    ''' <summary>
    ''' There are three cases. If data is chosen and there is no row, a row is added and inserted.
    ''' If data is chosen and a row exists, the row is written only when its RowState shows a
    ''' change. If data is not chosen and a row exists, the row is deleted. Nothing is done for an
    ''' entity that was never loaded or set.
    ''' </summary>
    Public Sub SaveChangesHeatinglabel()
        If objHeatinglabel IsNot Nothing Then
            Dim daHeatinglabel As New tblAuftrag_HeatinglabelTableAdapters.Auftrag_HeatinglabelTableAdapter
            If objHeatinglabel.DatenGewählt Then
                If objHeatinglabel.Row Is Nothing Then
                    objHeatinglabel.Row =
                    HeatinglabelDataTable.AddAuftrag_HeatinglabelRow(objHeatinglabel.AuftragNr,
                                                                     objHeatinglabel.Anlagenfunktion,
                                                                     objHeatinglabel.Anlagentyp,
                                                                     objHeatinglabel.Lastprofil,
                                                                     objHeatinglabel.Einbausituation,
                                                                     objHeatinglabel.Solarverwendung,
                                                                     objHeatinglabel.LieferantVerbundanlage)
                    ' Updating the table inserts the new row. Because Row now points to it, later
                    ' saves take the update branch instead of adding again.
                    daHeatinglabel.Update(HeatinglabelDataTable)
                Else
                    If objHeatinglabel.Row.RowState <> DataRowState.Unchanged Then daHeatinglabel.Update(objHeatinglabel.Row)
                End If
            Else
                If objHeatinglabel.Row IsNot Nothing Then
                    objHeatinglabel.Row.Delete()
                    daHeatinglabel.Update(objHeatinglabel.Row)
                    ' Row is cleared after the delete so the next save with no data chosen does
                    ' not try to delete again.
                    objHeatinglabel.Row = Nothing
                End If
            End If
        End If
    End Sub

#End Region

#Region " Rohstoffkalkulation "

    ''' <summary>
    ''' The value lives in AuftragDaten, and the change is reported with NameOf so a renamed
    ''' property stays correct.
    ''' </summary>
    Public Property RohstoffeKalkulieren As Boolean Implements ProjektRegieauftrag.Basis.IProjektRegieVorgang.RohstoffeKalkulieren
        Get
            Return AuftragDaten.RohstoffeKalkulieren
        End Get
        Set(value As Boolean)
            AuftragDaten.RohstoffeKalkulieren = value
            Me.PropertyChanged(NameOf(RohstoffeKalkulieren))
        End Set
    End Property


#End Region

#Region " DEL- Notierung "

    Public Function GetDELNotierungen(AuftragStatus As Integer,
                                             SonstKey As String) As clsAuftrag_DEL_NotierungenZuStatusCollection
        ' Reading DELNotierungen builds the list on first use. The search needs both the status
        ' and the SonstKey to match.
        Dim coll = DELNotierungen.Where(Function(p) p.AuftragStatus = AuftragStatus AndAlso
                                                    p.SonstKey = SonstKey).Select(Function(s) s)
        ' If nothing matches, a new collection is created and appended. A second call with the
        ' same arguments then finds and returns that same instance.
        If coll.Count > 0 Then Return coll.First
        Dim objnotn As New clsAuftrag_DEL_NotierungenZuStatusCollection(Me, CType(AuftragStatus, evrovanProjektauftrag.TypAuftragStatus), SonstKey)
        objDELNotierungen.Add(objnotn)

        Return objnotn
    End Function

    Public ReadOnly Property DELNotierungen() As _
                                                 ObjectModel.ObservableCollection(Of
                                                     clsAuftrag_DEL_NotierungenZuStatusCollection)
        Get
            ' The list is built once, in this order: one entry per offer row keyed by NACHTRKZ,
            ' one order confirmation with an empty key, then one entry per installment invoice,
            ' delivery note and credit note. For example, 2 offers and 1 invoice with no delivery
            ' or credit notes give 4 entries. Rows added to those tables later appear only through
            ' GetDELNotierungen.
            If objDELNotierungen Is Nothing Then
                objDELNotierungen = New ObjectModel.ObservableCollection(Of clsAuftrag_DEL_NotierungenZuStatusCollection)
                For Each objrow As tblAuftrag_Angebote.Auftrag_AngeboteRow In DTAngebote.Rows
                    Dim objnotn As New clsAuftrag_DEL_NotierungenZuStatusCollection(Me, evrovanProjektauftrag.TypAuftragStatus.StatusAngebot,
                                                                                    objrow.NACHTRKZ)
                    objDELNotierungen.Add(objnotn)
                Next

                Dim objnotn2 As New clsAuftrag_DEL_NotierungenZuStatusCollection(Me, evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung,
                                                                                 "")
                objDELNotierungen.Add(objnotn2)

                For Each objrow As tblAuftrag_Rechnungen.Auftrag_RechnungenRow In DTABRechnungen.Rows
                    Dim objnotn As New clsAuftrag_DEL_NotierungenZuStatusCollection(Me, evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung,
                                                                                    objrow.RechnungNr)
                    objDELNotierungen.Add(objnotn)
                Next

                For Each objrow As tblAuftrag_Lieferschein.Auftrag_LieferscheinRow In DTLieferscheine.Rows
                    Dim objnotn As New clsAuftrag_DEL_NotierungenZuStatusCollection(Me, evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein,
                                                                                    objrow.LieferscheinNr)
                    objDELNotierungen.Add(objnotn)
                Next

                For Each objrow As tblAuftrag_Gutschriften.Auftrag_GutschriftenRow In DTGutschriften.Rows
                    Dim objnotn As New clsAuftrag_DEL_NotierungenZuStatusCollection(Me, evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift,
                                                                                    objrow.GutschriftNr)
                    objDELNotierungen.Add(objnotn)
                Next
            End If
            Return objDELNotierungen
        End Get
    End Property

    Public Overridable ReadOnly Property DELNotierungenVorgaben() As _
                                           ProjektRegieauftrag.Basis.clsVorgabeDELNotierungenCollection
        Get
            ' The collection is created empty on first read. Subclasses may override the property.
            If objDELNotierungenVorgaben Is Nothing Then
                objDELNotierungenVorgaben = New ProjektRegieauftrag.Basis.clsVorgabeDELNotierungenCollection
            End If
            Return objDELNotierungenVorgaben
        End Get
    End Property

#End Region

#Region " Events definieren "

    Private Sub HandleSonstKeyChanged(AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, AlterSonstKey As String, NeuerSonstKey As String) _
        Handles Me.SonstKeyChanged
        ' Each position collection re-raises its edit-permission properties so bound controls read
        ' them again after the key change. Nothing happens if PositionenZuStatusCollection is
        ' Nothing.
        If PositionenZuStatusCollection IsNot Nothing Then
            For Each objColl As clsPositionCollection In PositionenZuStatusCollection
                objColl.MyPropertyChanged("PositionenReadOnly")
                objColl.MyPropertyChanged("AllowEdit")
                objColl.MyPropertyChanged("AllowPosAppend")
                objColl.MyPropertyChanged("AllowPosDelete")
                objColl.MyPropertyChanged("AllowPosInsert")
            Next
        End If
    End Sub

    Public Overridable Sub RaiseEvent_SonstKeyChanged(AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, AlterSonstKey As String, NeuerSonstKey As String)
        Try
            ' The flag and the permission refresh come before the event, so handlers, including
            ' HandleSonstKeyChanged, see the updated permission state. An exception in any step
            ' ends the call without reaching the caller.
            blnProjektAuswahllisteReload = True
            RefreshCheckBearbeitenErlaubt()
            RaiseEvent SonstKeyChanged(AuftragStatus, AlterSonstKey, NeuerSonstKey)
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Variablen"

#End Region

    Public ReadOnly Property MWSTSaetzeUngleich0 As System.ComponentModel.ICollectionView
        Get
            ' GetDefaultView returns the shared default view of MWSTSaetze, so this filter also
            ' applies to other bindings that use that default view. The filter hides rates of 0
            ' percent and expects every item to be a clsProjektMWSTSatz.
            If objAnzeigeView Is Nothing Then
                objAnzeigeView = System.Windows.Data.CollectionViewSource.GetDefaultView(MWSTSaetze)
                objAnzeigeView.Filter = Function(objItem) CType(objItem, clsProjektMWSTSatz).MWSTSatzProzent <> 0
            End If
            Return objAnzeigeView
        End Get
    End Property
End Class
