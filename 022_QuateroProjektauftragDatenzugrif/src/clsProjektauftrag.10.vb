' Loads an order's detail records by AuftragNr and exposes them as cached tables and lazily built
' model lists: offers, down-payment invoices, delivery notes, credit notes, linked
' time-and-material jobs, print dates and miscellaneous key/value data. Each DT property fills its
' backing field from a table adapter on first access and returns that same table afterwards. Each
' Liste property wraps those rows once in models made by Create… factory methods. The Remove
' methods take entries out of the in-memory lists and raise DetailVorgangGelöscht only when one
' was found. SaveChangesSonstDaten folds the ZUGFeRD attachment list into one miscellaneous-data
' row before writing that table. Option Compare Text makes every = and <> string comparison here
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WinApi
Imports System.Drawing.Printing
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.evrovanProjektauftrag

Partial Public Class clsProjektauftrag
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements IProjektRegieVorgang
    Implements quatero.Druckengine.Interfaces.IZUGFeRDErzeugung
    Implements IDisposable
    Implements IZUGFeRD_DateianhangVerarbeitung

    ''' <summary>
    ''' Looks up an offer in two passes, first by addendum key and only then by offer number. An
    ''' offer whose NACHTRKZ equals the argument therefore wins over another offer whose AngebotNr
    ''' has the same text. Returns Nothing when neither pass matches.
    ''' </summary>
    Public Function GetAngebot(ByVal NACHTRKZ As String) As clsAngebotModel
        ' vorher noch nach vollständiger NachtragsKZ probieren
        For Each Angebot As clsAngebotModel In ListeAngebote
            If Angebot.Row.NACHTRKZ = NACHTRKZ Then
                Return Angebot
            End If
        Next

        For Each Angebot As clsAngebotModel In ListeAngebote
            If Angebot.Row.AngebotNr = NACHTRKZ Then
                Return Angebot
            End If
        Next
        Return Nothing
    End Function

    Public Sub AngebotLöschen(ByVal NACHTRKZ As String)
        Dim DTAngebote As New quatero.Projektauftrag.Datenzugriff.tblAuftrag_AngeboteTableAdapters.Auftrag_AngeboteTableAdapter
        Dim i As Integer
        For Each Angebot As clsAngebotModel In ListeAngebote
            ' Only the first match is deleted. Leaving the loop right after Remove stops the
            ' enumeration from continuing over the changed collection.
            If Angebot.Row.NACHTRKZ = NACHTRKZ Then
                Angebot.Delete()
                ListeAngebote.Remove(Angebot)
                Exit For
            End If
        Next
        ' Positions are removed once with each value of the final flag. This runs even when no
        ' offer had the key.
        RemovePositionenZuStatus(TypAuftragStatus.StatusAngebot, NACHTRKZ, Nothing, False)
        RemovePositionenZuStatus(TypAuftragStatus.StatusAngebot, NACHTRKZ, Nothing, True)
        i = 0
        For Each abschlagsModel As clsAngebotModel In ListeAngebote
            ' An addendum that pointed at the deleted offer now points at itself. For example,
            ' offer "N3" with NachtragZuNACHTRKZ "N1" gets "N3" when N1 is deleted.
            If abschlagsModel.NachtragZuNACHTRKZ = NACHTRKZ Then
                abschlagsModel.NachtragZuNACHTRKZ = abschlagsModel.NACHTRKZ
            End If
            ' Renumbers by current list position and closes the gap. Three remaining offers get
            ' LfdNr 0, 1 and 2.
            abschlagsModel.LfdNr = i
            i += 1
        Next
        ' Writes the cached offers table objDTAngebote in one batch after the renumbering. Inside
        ' this method the local adapter hides the DTAngebote property name.
        DTAngebote.Update(objDTAngebote)


        ' Raised after the save, even if no offer had the key.
        RaiseEvent DetailVorgangGelöscht(TypAuftragStatus.StatusAngebot, NACHTRKZ)
    End Sub
#Region "Hole Auftrag_SonstDaten zu entsprechendem Status"
    ''' <summary>
    ''' Scans the cached table in row order and returns the first row matching status, key and kind,
    ''' or Nothing. The key comparison is case-insensitive. Calling it loads the table on first use.
    ''' </summary>
    Public Function GetSonstDatenRow(ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, Optional SonstKey As String = "", Optional WertID As evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten = 0) As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow
        For i As Integer = 0 To DTAuftragSonstDaten.Count - 1
            Dim S As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow = CType(DTAuftragSonstDaten.Rows.Item(i), tblAuftrag_SonstDaten.Auftrag_SonstDatenRow)
            If S.Status = AuftragStatus AndAlso S.SonstKey = SonstKey AndAlso S.WertID = WertID Then Return S
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Counterpart of GetSonstDatenRow: sets the value of the row with this status, key and kind,
    ''' adding the row when there is none, and returns it. SaveChangesSonstDaten writes it.
    ''' </summary>
    Public Function SetSonstDaten(ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, Optional SonstKey As String = "", Optional WertID As evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten = 0, Optional Wert As String = "") As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow
        Dim objRow As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow = GetSonstDatenRow(AuftragStatus, SonstKey, WertID)
        ' On a miss, the new row is added to the cached table with the status narrowed to Short.
        ' The Wert assignment below is needed only for an existing row.
        If objRow Is Nothing Then Return DTAuftragSonstDaten.AddAuftrag_SonstDatenRow(AuftragNr, CShort(AuftragStatus), SonstKey, WertID, Wert)
        objRow.Wert = Wert
        Return objRow
    End Function
#End Region

#Region "Private Rechnungen"
	''' <summary>
	''' Built once from DTABRechnungen, one model per row. Rows added to the table later are not
	''' picked up while objABRechnungen is set. The property is typed Object, so Add and Remove are
	''' resolved at run time.
	''' </summary>
	Public ReadOnly Property ListeABRechnungen As Object
		Get
            If objABRechnungen Is Nothing Then
                objABRechnungen = CreateABRechnungCollection()
                For Each Rg In DTABRechnungen.Rows
                    objABRechnungen.Add(CreateABRechnungModel(DirectCast(Rg, quatero.Projektauftrag.Datenzugriff.tblAuftrag_Rechnungen.Auftrag_RechnungenRow)))
                Next
            End If
            Return objABRechnungen

		End Get
	End Property
    ''' <summary>
    ''' Counts only models with LfdNr above zero, so LfdNr values 0, 1 and 2 give 2. Reading it
    ''' forces the list to load.
    ''' </summary>
    Public ReadOnly Property AnzahlABRechnungen As Integer
        Get
            Dim i As Integer = 0
            For Each RgModel As clsABRechnungModel In ListeABRechnungen
                If RgModel.LfdNr > 0 Then i += 1
            Next
            Return i
        End Get
    End Property
    ''' <summary>
    ''' Takes only the first model with this number out of the in-memory list and issues no adapter
    ''' update. The event fires only when a model was found.
    ''' </summary>
    Public Overridable Sub RemoveABRechnung(ByVal RechnungNr As String)
        Dim fnd As Boolean
        For Each RgModel As clsABRechnungModel In ListeABRechnungen
            If RgModel.RechnungNr = RechnungNr Then
                ListeABRechnungen.Remove(RgModel)
                fnd = True
                Exit For
            End If
        Next
        If fnd Then RaiseEvent DetailVorgangGelöscht(TypAuftragStatus.StatusAbschlagRechnung, RechnungNr)
    End Sub

    ''' <summary>
    ''' Does nothing in this class. Derived classes can override it to act after a down-payment
    ''' invoice is created.
    ''' </summary>
    Public Overridable Sub AfterAbschlagsrechnungAnlegen(ByVal RechnungNr As String)
    End Sub

