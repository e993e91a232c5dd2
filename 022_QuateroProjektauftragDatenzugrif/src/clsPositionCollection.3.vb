' Loads the positions of a project order from the position table that matches the order's status,
' picking one typed TableAdapter per status and keeping it in Adapter so that later updates go
' through the same adapter. LoadPositionen either returns a new table or appends rows into a table
' the caller passes in, optionally limited to a LfdNummer range. After a full load it checks that
' the numbering runs 1, 2, 3 and so on, writes back any replaced numbers and reloads through
' RenumberDB when the sequence is broken. The SonstDaten and Dateilinks tables are loaded on first
' access and cached in fields. Option Compare Text makes the string comparisons in this file, such
' as VonLfdNummer <> "", case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets
Imports Quatero.Artikel.Daten
Imports Quatero.Basis
Imports Quatero.GOBD.Interfaces
Imports Quatero.Regieauftrag.Datenzugriff

Partial Public Class clsPositionCollection
    Inherits clsBaseAuftragPositionCollection
    Implements IGOBDDatenquelle, IDisposable, IProjektRegiePositionCollection

    ''' <summary>
    ''' Empty Von and Bis mean all positions. If FillTable is given, rows are appended to it, the
    ''' row count comes back through AnzahlFillGelesen, objPosTable stays Nothing, the numbering
    ''' check below is skipped and Nothing is returned.
    ''' </summary>
    Friend Overridable Function LoadPositionen(Optional ByVal VonLfdNummer As String = "",
                                              Optional ByVal BisLfdNummer As String = "",
                                              Optional ByVal Renumber As Boolean = False,
                                              Optional ByVal FillTable As DataTable = Nothing, Optional ByRef AnzahlFillGelesen As Integer = 0) As DataTable
        Dim objPosTable As DataTable = Nothing

        ' Renumbering runs before the read, so the rows read afterwards already carry the new
        ' numbers.
        If Renumber Then RenumberDB()

        ' Each status group reads from its own position table. Me.Adapter is set in every valid
        ' branch because the numbering check below calls Update on it.
        Select Case AuftragStatus
            Case TypAuftragStatus.MinStatus,
                 TypAuftragStatus.StatusAngebot
                Dim objAdapter As New tblAuftrag_Positionen_AngebotTableAdapters.Auftrag_Positionen_AngebotTableAdapter
                Me.Adapter = objAdapter
                ' When several offers are possible, SonstKey is passed as a second key to narrow
                ' the rows to one offer. Otherwise the rows are selected by AuftragNr alone.
                If Me.Projektauftrag.MehrereAngeboteMöglich Then
                    If VonLfdNummer <> "" OrElse BisLfdNummer <> "" Then
                        If FillTable Is Nothing Then
                            ' An empty upper bound is replaced by "zz", so a call with only
                            ' VonLfdNummer = "000005" queries the range from "000005" to "zz".
                            objPosTable = objAdapter.GetDataByAuftragNr_NachtrKZ_LfdNr(Me.AuftragNr, Me.SonstKey, VonLfdNummer, IIf(BisLfdNummer = "", "zz", BisLfdNummer))
                        Else
                            ' With ClearBeforeFill off, the rows already in FillTable are kept and
                            ' the new rows are added after them.
                            objAdapter.ClearBeforeFill = False
                            AnzahlFillGelesen = objAdapter.FillByAuftragNr_NachtrKZ_LfdNr(FillTable, Me.AuftragNr, Me.SonstKey, VonLfdNummer, IIf(BisLfdNummer = "", "zz", BisLfdNummer))
                        End If
                    Else
                        If FillTable Is Nothing Then
                            objPosTable = objAdapter.GetDataByAuftragNr_NACHTRKZ(Me.AuftragNr, Me.SonstKey)
                        Else
                            objAdapter.ClearBeforeFill = False
                            ' The Fill is retried for as long as blnTimerTick is True. If it is
                            ' False, a failed Fill is only printed, the loop ends and
                            ' AnzahlFillGelesen keeps its previous value.
                            Do
                                Try
                                    AnzahlFillGelesen = objAdapter.FillByAuftragNr_NACHTRKZ(FillTable, Me.AuftragNr, Me.SonstKey)
                                    Exit Do
                                Catch ex As Exception
                                    Debug.Print(ex.Message)
                                End Try
                            Loop While Me.blnTimerTick
                        End If
                    End If
                Else
                    If FillTable Is Nothing Then
                        objPosTable = objAdapter.GetDataByAuftragNr(Me.AuftragNr)
                    Else
                        objAdapter.ClearBeforeFill = False
                        AnzahlFillGelesen = objAdapter.FillByAuftragNr(FillTable, Me.AuftragNr)
                    End If
                End If

            ' These three statuses share one position table, which is filtered only by AuftragNr.
            ' SonstKey is not used here.
            Case TypAuftragStatus.StatusMaterialBedarf,
                 TypAuftragStatus.StatusAuftragBestätigung,
                 TypAuftragStatus.StatusSchlußRechnung
                Dim objAdapter As New tblAuftrag_PositionenTableAdapters.Auftrag_PositionenTableAdapter
                Me.Adapter = objAdapter
                If VonLfdNummer <> "" OrElse BisLfdNummer <> "" Then
                    If FillTable Is Nothing Then
                        objPosTable = objAdapter.GetDataByAuftragNr_LfdNr(Me.AuftragNr, VonLfdNummer, IIf(BisLfdNummer = "", "zz", BisLfdNummer))
                    Else
                        objAdapter.ClearBeforeFill = False
                        AnzahlFillGelesen = objAdapter.FillByAuftragNr_LfdNr(FillTable, Me.AuftragNr, VonLfdNummer, IIf(BisLfdNummer = "", "zz", BisLfdNummer))
                    End If
                Else
                    If FillTable Is Nothing Then
                        objPosTable = objAdapter.GetDataByAuftragNr(Me.AuftragNr)
                    Else
                        objAdapter.ClearBeforeFill = False
                        AnzahlFillGelesen = objAdapter.FillBy(FillTable, Me.AuftragNr)
                    End If
                End If

            ' For delivery notes, SonstKey is the second key and selects the rows together with
            ' AuftragNr, both with and without a range.
            Case TypAuftragStatus.StatusLieferschein
                Dim objAdapter As New tblAuftrag_Positionen_LieferscheineTableAdapters.Auftrag_Positionen_LieferscheineTableAdapter
                Me.Adapter = objAdapter
                If VonLfdNummer <> "" OrElse BisLfdNummer <> "" Then
                    If FillTable Is Nothing Then
                        objPosTable = objAdapter.GetDataByAuftragNr_LSNr_LfdNr(Me.AuftragNr, Me.SonstKey, VonLfdNummer, IIf(BisLfdNummer = "", "zz", BisLfdNummer))
                    Else
                        objAdapter.ClearBeforeFill = False
                        AnzahlFillGelesen = objAdapter.FillByAuftragNr_LSNr_LfdNr(FillTable, Me.AuftragNr, Me.SonstKey, VonLfdNummer, IIf(BisLfdNummer = "", "zz", BisLfdNummer))
                    End If
                Else
                    If FillTable Is Nothing Then
                        objPosTable = objAdapter.GetDataBy11(Me.AuftragNr, Me.SonstKey)
                    Else
                        objAdapter.ClearBeforeFill = False
                        AnzahlFillGelesen = objAdapter.FillBy(FillTable, Me.AuftragNr, Me.SonstKey)
                    End If
                End If

            ' Same pattern as the delivery notes, but on the invoice position table.
            Case TypAuftragStatus.StatusAbschlagRechnung
                Dim objAdapter As New tblAuftrag_Positionen_RechnungenTableAdapters.Auftrag_Positionen_RechnungenTableAdapter
                Me.Adapter = objAdapter
                If VonLfdNummer <> "" OrElse BisLfdNummer <> "" Then
                    If FillTable Is Nothing Then
                        objPosTable = objAdapter.GetDataByAuftragNr_RechNr_LfdNr(Me.AuftragNr, Me.SonstKey, VonLfdNummer, IIf(BisLfdNummer = "", "zz", BisLfdNummer))
                    Else
                        objAdapter.ClearBeforeFill = False
                        AnzahlFillGelesen = objAdapter.FillByAuftragNr_RechNr_LfdNr(FillTable, Me.AuftragNr, Me.SonstKey, VonLfdNummer, IIf(BisLfdNummer = "", "zz", BisLfdNummer))
                    End If
                Else
                    If FillTable Is Nothing Then
                        objPosTable = objAdapter.GetDataBy11(Me.AuftragNr, Me.SonstKey)
                    Else
                        objAdapter.ClearBeforeFill = False
                        AnzahlFillGelesen = objAdapter.FillBy(FillTable, Me.AuftragNr, Me.SonstKey)
                    End If
                End If

            ' Same pattern again, on the credit note position table.
            Case TypAuftragStatus.StatusGutschrift
                Dim objAdapter As New tblAuftrag_Positionen_GutschriftenTableAdapters.Auftrag_Positionen_GutschriftenTableAdapter
                Me.Adapter = objAdapter
                If VonLfdNummer <> "" OrElse BisLfdNummer <> "" Then
                    If FillTable Is Nothing Then
                        objPosTable = objAdapter.GetDataByAuftragNr_GSNr_LfdNr(Me.AuftragNr, Me.SonstKey, VonLfdNummer, IIf(BisLfdNummer = "", "zz", BisLfdNummer))
                    Else
                        objAdapter.ClearBeforeFill = False
                        AnzahlFillGelesen = objAdapter.FillByAuftragNr_GSNr_LfdNr(FillTable, Me.AuftragNr, Me.SonstKey, VonLfdNummer, IIf(BisLfdNummer = "", "zz", BisLfdNummer))
                    End If
                Else
                    If FillTable Is Nothing Then
                        objPosTable = objAdapter.GetDataBy11(Me.AuftragNr, Me.SonstKey)
                    Else
                        objAdapter.ClearBeforeFill = False
                        AnzahlFillGelesen = objAdapter.FillBy(FillTable, Me.AuftragNr, Me.SonstKey)
                    End If
                End If

            ' For any other status the method throws before it assigns Adapter or reads any rows.
            Case Else
                Throw New ApplicationException("Ungültiger Auftragstatus für Positionen")
        End Select

        ' The check runs only on a full, unnumbered load that returned a table. The recursive call
        ' below passes Renumber = True, so the check cannot trigger itself again.
        If Not Renumber AndAlso VonLfdNummer = "" AndAlso BisLfdNummer = "" AndAlso Not objPosTable Is Nothing Then
            ' The expected number starts at 1 and grows by one per row, in the order the rows were
            ' returned. For example, rows "1","3" fail at the second row because 3 <> 2. That sets
            ' the renumber flag but writes nothing.
            Dim lngTestLfdNummer As Integer = 1
            Dim blnNeuNummerieFallsNötig As Boolean = False
            Dim blnGeändert As Boolean
            For Each objRow As DataRow In objPosTable.Rows
                ' A non-numeric LfdNummer is replaced by the formatted expected number for its row
                ' position. That change is saved and then also forces a renumbering reload.
                If Not IsNumeric(objRow("LfdNummer")) Then
                    objRow("LfdNummer") = evrovanProjektauftrag.FormatLfdNummer(lngTestLfdNummer)
                    blnGeändert = True
                    blnNeuNummerieFallsNötig = True
                Else
                    If CInt(objRow("LfdNummer")) <> lngTestLfdNummer Then blnNeuNummerieFallsNötig = True
                End If
                lngTestLfdNummer += 1
            Next
            ' Update runs only when a value was replaced, and it goes through the adapter chosen
            ' for the current status above.
            If blnGeändert Then
                If FillTable Is Nothing Then
                    Me.Adapter.Update(objPosTable)
                Else
                    Me.Adapter.Update(FillTable)
                End If
            End If
            If blnNeuNummerieFallsNötig Then
                ' The reload passes Renumber = True, so RenumberDB runs first and the reloaded
                ' table replaces the one that was checked. FillTable is not passed on.
                objPosTable = Me.LoadPositionen(VonLfdNummer, BisLfdNummer, True)
            End If
        End If
        Return objPosTable
    End Function

    ''' <summary>
    ''' Loaded once by AuftragNr, AuftragStatusFürUnterpos and SonstKey, then cached. If the query
    ''' fails, an empty typed table is cached instead, so later reads return that empty table
    ''' without querying again.
    ''' </summary>
    Public ReadOnly Property PosSonstDatenTable() As tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenDataTable
        Get
            If objPosSonstDatenTable Is Nothing Then
                Using objTableAdapter As New tblAuftrag_Positionen_SonstDatenTableAdapters.Auftrag_Positionen_SonstDatenTableAdapter
                    Try
                        objPosSonstDatenTable = objTableAdapter.GetDataByAuftragNr_AuftragStatus_SonstKey(AuftragNr, CInt(AuftragStatusFürUnterpos), SonstKey)
                    Catch ex As Exception
                        objPosSonstDatenTable = New tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenDataTable
                    End Try
                End Using
            End If
            Return objPosSonstDatenTable
        End Get
    End Property

    ''' <summary>
    ''' Refills the cached table in place, so callers holding a reference to it see the new rows. It
    ''' does nothing before the first access, and errors are ignored.
    ''' </summary>
    Public Sub ReloadPosSonstDatenTable()
        If objPosSonstDatenTable IsNot Nothing Then
            Using objTableAdapter As New tblAuftrag_Positionen_SonstDatenTableAdapters.Auftrag_Positionen_SonstDatenTableAdapter
                Try
                    objTableAdapter.FillByAuftragNr_AuftragStatus_SonstKey(objPosSonstDatenTable, AuftragNr, CInt(AuftragStatusFürUnterpos), SonstKey)
                Catch ex As Exception
                End Try
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Loaded on first access through LoadDateilinks and kept in the field afterwards.
    ''' </summary>
    Public ReadOnly Property DateilinksTable() As tblAuftrag_Positionen_Dateilinks.Auftrag_Positionen_DateiLinksDataTable
        Get
            If objDateilinksTable Is Nothing Then objDateilinksTable = CType(Me.LoadDateilinks, tblAuftrag_Positionen_Dateilinks.Auftrag_Positionen_DateiLinksDataTable)
            Return objDateilinksTable
        End Get
    End Property

    ''' <summary>
    ''' Maps the status onto the status stored with the links. Offer statuses read StatusAngebot
    ''' links. Material requirement, order confirmation and final invoice all read the links of
    ''' StatusAuftragBestätigung. Delivery notes, partial invoices and credit notes read by their
    ''' own status plus SonstKey.
    ''' </summary>
    Friend Overridable Function LoadDateilinks() As DataTable
        Dim objAdapter As New tblAuftrag_Positionen_DateilinksTableAdapters.Auftrag_Positionen_DateiLinksTableAdapter
        ' The adapter is kept in AdapterDateilinks so it can be used outside this method.
        Me.AdapterDateilinks = objAdapter
        ' This local variable shadows the field of the same name. Only the DateilinksTable
        ' property stores the result in the field.
        Dim objDateilinksTable As DataTable

        Select Case AuftragStatus
            Case TypAuftragStatus.MinStatus,
                 TypAuftragStatus.StatusAngebot
                objDateilinksTable = objAdapter.GetDataByAuftragNr_Status(Me.AuftragNr, TypAuftragStatus.StatusAngebot)
            Case TypAuftragStatus.StatusMaterialBedarf,
                 TypAuftragStatus.StatusAuftragBestätigung,
                 TypAuftragStatus.StatusSchlußRechnung
                objDateilinksTable = objAdapter.GetDataByAuftragNr_Status(Me.AuftragNr, TypAuftragStatus.StatusAuftragBestätigung)
            Case TypAuftragStatus.StatusLieferschein,
                 TypAuftragStatus.StatusAbschlagRechnung,
                 TypAuftragStatus.StatusGutschrift
                objDateilinksTable = objAdapter.GetDataBy(Me.AuftragNr, Me.AuftragStatus, Me.SonstKey)
            Case Else
                Throw New ApplicationException("Ungültiger Auftragstatus für Dateilinks")
        End Select
        Return objDateilinksTable
    End Function

#Region "IGOBDDatenquelle"

    ''' <summary>
    ''' Exposes renumbering through the GOBD data source interface by delegating to RenumberDB.
    ''' </summary>
    Public Overridable Sub LfdNrNeuNummerieren()
        RenumberDB()
    End Sub

