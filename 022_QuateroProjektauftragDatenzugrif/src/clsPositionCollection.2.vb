' Builds the positions of an order (Auftrag): it creates position objects, the sub-position and
' file-link collections that belong to them, and new blank position rows in the database.
' Sub-position collections all receive one shared table adapter. That adapter is chosen lazily
' from AuftragStatus and cached for the rest of the collection's life. InsertPositionInDB first
' renumbers the existing rows when needed. It then adds one row per requested number to the
' status-specific data table and saves it through Adapter before wrapping it with CreatePosition.
' Option Compare Text makes the String comparison in InsertPositionInDB case-insensitive.
Option Compare Text

Imports Quatero.Artikel.Suchen.MyPrefs
Imports Quatero.Allgemein.Projektauftrag.Datenzugriff.Positionen

Imports System.Collections.ObjectModel


Partial Public Class clsPositionCollection
    Inherits clsBaseAuftragPositionCollection
    Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegiePositionCollection, Quatero.GOBD.Interfaces.IGOBDDatenquelle


#Region "Constuctors"
#Region "Properties"
#End Region
#End Region
#Region "Factory Methods"

    ''' <summary>
    ''' Returns the cached adapter, creating it on first read from the current AuftragStatus; a
    ''' later status change does not replace an adapter that already exists. For statuses not listed
    ''' the result is Nothing and is re-evaluated on every read. The setter overrides the cached
    ''' value, including with Nothing, which re-enables lazy creation.
    ''' </summary>
    Public Property AdapterUPos() As Object
        Get
            If objAdapterUPos Is Nothing Then
                Select Case AuftragStatus
                    ' Offer, material need, order confirmation, final invoice and the minimum
                    ' status share the _1 sub-position table; delivery note, partial invoice and
                    ' credit note use the _2 table.
                    Case TypAuftragStatus.MinStatus, TypAuftragStatus.StatusAngebot, TypAuftragStatus.StatusMaterialBedarf,
                        TypAuftragStatus.StatusAuftragBestätigung, TypAuftragStatus.StatusSchlußRechnung
                        objAdapterUPos = New Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Pos_UnterPos_1TableAdapters.Auftrag_Pos_UnterPos_1TableAdapter
                    Case TypAuftragStatus.StatusLieferschein, TypAuftragStatus.StatusAbschlagRechnung, TypAuftragStatus.StatusGutschrift
                        objAdapterUPos = New Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Pos_UnterPos_2TableAdapters.Auftrag_Pos_UnterPos_2TableAdapter
                    Case Else
                        objAdapterUPos = Nothing
                End Select
            End If
            Return objAdapterUPos
        End Get
        Set(ByVal Value As Object)
            objAdapterUPos = Value
        End Set
    End Property


    ''' <summary>
    ''' Creates an empty position tied to this collection and order number. NACHTRKZ is set only in
    ''' offer status: SonstKey when a Projektauftrag exists and allows several offers, otherwise an
    ''' empty string. Other statuses keep whatever the constructor sets.
    ''' </summary>
    Public Overrides Function CreatePosition(ByVal CreateNewDataRow As Boolean) As Quatero.Basis.Datentypen.clsBasePosition
        Dim LeerPos As clsAuftragPosition
        LeerPos = New clsAuftragPosition(Me, CreateNewDataRow)
        LeerPos.AuftragNr = AuftragNr
        LeerPos.ParentPositionCollection = Me
        If AuftragStatus = TypAuftragStatus.StatusAngebot Then
            If Not Projektauftrag Is Nothing AndAlso Projektauftrag.MehrereAngeboteMöglich Then
                LeerPos.NACHTRKZ = SonstKey
            Else
                LeerPos.NACHTRKZ = ""
            End If
        End If
        Return LeerPos
    End Function
    ''' <summary>
    ''' Wraps an existing row without setting AuftragNr, ParentPositionCollection or NACHTRKZ here;
    ''' InsertPositionInDB uses this overload for the rows it has just saved.
    ''' </summary>
    Public Overrides Function CreatePosition(ByVal objRow As DataRow) As Quatero.Basis.Datentypen.clsBasePosition
        Dim LeerPos As clsAuftragPosition
        LeerPos = New clsAuftragPosition(Me, objRow)
        Return LeerPos
    End Function

    Public Overrides Function CreatePosition() As Quatero.Basis.Datentypen.clsBasePosition
        ' False means no new DataRow is created for the position.
        Return CreatePosition(False)
    End Function

    ''' <summary>
    ''' Interface entry point; the CType throws InvalidCastException unless ParentPos is a
    ''' clsAuftragPosition. Like the typed overload, it hands every new collection the same
    ''' AdapterUPos instance, which may be Nothing for unlisted statuses.
    ''' </summary>
    Public Overridable Function CreateUnterposCollection(ByVal ParentPos As ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition) As ProjektRegieauftrag.Basis.clsBasePositionCollection Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegiePositionCollection.CreateUnterposCollection
        Dim Coll As clsUnterpositionCollection
        Coll = New clsUnterpositionCollection(CType(ParentPos, clsAuftragPosition))
        Coll.Adapter = AdapterUPos
        Return Coll
    End Function

    Public Overridable Function CreateUnterposCollection(ByVal ParentPos As clsAuftragPosition) As clsUnterpositionCollection
        Dim Coll As clsUnterpositionCollection
        Coll = New clsUnterpositionCollection(ParentPos)
        Coll.Adapter = AdapterUPos
        Return Coll
    End Function


    ''' <summary>
    ''' Nothing until assigned through AdapterDateilinks; CreateDateilinksCollection does not pass
    ''' it on.
    ''' </summary>
    Private _AdapterDateilinks As tblAuftrag_Positionen_DateilinksTableAdapters.Auftrag_Positionen_DateiLinksTableAdapter

    Public Property AdapterDateilinks() As tblAuftrag_Positionen_DateilinksTableAdapters.Auftrag_Positionen_DateiLinksTableAdapter
        Get
            Return _AdapterDateilinks
        End Get
        Set(ByVal Value As tblAuftrag_Positionen_DateilinksTableAdapters.Auftrag_Positionen_DateiLinksTableAdapter)
            _AdapterDateilinks = Value
        End Set
    End Property

    Public Overridable Function CreateDateilinksCollection(ByVal ParentPos As clsAuftragPosition) As clsPositionDateilinksCollection
        Return New clsPositionDateilinksCollection(ParentPos)

    End Function

    ''' <summary>
    ''' Runs on the worker thread started by PositionDetailsImHintergrundErmitteln. The Count result
    ''' is discarded, so the call is made only for what reading Dateilinks does. Any exception ends
    ''' the loop and is swallowed, so the remaining positions are left unprocessed and no error is
    ''' reported.
    ''' </summary>
    Private Sub DoPositionDetailsImHintergrundErmitteln()
        Dim StartTime As Date
        StartTime = Date.Now
        Try
            For Each Pos As clsAuftragPosition In Items
                Pos.Dateilinks.Count()
                Pos.PosBemerkungBackgroundLoad = False

            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Starts DoPositionDetailsImHintergrundErmitteln on a new thread named with the order number.
    ''' The thread is not marked IsBackground, so it keeps the process alive until the loop ends.
    ''' </summary>
    Private Sub PositionDetailsImHintergrundErmitteln()
        Dim PosLadenThread As Threading.Thread
        PosLadenThread = New Threading.Thread(AddressOf DoPositionDetailsImHintergrundErmitteln)
        PosLadenThread.Name = "Positionsinfos ermitteln " & AuftragNr
        PosLadenThread.TrySetApartmentState(Threading.ApartmentState.MTA)
        PosLadenThread.Start()
    End Sub
    ''' <summary>
    ''' Inserts one blank position per entry of LfdNummer and returns the wrapped positions in
    ''' ascending string order. If LfdNummer is empty and NoRenumber is False, LfdNummer.First
    ''' throws; with NoRenumber True an empty collection is returned.
    ''' </summary>
    Public Overrides Function InsertPositionInDB(ByVal LfdNummer() As String, ByVal Zeilentyp As Integer) As ObjectModel.Collection(Of Basis.Datentypen.clsBasePosition)
        Dim NeuerNewAuftragLfdZaehler As Integer
        Dim lfdNr As String
        Dim SQLCommand As New SqlClient.SqlCommand
        Dim Col As New ObjectModel.Collection(Of Basis.Datentypen.clsBasePosition)
        NeuerNewAuftragLfdZaehler = Projektauftrag.GetNeuenLfdZähler

        ' Sorts as strings, not numbers: {"9","10"} becomes {"10","9"}, so LfdNummer(0) is the
        ' lexically smallest entry.
        Array.Sort(LfdNummer)

        ' Shifts existing rows only when the smallest new number is not after the last position.
        ' Example: the last position is "0005" and the new numbers are {"0003","0004"}; then
        ' RenumberDB("0003", 2) runs to make room for two rows. Me.Last throws when NoRenumber is
        ' False and the collection has no positions.
        If (NoRenumber = False AndAlso
            LfdNummer.First <= Me.Last.LfdNummer) Then RenumberDB(LfdNummer(0), LfdNummer.Length)

        For Each lfdNr In LfdNummer
            ' Rows are created only for the five statuses handled below; for any other mapped
            ' status the number is skipped and the returned collection is shorter than LfdNummer.
            Select Case Basis.evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus)
                Case TypAuftragStatus.StatusAngebot
                    Dim Adapter As Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Positionen_AngebotTableAdapters.Auftrag_Positionen_AngebotTableAdapter

                    ' Me.Adapter is converted at run time, so an adapter of another table type
                    ' throws InvalidCastException here.
                    Adapter = Me.Adapter
                    With CType(PosDataTable, Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Positionen_Angebot.Auftrag_Positionen_AngebotDataTable)
                        Dim PosRow As Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Positionen_Angebot.Auftrag_Positionen_AngebotRow
                        PosRow = .NewAuftrag_Positionen_AngebotRow
                        PosRow.AuftragNr = AuftragNr
                        ' Each row draws its own counter value from the order, one call per
                        ' inserted number.
                        PosRow.LfdZaehler = Projektauftrag.GetNeuenLfdZähler
                        PosRow.LfdNummer = lfdNr
                        PosRow.MENGE = 1
                        PosRow.EINHEIT = ""
                        PosRow.EP = 0
                        PosRow.ZEITANS = ""
                        ' SonstKey when the order allows several offers, otherwise an empty
                        ' string, matching CreatePosition(Boolean).
                        PosRow.NACHTRKZ = IIf(Projektauftrag.MehrereAngeboteMöglich, SonstKey, "")
                        PosRow.Multi = 1
                        PosRow.ZeilenTyp = Zeilentyp
                        PosRow.PaketMenge = 1
                        PosRow.In_Auftrag_Positionen_gemovt = False
                        PosRow.MinutenWahl = Projektauftrag.AuftragDaten.VorgabeMinutenWahl
                        PosRow.MWSTID = 1

                        ' Val reads the leading numeric part, so "0012" gives 12, "12a" gives 12
                        ' and "abc" gives 0.
                        PosRow.LfdNrTmp = CInt(Val(lfdNr))

                        PosDataTable.Rows.Add(PosRow)
                        ' Update writes every pending change in PosDataTable, not only the new
                        ' row, and runs once per inserted number.
                        Adapter.Update(PosDataTable)
                    End With
                    ' Rows.Add appended the new row, so the last row is the one just saved.
                    Col.Add(CreatePosition(PosDataTable.Rows(PosDataTable.Rows.Count - 1)))
                ' Same defaults as the offer case, except that the order-position table has no
                ' In_Auftrag_Positionen_gemovt column.
                Case TypAuftragStatus.StatusAuftragBestätigung
                    Dim Adapter As Quatero.Projektauftrag.Datenzugriff.tblAuftrag_PositionenTableAdapters.Auftrag_PositionenTableAdapter

                    Adapter = Me.Adapter
                    With CType(PosDataTable, Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Positionen.Auftrag_PositionenDataTable)
                        Dim PosRow As Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Positionen.Auftrag_PositionenRow
                        PosRow = .NewAuftrag_PositionenRow
                        PosRow.AuftragNr = AuftragNr
                        PosRow.LfdZaehler = Projektauftrag.GetNeuenLfdZähler
                        PosRow.LfdNummer = lfdNr
                        PosRow.MENGE = 1
                        PosRow.EINHEIT = ""
                        PosRow.EP = 0
                        PosRow.ZEITANS = ""
                        PosRow.NACHTRKZ = IIf(Projektauftrag.MehrereAngeboteMöglich, SonstKey, "")
                        PosRow.Multi = 1
                        PosRow.ZeilenTyp = Zeilentyp
                        PosRow.PaketMenge = 1
                        PosRow.MinutenWahl = Projektauftrag.AuftragDaten.VorgabeMinutenWahl
                        PosRow.MWSTID = 1

                        PosRow.LfdNrTmp = CInt(Val(lfdNr))

                        PosDataTable.Rows.Add(PosRow)
                        Adapter.Update(PosDataTable)
                    End With
                    Col.Add(CreatePosition(PosDataTable.Rows(PosDataTable.Rows.Count - 1)))
                Case TypAuftragStatus.StatusSchlußRechnung
                    Dim Adapter As Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Positionen_RechnungenTableAdapters.Auftrag_Positionen_RechnungenTableAdapter

                    Adapter = Me.Adapter
                    With CType(PosDataTable, Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Positionen_Rechnungen.Auftrag_Positionen_RechnungenDataTable)
                        Dim PosRow As Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Positionen_Rechnungen.Auftrag_Positionen_RechnungenRow
                        PosRow = .NewAuftrag_Positionen_RechnungenRow
                        PosRow.AuftragNr = AuftragNr
                        PosRow.LfdZaehler = Projektauftrag.GetNeuenLfdZähler
                        ' Final-invoice rows carry SonstKey as invoice number and always an empty
                        ' NACHTRKZ.
                        PosRow.RechnungNummer = SonstKey
                        PosRow.LfdNummer = lfdNr
                        PosRow.MENGE = 1
                        PosRow.EINHEIT = ""
                        PosRow.EP = 0
                        PosRow.ZEITANS = ""
                        PosRow.NACHTRKZ = ""
                        PosRow.Multi = 1
                        PosRow.ZeilenTyp = Zeilentyp
                        PosRow.PaketMenge = 1
                        PosRow.MinutenWahl = Projektauftrag.AuftragDaten.VorgabeMinutenWahl
                        PosRow.MWSTID = 1

                        PosRow.LfdNrTmp = CInt(Val(lfdNr))

                        PosDataTable.Rows.Add(PosRow)
                        Adapter.Update(PosDataTable)
                    End With
                    Col.Add(CreatePosition(PosDataTable.Rows(PosDataTable.Rows.Count - 1)))
                Case TypAuftragStatus.StatusGutschrift
                    Dim Adapter As Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Positionen_GutschriftenTableAdapters.Auftrag_Positionen_GutschriftenTableAdapter

                    Adapter = Me.Adapter
                    With CType(PosDataTable, Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenDataTable)
                        Dim PosRow As Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenRow
                        PosRow = .NewAuftrag_Positionen_GutschriftenRow
                        PosRow.AuftragNr = AuftragNr
                        ' Credit-note rows carry SonstKey as credit-note number; NACHTRKZ is
                        ' always empty.
                        PosRow.GutschriftNummer = SonstKey
                        PosRow.LfdZaehler = Projektauftrag.GetNeuenLfdZähler
                        PosRow.LfdNummer = lfdNr
                        PosRow.MENGE = 1
                        PosRow.EINHEIT = ""
                        PosRow.EP = 0
                        PosRow.ZEITANS = ""
                        PosRow.NACHTRKZ = ""
                        PosRow.Multi = 1
                        PosRow.ZeilenTyp = Zeilentyp
                        PosRow.PaketMenge = 1
                        PosRow.MinutenWahl = Projektauftrag.AuftragDaten.VorgabeMinutenWahl
                        PosRow.MWSTID = 1

                        PosRow.LfdNrTmp = CInt(Val(lfdNr))

                        PosDataTable.Rows.Add(PosRow)
                        Adapter.Update(PosDataTable)


                    End With
                    Col.Add(CreatePosition(PosDataTable.Rows(PosDataTable.Rows.Count - 1)))
                Case TypAuftragStatus.StatusLieferschein
                    Dim Adapter As Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Positionen_LieferscheineTableAdapters.Auftrag_Positionen_LieferscheineTableAdapter

                    Adapter = Me.Adapter
                    With CType(PosDataTable, tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineDataTable)
                        Dim PosRow As Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineRow
                        PosRow = .NewAuftrag_Positionen_LieferscheineRow
                        PosRow.AuftragNr = AuftragNr
                        ' Delivery-note rows carry SonstKey as delivery-note number; NACHTRKZ is
                        ' always empty.
                        PosRow.LieferscheinNummer = SonstKey
                        PosRow.LfdZaehler = Projektauftrag.GetNeuenLfdZähler
                        PosRow.LfdNummer = lfdNr
                        PosRow.MENGE = 1
                        PosRow.EINHEIT = ""
                        PosRow.EP = 0
                        PosRow.ZEITANS = ""
                        PosRow.NACHTRKZ = ""
                        PosRow.Multi = 1
                        PosRow.ZeilenTyp = Zeilentyp
                        PosRow.PaketMenge = 1
                        PosRow.MinutenWahl = Projektauftrag.AuftragDaten.VorgabeMinutenWahl
                        PosRow.MWSTID = 1

                        PosRow.LfdNrTmp = CInt(Val(lfdNr))

                        PosDataTable.Rows.Add(PosRow)
                        Adapter.Update(PosDataTable)
                    End With
                    Col.Add(CreatePosition(PosDataTable.Rows(PosDataTable.Rows.Count - 1)))
            End Select
        Next

        Return Col
    End Function

    ''' <summary>
    ''' Compares the whole of A, from UBound(A) down to index 0. B must be at least as long as A, or
    ''' indexing throws IndexOutOfRangeException.
    ''' </summary>
    Private Function ArrayWertGroesser(ByRef A As Byte(), ByRef B As Byte()) As Boolean
        Return ArrayWertGroesser(A, B, UBound(A))
    End Function
    ''' <summary>
    ''' Returns True as soon as any index from CheckPos down has A greater than B; a higher index
    ''' where A is smaller does not stop the search. Example: A={5,1}, B={3,2}. Index 1 gives
    ''' 1&gt;2, which is false, then index 0 gives 5&gt;3, which is true, so the result is True.
    ''' Recursion depth equals CheckPos+1.
    ''' </summary>
    Private Function ArrayWertGroesser(ByRef A As Byte(), ByRef B As Byte(), ByVal CheckPos As Integer) As Boolean
        If CheckPos = -1 Then Return False
        If CByte(A(CheckPos)) > CByte(B(CheckPos)) Then Return True
        If ArrayWertGroesser(A, B, CheckPos - 1) = True Then Return True
        Return False
    End Function

    ''' <summary>
    ''' True only if indices 0 through CheckPos all match; CheckPos = -1 compares nothing and yields
    ''' True. The first mismatch found going downward returns False.
    ''' </summary>
    Private Function ArrayWertGleich(ByRef A As Byte(), ByRef B As Byte(), ByVal CheckPos As Integer) As Boolean
        If CheckPos = -1 Then Return True
        If CByte(A(CheckPos)) <> CByte(B(CheckPos)) Then Return False
        If ArrayWertGleich(A, B, CheckPos - 1) = False Then Return False
        Return True
    End Function

#End Region
End Class