#End Region
#Region "Lieferscheine"
    Public ReadOnly Property DTLieferscheine As tblAuftrag_Lieferschein.Auftrag_LieferscheinDataTable
        Get
            ' Queried once per instance with the current AuftragNr. If AuftragNr changes later,
            ' the old table is still returned.
            If objDTLieferscheine Is Nothing Then
                Dim DTAuftrag_Lieferscheinadapter As New quatero.Projektauftrag.Datenzugriff.tblAuftrag_LieferscheinTableAdapters.Auftrag_LieferscheinTableAdapter
                objDTLieferscheine = DTAuftrag_Lieferscheinadapter.GetDataBy1(AuftragNr)
            End If
            Return objDTLieferscheine
        End Get
    End Property

	Public ReadOnly Property ListeLieferscheine As Object
		Get
            ' Same once-only build as ListeABRechnungen, over the delivery-note rows.
            If objLieferscheine Is Nothing Then
                objLieferscheine = CreateLieferscheinCollection()
                For Each Ls In DTLieferscheine.Rows
                    objLieferscheine.Add(CreateLieferscheinModel(DirectCast(Ls, quatero.Projektauftrag.Datenzugriff.tblAuftrag_Lieferschein.Auftrag_LieferscheinRow)))
                Next
            End If
            Return objLieferscheine

		End Get
    End Property

    ''' <summary>
    ''' Removes from the in-memory list only. The event fires only on a match.
    ''' </summary>
    Public Overridable Sub RemoveLieferschein(ByVal LieferscheinNr As String)
        Dim fnd As Boolean
        For Each LSModel As clsLieferscheinModel In ListeLieferscheine
            If LSModel.LieferscheinNr = LieferscheinNr Then
                ListeLieferscheine.Remove(LSModel)
                fnd = True
                Exit For
            End If
        Next
        If fnd Then RaiseEvent DetailVorgangGelöscht(TypAuftragStatus.StatusLieferschein, LieferscheinNr)
    End Sub
#End Region
#Region "Gutschriften"
    Public ReadOnly Property DTGutschriften As tblAuftrag_Gutschriften.Auftrag_GutschriftenDataTable
        Get
            ' Cached after the first query, like the other DT properties.
            If objDTGutschriften Is Nothing Then
                Dim DTAuftrag_Gutschriftenadapter As New quatero.Projektauftrag.Datenzugriff.tblAuftrag_GutschriftenTableAdapters.Auftrag_GutschriftenTableAdapter
                objDTGutschriften = DTAuftrag_Gutschriftenadapter.GetDataBy1(AuftragNr)
            End If
            Return objDTGutschriften
        End Get
    End Property

	Public ReadOnly Property ListeGutschriften As Object
		Get
            If objGutschriften Is Nothing Then
                objGutschriften = CreateGutschriftCollection()
                For Each GS In DTGutschriften.Rows
                    objGutschriften.Add(CreateGutschriftModel(DirectCast(GS, quatero.Projektauftrag.Datenzugriff.tblAuftrag_Gutschriften.Auftrag_GutschriftenRow)))
                Next
            End If
            Return objGutschriften
        End Get
    End Property


    ''' <summary>
    ''' Deletes the credit note's Adresse1 and Adresse4 before taking it out of the list. Nothing
    ''' happens and no event fires when the number is absent.
    ''' </summary>
    Public Overridable Sub RemoveGutschrift(ByVal GutschriftNr As String)
        Dim fnd As Boolean
        For Each GSModel As clsGutschriftModel In ListeGutschriften
            If GSModel.GutschriftNr = GutschriftNr Then
                GSModel.Adresse1.Delete()
                GSModel.Adresse4.Delete()
                ListeGutschriften.Remove(GSModel)
                fnd = True
                Exit For
            End If
        Next
        If fnd Then RaiseEvent DetailVorgangGelöscht(TypAuftragStatus.StatusGutschrift, GutschriftNr)
    End Sub
#End Region

#Region "Hole Regievorgänge zu diesem Projektauftrag"
    Public Overridable ReadOnly Property ListeRegievorgaenge As ObservableCollection(Of Regieauftrag.Datenzugriff.clsRegieauftrag)
        Get
            ' Built once. Each header row whose project number equals AuftragNr becomes one
            ' clsRegieauftrag, built from the row's Nummer. The adapter reference is dropped right
            ' after the query.
            If objListeRegievorgaenge Is Nothing Then
                objListeRegievorgaenge = New ObservableCollection(Of Regieauftrag.Datenzugriff.clsRegieauftrag)
                Dim DTRegie As New quatero.Regieauftrag.Datenzugriff.tblKleinteilKopfTableAdapters.KleinteilKopfTableAdapter
                Dim DT As Regieauftrag.Datenzugriff.tblKleinteilKopf.KleinteilKopfDataTable = DTRegie.GetDataByProjektNummer(Me.AuftragNr)
                DTRegie = Nothing
                For Each R As Regieauftrag.Datenzugriff.tblKleinteilKopf.KleinteilKopfRow In DT.Rows
                    Dim RegieModel As New Regieauftrag.Datenzugriff.clsRegieauftrag(R.Nummer, False)
                    objListeRegievorgaenge.Add(RegieModel)
                Next
            End If
            Return objListeRegievorgaenge
        End Get
    End Property
    ''' <summary>
    ''' Compares KopfNummer with each job's own AuftragNr, not with this order's. Returns the first
    ''' match or Nothing, and loads the list if needed.
    ''' </summary>
    Public Function GetRegievorgang(ByVal KopfNummer As String) As Regieauftrag.Datenzugriff.clsRegieauftrag
        For Each RegieModelVobis As Regieauftrag.Datenzugriff.clsRegieauftrag In ListeRegievorgaenge
            If RegieModelVobis.AuftragNr = KopfNummer Then Return RegieModelVobis
        Next
        Return Nothing
    End Function
#End Region
#Region "Sonstige Auftrags-Daten"
    Public ReadOnly Property DTAuftragSonstDaten As tblAuftrag_SonstDaten.Auftrag_SonstDatenDataTable
        Get
            If objDTAuftragSonstDaten Is Nothing Then
                Using DTAuftragSonstDatenAdapter As New quatero.Projektauftrag.Datenzugriff.tblAuftrag_SonstDatenTableAdapters.Auftrag_SonstDatenTableAdapter
                    ' The Using block disposes the adapter after its single query, while the
                    ' filled table stays cached.
                    objDTAuftragSonstDaten = DTAuftragSonstDatenAdapter.GetDataByAuftragNr(Me.AuftragNr)
                End Using
            End If
            Return objDTAuftragSonstDaten
        End Get
    End Property
    Public Sub SaveChangesSonstDaten()
        ' Does nothing unless the table is loaded or at least one attachment exists.
        If objDTAuftragSonstDaten IsNot Nothing OrElse
            (objZUGFeRD_DateianhangCollection IsNot Nothing AndAlso objZUGFeRD_DateianhangCollection.Count > 0) Then
            ' 2.56.1039

            ' Gespeicherte ZUGFeRD_Daten:
            Dim strGespeicherteDaten As String = ""
            ' Builds one string with each attachment terminated by vbLf. Attachments "A" and "B"
            ' give "A" & vbLf & "B" & vbLf.
            For Each Datei As Quatero.ProjektRegieauftrag.Basis.clsZUGFeRD_Dateianhang In ZUGFeRD_Dokumente
                strGespeicherteDaten &= Datei.ToString() & vbLf
            Next

            ' Wurde das Rowobjekt schon initialisiert?
            If objRowZUGFeRD_Dokumente IsNot Nothing Then
                ' Assigns only when the stored value is null or differs, so an unchanged row keeps
                ' its state and is not rewritten.
                If objRowZUGFeRD_Dokumente.IsWertNull OrElse
                    objRowZUGFeRD_Dokumente.Wert <> strGespeicherteDaten Then
                    objRowZUGFeRD_Dokumente.Wert = strGespeicherteDaten
                End If
            Else
                ' Creates the row only when there is at least one attachment, with status 0 and an
                ' empty key. SetSonstDaten loads the table here if it was not loaded yet.
                If strGespeicherteDaten <> "" Then
                    objRowZUGFeRD_Dokumente = SetSonstDaten(0, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.WeitereZUGFeRD_Dateien, strGespeicherteDaten)
                End If
            End If
            Using objDTAuftragSonstDatenAdapter As New quatero.Projektauftrag.Datenzugriff.tblAuftrag_SonstDatenTableAdapters.Auftrag_SonstDatenTableAdapter()
                Try
                    ' 2.56.1040: Exception - s.u.
                    objDTAuftragSonstDatenAdapter.Update(objDTAuftragSonstDaten)
                Catch ex As Exception
                    ' On any failure the cached table is replaced by a fresh read. Pending edits
                    ' are dropped and the exception is not passed on to the caller.
                    objDTAuftragSonstDaten = objDTAuftragSonstDatenAdapter.GetDataByAuftragNr(AuftragNr)
                    ' 2.56.1040: Die zweimal zugleich geöffneten Projektaufträge desselben angemeldeten Users
                    ' haben nur den ersten Datensatz gecached. Erst wenn der erste Datensatz gelöscht ist, wird der zweite gefunden.
                End Try
            End Using
        End If
    End Sub
    Public Sub SonstDaten_SonstKeyAnpassen(_AuftragStatus As TypAuftragStatus, _SonstKeyAlt As String, _SonstKeyNeu As String)
    End Sub

#End Region

#Region "Nachtragspositionen"
    Public ReadOnly Property NachtragPositionenLinks As tblAuftrag_Positionen_Angebot_NT.Auftrag_Positionen_Angebot_NTDataTable
        Get
            ' Offer-to-addendum position links, loaded once by AuftragNr.
            If objNachtragPositionenLinks Is Nothing Then
                Dim AN_NT_Positions As New quatero.Projektauftrag.Datenzugriff.tblAuftrag_Positionen_Angebot_NTTableAdapters.Auftrag_Positionen_Angebot_NTTableAdapter
                objNachtragPositionenLinks = AN_NT_Positions.GetDataByAuftragNr(AuftragNr)
            End If
            Return objNachtragPositionenLinks
        End Get


    End Property

    Public ReadOnly Property ListeAngebote As Object
        Get
            If objAngebote Is Nothing Then
                objAngebote = CreateAngeboteCollection()
                ' Runs only when the order has no offer rows yet but already has offer positions.
                ' Those positions are then attached to a new default offer.
                If DTAngebote.Rows.Count = 0 Then
                    Dim TA_pos As New quatero.Projektauftrag.Datenzugriff.tblAuftrag_Positionen_AngebotTableAdapters.Auftrag_Positionen_AngebotTableAdapter
                    If TA_pos.AnzahlPositionen(AuftragNr) > 0 Then
                        MehrereAngeboteMöglich = True
                        ' existiert schon AngebotPositionen ohne Anlage eines Angebotes
                        ' Hole Positionen zu Angebot NachtragKZ = ""
                        ' setze auf unnassociert
                        Dim PosListe As clsPositionCollection = CType(PositionenZuStatus(TypAuftragStatus.StatusAngebot, "", False), clsPositionCollection)

                        For Each Pos As clsAuftragPosition In PosListe.Items
                            If Pos.NACHTRKZ <> "" Then Pos.NACHTRKZ = ""
                        Next
                        PosListe.SaveDataTableToDB()

                        ' The default offer has an empty NACHTRKZ and is named AngebotNr, or
                        ' "Angebot" when that is empty. Both dates are today and MWST is used. It
                        ' is locked when editing in offer status with an empty key is not allowed.
                        DTAngebote.AddAuftrag_AngeboteRow(AuftragNr, "", CStr((IIf(AngebotNr = "", "Angebot", AngebotNr))), Today, Today, "", 0, 0, 0, 1, 1, MWST, 1, 1, "", 0, (Not BearbeitungInStatusErlaubt(TypAuftragStatus.StatusAngebot, "")))

                        Using DTAdapter As New quatero.Projektauftrag.Datenzugriff.tblAuftrag_AngeboteTableAdapters.Auftrag_AngeboteTableAdapter
                            ' Saved immediately, so the row exists in the database before models
                            ' wrap it.
                            DTAdapter.Update(DTAngebote)
                        End Using

                    End If
                End If
                Dim fndufsperrung As Boolean = True
                ' One model per row in table order, including a default offer just created.
                For Each Row As tblAuftrag_Angebote.Auftrag_AngeboteRow In DTAngebote.Rows
                    If Not Row.gesperrt Then fndufsperrung = False
                    objAngebote.Add(Me.CreateAngebotModel(Row))
                Next


            End If
            Return objAngebote
        End Get
    End Property

    ''' <summary>
    ''' Uses the same two-pass lookup as GetAngebot but only removes the offer from the in-memory
    ''' list. It deletes nothing and raises no event. Exit Sub after the first removal ends the
    ''' enumeration.
    ''' </summary>
    Public Sub RemoveAngebot(ByVal NACHTRKZ As String)
        For Each Angebot As clsAngebotModel In ListeAngebote
            If Angebot.Row.NACHTRKZ = NACHTRKZ Then
                ListeAngebote.Remove(Angebot)
                Exit Sub
            End If
        Next
        For Each Angebot As clsAngebotModel In ListeAngebote
            If Angebot.Row.AngebotNr = NACHTRKZ Then
                ListeAngebote.Remove(Angebot)
                Exit Sub
            End If
        Next

    End Sub

    Public ReadOnly Property DTDruckdatum As tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable
        Get
            ' Print dates, queried once by AuftragNr and cached.
            If objDTDruckdatum Is Nothing Then
                Dim DTDruckdatumadapter As New quatero.Projektauftrag.Datenzugriff.tblAuftrag_DruckdatumTableAdapters.Auftrag_DruckdatumTableAdapter
                objDTDruckdatum = DTDruckdatumadapter.GetDataByAuftragNr(AuftragNr)
            End If
            Return objDTDruckdatum
        End Get
    End Property

    Public ReadOnly Property DTABRechnungen As tblAuftrag_Rechnungen.Auftrag_RechnungenDataTable
        Get
            ' Invoice rows behind ListeABRechnungen, cached after the first query.
            If objDTABRechnungen Is Nothing Then
                Dim DTAuftrag_Rechnungenadapter As New quatero.Projektauftrag.Datenzugriff.tblAuftrag_RechnungenTableAdapters.Auftrag_RechnungenTableAdapter
                objDTABRechnungen = DTAuftrag_Rechnungenadapter.GetDataByAuftragNr(AuftragNr)
            End If
            Return objDTABRechnungen
        End Get
    End Property

    Public ReadOnly Property DTAngebote As tblAuftrag_Angebote.Auftrag_AngeboteDataTable
        Get
            ' ListeAngebote wraps this same cached instance, and AngebotLöschen writes it back.
            If objDTAngebote Is Nothing Then
                Dim DTAuftrag_Angeboteadapter As New quatero.Projektauftrag.Datenzugriff.tblAuftrag_AngeboteTableAdapters.Auftrag_AngeboteTableAdapter
                objDTAngebote = DTAuftrag_Angeboteadapter.GetDataByAuftragNr(AuftragNr)
            End If
            Return objDTAngebote
        End Get
    End Property

#End Region
End Class