#End Region

#Region "Erweiterungen von clsBaseAuftragPositionCollection"

    ''' <summary>
    ''' The base class adds the position first, so Count already includes it.
    ''' </summary>
    Public Overrides Function Append(ByVal E As clsBaseAuftragPosition, Optional ByVal PaketEndeVerschieben As Boolean = False, Optional ByVal OZNeuBerechnen As Boolean = True) As clsBaseAuftragPosition
        Dim objBasePosition As clsBaseProjektRegiePosition = MyBase.Append(E, PaketEndeVerschieben, OZNeuBerechnen)
        ' A position counts as new if its LfdNummer is empty or it is flagged as a new record.
        ' Positions loaded from the database keep their numbers.
        If CType(E, clsBasePosition).LfdNummer = "" OrElse CType(E, clsBaseAuftragPosition).NeuerDatensatz Then   ' Neue Position
            ' The new position gets the current count as its number. For example, appending to two
            ' existing positions gives Count = 3 and so FormatLfdNummer(3).
            CType(E, clsBasePosition).LfdNummer = evrovanProjektauftrag.FormatLfdNummer(MyBase.Count)
            ' LfdZaehler comes from the project order, not from this collection.
            E.LfdZaehler = E.Projektauftrag.GetNeuenLfdZähler()
            ' The OZ correction is skipped while a data reload is running.
            If Not DatenReloadAktiv Then SetRichtigeOZ(E)
        End If
        Return objBasePosition
    End Function


#End Region

    ''' <summary>
    ''' Reloads the full range "000001" to "999999" through the range overload.
    ''' </summary>
    Public Overrides Sub ReloadData(ImHintergrundKalkulieren As Boolean)
        ReloadData(ImHintergrundKalkulieren, "000001", "999999")
    End Sub
    ''' <summary>
    ''' Adds the current SonstKey and calls the four-argument ReloadData.
    ''' </summary>
    Public Overloads Sub ReloadData(ImHintergrundKalkulieren As Boolean, VonLfdNummer As String, BisLfdNummer As String)
        ReloadData(SonstKey, ImHintergrundKalkulieren, VonLfdNummer, BisLfdNummer)
    End Sub

    ' Ende der partiellen Klasse
End Class
