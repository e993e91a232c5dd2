' Holds the positions of a project or time-and-material order and adds order-level services on top
' of the inherited position collection. Several results are cached and built lazily: the rounding
' table, the piece and position statistics, the Selected1 subset, and the lookups by HKZ plus
' order number and by OZ. Positions report their own changes through HKZBestellNrChanged and
' OZChanged, which keep those lookups current without a rebuild. Shared helpers turn article UGS
' records into positions and either insert them into a target collection or return them. Further
' steps spread flat-rate prices over the positions before them and gather XRechnung messages.
' Option Compare Text makes the = and <> string comparisons in this file ignore case, but it does
' not change how the SortedList keys compare.
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.Datenbank
Imports System.Collections.ObjectModel

Public MustInherit Class clsBasePositionCollection
    Inherits Quatero.Basis.Datentypen.clsBasePositionCollection
    Implements IPosSelected1

    Public MustOverride Function GetMWSTSatz(ByVal AMWSTID As Byte) As Double
    Public MustOverride Function CreateCollection() As clsBasePositionCollection

#Region "RechAbschlussPositionen"
    ''' <summary>
    ''' Created empty on first read and returned as the same instance afterwards; nothing in this
    ''' class adds to it.
    ''' </summary>
    Private objRechAbschlussPositionen As Collection(Of clsBaseProjektRegiePosition) = Nothing
    Public ReadOnly Property RechAbschlussPositionen() As Collection(Of clsBaseProjektRegiePosition)
        Get
            If objRechAbschlussPositionen Is Nothing Then
                objRechAbschlussPositionen = New Collection(Of clsBaseProjektRegiePosition)
            End If
            Return objRechAbschlussPositionen
        End Get
    End Property
#End Region

#Region "CalcUPos2Position"
    ''' <summary>
    ''' The default does nothing, so callers get no effect unless a derived collection overrides it.
    ''' </summary>
    Public Overridable Sub CalcUPos2Position(ByVal EPVonUPosÜbernehmen As Boolean, ByVal LohnMinVonUPosÜbernehmen As Boolean)

    End Sub
#End Region

#Region "GrobesFremdupdateAufgetreten Event"
    Public Event GrobesFremdupdateAufgetreten(ByVal sender As clsBasePositionCollection)

    ''' <summary>
    ''' A Visual Basic event can only be raised inside its declaring class, so derived classes and
    ''' outside code go through this method.
    ''' </summary>
    Public Sub RaiseEvent_GrobesFremdupdateAufgetreten()
        RaiseEvent GrobesFremdupdateAufgetreten(Me)
    End Sub
#End Region

#Region "PapierkorbAktiv"
    Public Overridable Property PapierkorbAktiv() As Boolean
#End Region

#Region "AnzeigeSonstKey"
    ''' <summary>
    ''' By default shows the stored SonstKey; derived collections can substitute another display
    ''' value.
    ''' </summary>
    Public Overridable ReadOnly Property AnzeigeSonstKey() As String
        Get
            Return SonstKey
        End Get
    End Property
#End Region

#Region "Rundung"
    ''' <summary>
    ''' Rounding is active only when an order is attached and that order asks for its rounding
    ''' table.
    ''' </summary>
    Public Overridable Function UseRundung() As Boolean
        Return Projektauftrag IsNot Nothing AndAlso Projektauftrag.RundungstabelleVerwenden
    End Function

    Private objRundung As clsRundung
    ''' <summary>
    ''' Creates the rounding object once, with a new SQL connection, and loads it for the current
    ''' AuftragNr. While rounding is active the cached instance is reused, so a later change of
    ''' AuftragNr is not picked up. When rounding is off, the cache is dropped and Nothing is
    ''' returned, so callers must check for Nothing.
    ''' </summary>
    Public Function Rundung() As clsRundung
        If UseRundung() Then
            If objRundung Is Nothing Then
                objRundung = New clsRundung(SqlConnect.GetSqlCon())
                objRundung.SetAuftragRundung(AuftragNr)
            End If
        Else
            If objRundung IsNot Nothing Then
                objRundung = Nothing
            End If
        End If
        Return objRundung
    End Function
#End Region

#Region "AuftragNr"
    Public Overridable Property AuftragNr() As String
#End Region

#Region "AuftragStatus"
    Public Overridable Property AuftragStatus() As Integer
#End Region

#Region "Projektauftrag"
    Public Property Projektauftrag() As IProjektRegieVorgang
#End Region

#Region "SonstKey"
    Public Overridable Property SonstKey() As String
#End Region

#Region "AktAnzeigeMengenFeld"
    ''' <summary>
    ''' Defaults to the Menge field; the setter raises a change notification so that bound views can
    ''' switch the column.
    ''' </summary>
    Private strAktAnzeigeMengenFeld As String = "Menge"
    Public Overridable Property AktAnzeigeMengenFeld() As String
        Get
            Return strAktAnzeigeMengenFeld
        End Get
        Set(ByVal value As String)
            strAktAnzeigeMengenFeld = value
            Me.MyPropertyChanged("AktAnzeigeMengenFeld")
        End Set
    End Property
#End Region

#Region "AktSchluesselAnzeigeFeld"
    Public Overridable Property AktSchluesselAnzeigeFeld() As String
#End Region

#Region "AktArtSuche anlegen und öffnen"
    ''' <summary>
    ''' Kept between calls so that SucheArtikel creates and configures the search only once.
    ''' </summary>
    Friend AktArtSuche As Quatero.Artikel.Suchen.Suche
#End Region

#Region "SucheArtikel"
    ''' <summary>
    ''' Each call sets the HKZ, order-number index, search term and direction on the shared search
    ''' object, then starts a record search and copies the found article into the ByRef result. Any
    ''' exception is swallowed and the function then falls through to its default of False, leaving
    ''' the result unassigned.
    ''' </summary>
    Public Function SucheArtikel(ByVal SuchHKZ As String, ByVal Suchbegriff As String, ByVal AktKundenNummer As Integer, ByVal Suchart As Artikel.Daten.ArtikelSuchenStored.enumSuchRichtung, ByRef ArtikelSuchResult As Quatero.Artikel.Daten.Sätze.ArtikelSuchSatz) As Boolean
        Try
            If AktArtSuche Is Nothing Then
                AktArtSuche = New Quatero.Artikel.Suchen.Suche
                AktArtSuche.AufrufVonModul = Artikel.Daten.ArtikelSuchenStored.eAufrufModule.Projekt
            End If
            AktArtSuche.HKZ = SuchHKZ
            AktArtSuche.SuchIndex = Artikel.Daten.ArtikelSuche.SuchIndexe.cnstBestellNrSuche
            AktArtSuche.LangTextLesen = True
            AktArtSuche.Suchbegriff = Suchbegriff
            AktArtSuche.Suchart = Suchart
            AktArtSuche.PreisPerBeruecksichtigen = True
            AktArtSuche.StartSatzSuche(False)
            Try
                ArtikelSuchResult = AktArtSuche.ArtikelSatz
                Return True
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
    End Function
#End Region

#Region "StueckArtikel"
    ''' <summary>
    ''' Statistic entries, each a clsKeyValue identified by the key that GetStatistikWert builds.
    ''' </summary>
    Private objColStatistikWerte As Collection

    Private Function GetStatistikWert(ByVal objp As clsBaseProjektRegiePosition, ByVal ArtWert As String, ByVal DefaultWert As Object) As clsKeyValue
        If objColStatistikWerte Is Nothing Then
            objColStatistikWerte = New Collection
        End If
        Dim strKV As String
        If objp.Alternativ Then
            strKV = "K" & objp.MWSTID & Format(objp.ZeilentypInteger, "00") & "A" & ArtWert
        ElseIf objp.Eventual Then
            strKV = "K" & objp.MWSTID & Format(objp.ZeilentypInteger, "00") & "V" & ArtWert
        ElseIf objp.Ignorieren Then
            strKV = "K" & objp.MWSTID & Format(objp.ZeilentypInteger, "00") & "I" & ArtWert
        Else
            strKV = "K" & objp.MWSTID & Format(objp.ZeilentypInteger, "00") & "_" & ArtWert
        End If
        If objColStatistikWerte.Contains(strKV) Then
            Return DirectCast(objColStatistikWerte(strKV), clsKeyValue)
        Else
            Dim KV As New clsKeyValue(strKV, DefaultWert)
            objColStatistikWerte.Add(KV)
            Return KV
        End If
    End Function

    ''' <summary>
    ''' Set on the first computation; after that the statistics are not computed again while the
    ''' cache exists.
    ''' </summary>
    Private blnStatistikAktuell As Boolean = False
    ''' <summary>
    ''' Walks the positions from the first one. A normal hierarchy level moves on through
    ''' NextHierarchiestufe, and other rows move on through NextPosition.
    ''' </summary>
    Private Sub CheckStatistischeWerte()
        Dim intStueck As Double = 0, objp, objUp As clsBaseProjektRegiePosition, objKV As clsKeyValue
        If Not blnStatistikAktuell OrElse objColStatistikWerte Is Nothing Then
            Dim objPos As clsBaseProjektRegiePosition
            blnStatistikAktuell = True
            objPos = DirectCast(Me(0), clsBaseProjektRegiePosition)
            While Not objPos Is Nothing
                If objPos.IsHierarchiestufe Then
                    If objPos.Alternativ OrElse objPos.Eventual Then
                    ElseIf objPos.Ignorieren Then
                    Else
                        objPos = objPos.NextHierarchiestufe
                    End If
                Else
                    ' Only rows with HKZ, order number and a nonzero quantity count, and only if
                    ' they are not alternative, optional or ignored.
                    If objPos.HKZ <> "" AndAlso objPos.BestellNummer <> "" AndAlso objPos.Menge <> 0 Then
                        If objPos.Alternativ OrElse objPos.Eventual OrElse objPos.Ignorieren Then
                        Else
                            ' With sub-positions, every sub-position that has an article and a
                            ' positive quantity adds parent MengeAusmultipliziert times its own
                            ' quantity. Example: 3 × 2 adds 6 pieces and 1 to the count, all under
                            ' the parent's key.
                            If objPos.HatUnterPos Then
                                For Each objUp In objPos.Unterpositionen.Items
                                    If objUp.HKZ <> "" AndAlso objUp.BestellNummer <> "" Then
                                        If objUp.Menge > 0 Then
                                            objKV = GetStatistikWert(objPos, "Stück", 0)
                                            objKV.Value += objPos.MengeAusmultipliziert() * objUp.Menge
                                            objKV = GetStatistikWert(objPos, "Anz", 0)
                                            objKV.Value += 1
                                        End If
                                    End If
                                Next
                            Else
                                ' Negative quantities pass the <> 0 test above but are not counted
                                ' here.
                                If objPos.Menge > 0 Then
                                    objKV = GetStatistikWert(objPos, "Stück", 0)
                                    objKV.Value += objPos.MengeAusmultipliziert()
                                    objKV = GetStatistikWert(objPos, "Anz", 0)
                                    objKV.Value += 1
                                End If
                            End If
                        End If
                    End If
                    objPos = objPos.NextPosition
                End If
            End While
        End If
    End Sub

    ''' <summary>
    ''' Sums every "Stück" entry across all VAT ids, line types and markers.
    ''' </summary>
    Public ReadOnly Property StueckArtikel() As Double
        Get
            CheckStatistischeWerte()
            Dim dblStueck As Double = 0
            For Each objKV As clsKeyValue In objColStatistikWerte
                ' Because of Option Compare Text, this suffix test ignores case.
                If Right(CStr(objKV.KeyValue), 5) = "Stück" Then
                    dblStueck += objKV.Value
                End If
            Next
            Return dblStueck
        End Get
    End Property
#End Region

#Region "AnzahlPositionen"
    ''' <summary>
    ''' Sums the "Anz" entries in the same way as StueckArtikel; each entry counts one article row
    ''' or sub-position.
    ''' </summary>
    Public ReadOnly Property AnzahlPositionen() As Integer
        Get
            CheckStatistischeWerte()
            Dim intAnzahl As Integer = 0
            For Each objKV As clsKeyValue In objColStatistikWerte
                If Right(CStr(objKV.KeyValue), 3) = "Anz" Then
                    intAnzahl += objKV.Value
                End If
            Next
            Return intAnzahl
        End Get
    End Property
#End Region

#Region "ItemsSelected1"
    ''' <summary>
    ''' By default every position is accepted; derived collections can narrow this.
    ''' </summary>
    Protected Overridable Function ValidForInsert(ByVal P As clsBaseProjektRegiePosition) As Boolean
        Return True
    End Function
    Protected objItemsSelected1 As clsBasePositionCollection

    ''' <summary>
    ''' Invoice-closing surcharge lines are never part of the Selected1 subset.
    ''' </summary>
    Protected Overridable Function ValidForSelected1(ByVal P As clsBaseProjektRegiePosition) As Boolean
        Return P.Zeilentyp <> Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag_Rechnungsabschluss
    End Function

    ''' <summary>
    ''' Every read rebuilds the subset from the current Selected1 flags. It reuses one instance made
    ''' by CreateCollection, so a reference held by a caller is cleared and refilled on the next
    ''' read. A collection assigned through the setter becomes that instance, and its contents are
    ''' replaced on the next read.
    ''' </summary>
    Public Overridable Property ItemsSelected1() As clsBasePositionCollection
        Get
            If objItemsSelected1 Is Nothing Then
                objItemsSelected1 = CreateCollection()
            Else
                objItemsSelected1.Clear()
            End If
            Dim objP As clsBaseProjektRegiePosition
            For Each objP In Me.Items
                If objP.Selected1 AndAlso ValidForSelected1(objP) Then
                    objItemsSelected1.Add(objP)
                End If
            Next
            Return objItemsSelected1
        End Get
        Set(ByVal value As clsBasePositionCollection)
            objItemsSelected1 = value
        End Set
    End Property

    Public Event AnzahlSelectedChanged(ByVal Sender As Object, ByVal AnzahlGewählt As Integer)
    Public Sub RaiseEvent_AnzahlSelectedChanged()
        RaiseEvent AnzahlSelectedChanged(Me, AnzahlSelected)
    End Sub

    ''' <summary>
    ''' Counts the Selected flag, not Selected1.
    ''' </summary>
    Public ReadOnly Property AnzahlSelected() As Integer
        Get
            Dim intAnz As Integer = 0
            For Each objP As clsBaseProjektRegiePosition In Items
                If objP.Selected Then
                    intAnz += 1
                End If
            Next
            Return intAnz
        End Get
    End Property

    Public Event AnzahlSelected1Changed As IPosSelected1.AnzahlSelected1ChangedEventHandler Implements IPosSelected1.AnzahlSelected1Changed
    Public Sub RaiseEvent_AnzahlSelected1Changed()
        RaiseEvent AnzahlSelected1Changed(Me, AnzahlSelected1)
    End Sub
    ''' <summary>
    ''' Counts Selected1 without ValidForSelected1, so it can be higher than ItemsSelected1.Count
    ''' when surcharge lines are selected.
    ''' </summary>
    Public ReadOnly Property AnzahlSelected1() As Integer
        Get
            Dim intAnz As Integer = 0
            For Each objP As clsBaseProjektRegiePosition In Items
                If objP.Selected1 Then
                    intAnz += 1
                End If
            Next
            Return intAnz
        End Get
    End Property
#End Region

#Region "Adapter"
    Public Overridable Property Adapter() As Object
#End Region

#Region "PosDataTable"
    Public Overridable Property PosDataTable() As System.Data.DataTable
#End Region

#Region "Copy/Move from Position"
    ''' <summary>
    ''' Empty hooks around a position insert, with flags for the first and last item of a batch;
    ''' derived collections override them.
    ''' </summary>
    Friend Overridable Sub VorPositionEingefügt(ByVal Pos As clsBaseProjektRegiePosition, ByVal ErsteEinfügung As Boolean, ByVal LetzteEinfügung As Boolean)
    End Sub

    Friend Overridable Sub NachPositionEingefügt(ByVal Pos As clsBaseProjektRegiePosition, ByVal ErsteEinfügung As Boolean, ByVal LetzteEinfügung As Boolean)
    End Sub

    ''' <summary>
    ''' Walks backwards from the last position and shifts each running number at or above
    ''' RenumberBis by AddValue, stopping at the first smaller one. Going from the end means that,
    ''' with a positive AddValue, no position takes a number still held by a later one. Example:
    ''' 000010, 000020, 000030 with RenumberBis 20 and AddValue 10 become 000010, 000030, 000040.
    ''' </summary>
    Public Overrides Sub RenumberStructureForInsert(ByVal RenumberBis As Integer, ByVal AddValue As Integer)
        Dim objp As clsBaseProjektRegiePosition = DirectCast(Me(Me.Count - 1), clsBaseProjektRegiePosition)
        While Not objp Is Nothing AndAlso objp.LfdNummer >= RenumberBis
            objp.LfdNummer = FormatLfdNummer(objp.LfdNummer + AddValue)
            objp = objp.PrevPosition()
        End While
    End Sub

    Public Overrides Sub RenumberDB()
    End Sub

    Public Overrides Function InsertPositionInDB(ByVal LfdNummer() As String, ByVal Zeilentyp As Integer) As Collection(Of clsBasePosition)
        Return InsertPositionInDB(LfdNummer, Zeilentyp)
    End Function

    ''' <summary>
    ''' Wraps a single running number in an array and returns the first position created.
    ''' </summary>
    Public Overloads Function InsertPositionInDB(ByVal LfdNummer As String, ByVal Zeilentyp As Integer) As clsBasePosition
        Return InsertPositionInDB(New String() {LfdNummer}, Zeilentyp).First()
    End Function

    ''' <summary>
    ''' An empty collection returns at once; otherwise the items are handed to the base Delete as an
    ''' array.
    ''' </summary>
    Public Overridable Sub Delete(ByVal C As Collection(Of clsBaseProjektRegiePosition))
        If C.Count <= 0 Then
            Exit Sub
        End If
        MyBase.Delete(C.ToArray)
    End Sub

    Friend Sub DebugPrintAktCol()
        Dim strText = ""
    End Sub
#End Region

#Region "CopyMoveInProgress"

    Private blnCopyMoveInProgress As Boolean
    ''' <summary>
    ''' Setting it to True resets CountCopyMovePos, so every copy or move run counts from zero;
    ''' setting it to False keeps the count.
    ''' </summary>
    Public Property CopyMoveInProgress() As Boolean
        Get
            Return blnCopyMoveInProgress
        End Get
        Set(ByVal value As Boolean)
            If value Then
                CountCopyMovePos = 0
            End If
            blnCopyMoveInProgress = value
            Me.MyPropertyChanged("CopyMoveInProgress")
        End Set
    End Property
#End Region

#Region "GetItemIndex"
    ''' <summary>
    ''' Linear search that returns the index of the first item with the same running number as the
    ''' given position, or -1.
    ''' </summary>
    Friend Function GetItemIndex(ByVal LfdNummer As clsBaseProjektRegiePosition) As Integer
        Dim i As Integer
        For i = 0 To Me.Count - 1
            If Me(i).LfdNummer = LfdNummer.LfdNummer Then
                Return i
            End If
        Next
        Return -1
    End Function
#End Region

#Region "PositionenAusAnderemAuftragVorhanden"
    ''' <summary>
    ''' The base version always reports that such positions exist.
    ''' </summary>
    Public Overrides Function PositionenAusAnderemVorgangVorhanden(ByVal PosZuÜbernehmen As Collection) As Boolean
        Return True
    End Function
#End Region

#Region "CreateNeuePosition"
    Public MustOverride Overloads Sub CopyPositionen(ByVal PosToCopyCol As Collection, ByVal EinfügenVor As clsBaseProjektRegiePosition, ByVal Kopieroptionen As ProjektRegieGlobals.TypPositionKopieroptionen, ByVal OZNeuBerechnen As Boolean)

    ''' <summary>
    ''' Pads to six digits, for example 42 becomes "000042"; values above 999999 simply get more
    ''' digits.
    ''' </summary>
    Public Overrides Function FormatLfdNummer(ByVal LfdNr As Integer) As String
        Return Format(LfdNr, "000000")
    End Function

    Public Overrides Function CreateNeuePosition() As clsBasePosition
        Dim objP As clsBaseProjektRegiePosition = DirectCast(Me.CreatePosition(True), clsBaseProjektRegiePosition)
        Return objP
    End Function
#End Region

#Region "ArtikelUGS_Einfügen"
    ''' <summary>
    ''' Reads all UGS records in ID order, including sub-articles. The first record overwrites
    ''' LetztAngelegtePos in place, if one was given, and later positions then go in front of the
    ''' position that follows it. Every further record becomes a new position, but only if the
    ''' target allows appending. The collected positions are copied into the target in one
    ''' CopyPositionen call. The result is True whether or not any record was read.
    ''' </summary>
    Public Shared Function ArtikelUGS_Einfuegen(ByVal ZielCol As IProjektRegiePositionCollection, ByVal AktPosition As clsBaseProjektRegiePosition, ByVal LetztAngelegtePos As clsBaseProjektRegiePosition) As Boolean
        Dim P As New Artikel.Daten.Sätze.ArtikelUGS_Verarbeiten
        P.LeseArt = Artikel.Daten.Datenhandling_Tools.LeseArt.Erster
        P.opt_Sortierung = "ID"
        P.UnterArtikelLesen = True
        If P.Lesen("") Then
            Dim objP As clsBaseProjektRegiePosition

            Dim ColToCopy = New Collection
            Dim EinfügenVorPos As clsBaseProjektRegiePosition = Nothing
            ' The current position is used as the insertion point only if it has a predecessor.
            If Not AktPosition Is Nothing AndAlso Not AktPosition.PrevPosition Is Nothing Then
                EinfügenVorPos = AktPosition
            End If


            P.LeseArt = Artikel.Daten.Datenhandling_Tools.LeseArt.Naechster
            Do
                ' This branch runs for the first record only, because LetztAngelegtePos is cleared
                ' right after it.
                If Not LetztAngelegtePos Is Nothing Then
                    LetztAngelegtePos.ReadFromArtikel(P, P.UnterArtikel.colUnterArtikel, P.DateiLinks.colArtikel_Bilder, P.Rohstoffe.colArtikel_Rohstoffe, True, True, True)
                    EinfügenVorPos = LetztAngelegtePos.NextPosition
                    LetztAngelegtePos = Nothing
                Else
                    If ZielCol.AllowPosAppend Then
                        objP = ZielCol.CreatePosition(False)
                        objP.ReadFromArtikel(P, P.UnterArtikel.colUnterArtikel, P.DateiLinks.colArtikel_Bilder, P.Rohstoffe.colArtikel_Rohstoffe, True, True, True)
                        ColToCopy.Add(objP)
                    End If
                End If
                ' The article images are cleared after each record so that they do not carry over
                ' to the next position.
                P.DateiLinks.colArtikel_Bilder.Clear()
            Loop While P.Lesen("")

            If ColToCopy.Count Then
                ZielCol.CopyPositionen(ColToCopy, EinfügenVorPos)
            End If
        End If
        Return True
    End Function
#End Region

#Region "ArtikelUGS_ToCollection"
    ''' <summary>
    ''' Builds positions from UGS records without inserting them anywhere. Sub-articles are read
    ''' only for the Projekt module. Without an ID list, all records are read in ID order. With a
    ''' list, each ID is read directly, IDs that are not found are skipped, and the result follows
    ''' the order of the list; an empty list gives an empty collection.
    ''' </summary>
    Public Shared Function ArtikelUGS_ToCollection(ByVal AufrufVonModul As Artikel.Daten.ArtikelSuche.AufrufModul, ByVal PCol As IProjektRegiePositionCollection, Optional ByVal ArtikelUGS_LangtextVonArtikelLesen As Boolean = True, Optional ByVal ArtikelUGSID As List(Of Integer) = Nothing) As Collection
        Dim P As New Artikel.Daten.Sätze.ArtikelUGS_Verarbeiten
        Dim Col As New Collection()
        P.LangTextAusArtikelStammLesen = ArtikelUGS_LangtextVonArtikelLesen
        P.UnterArtikelLesen = AufrufVonModul = Artikel.Daten.ArtikelSuche.AufrufModul.Projekt
        P.AufrufVonModul = AufrufVonModul
        P.opt_Sortierung = "ID"
        Dim objP As clsBaseProjektRegiePosition
        If ArtikelUGSID Is Nothing Then
            P.LeseArt = Artikel.Daten.Datenhandling_Tools.LeseArt.Erster
            If P.Lesen("") Then
                Do
                    P.LeseArt = Artikel.Daten.Datenhandling_Tools.LeseArt.Naechster
                    objP = PCol.CreatePosition(False)
                    objP.ReadFromArtikel(P, P.UnterArtikel.colUnterArtikel, P.DateiLinks.colArtikel_Bilder, P.Rohstoffe.colArtikel_Rohstoffe, True, True, True)
                    Col.Add(objP)
                    P.DateiLinks.colArtikel_Bilder.Clear()
                Loop While P.Lesen("")
            End If
        Else
            P.LeseArt = Artikel.Daten.Datenhandling_Tools.LeseArt.Wahlfrei
            For Each UGSID In ArtikelUGSID
                P.ID = UGSID
                If P.Lesen("") Then
                    objP = PCol.CreatePosition(False)
                    objP.ReadFromArtikel(P, P.UnterArtikel.colUnterArtikel, P.DateiLinks.colArtikel_Bilder, P.Rohstoffe.colArtikel_Rohstoffe, True, True, True)
                    Col.Add(objP)
                    P.DateiLinks.colArtikel_Bilder.Clear()
                End If
            Next
        End If
        Return Col
    End Function
#End Region

#Region "Pauschalpreise ausrechnen"
    Private blnPauschalArtikelDrucken As Boolean
    ''' <summary>
    ''' Setter raises a change notification; when False, PauschalpreiseEintragen clears every
    ''' position's flat-rate share.
    ''' </summary>
    Public Overridable Property PauschalArtikelDrucken As Boolean
        Get
            Return blnPauschalArtikelDrucken
        End Get
        Set(ByVal value As Boolean)
            blnPauschalArtikelDrucken = value
            Me.MyPropertyChanged("PauschalArtikelDrucken")
        End Set
    End Property

        ''' <summary>
        ''' Each run of normal positions is followed by flat-rate positions, and the absolute
        ''' flat-rate GP of that run is spread over the normal positions in proportion to their own
        ''' GP. The flat-rate total is weighted by the signed GP over the sum of absolute values, so
        ''' a negative GP gets a negative share. Example: A with GP 100 and B with GP 300, followed
        ''' by a flat-rate line with GP 200, get PauschalGP 50 and 150. The line type and Kennung
        ''' are classified through clsPositionCheck.
        ''' </summary>
        Protected Overridable Sub PauschalpreiseEintragen()
            Dim objP As clsBaseProjektRegiePosition
            Dim PauschalColumn As New Collection(Of clsBaseProjektRegiePosition)
            Dim ColToWork As New Collection(Of clsBaseProjektRegiePosition)
            Dim objPreqPos As New clsPositionCheck
            Dim dblPauschal, dblGPSumme As Double
            For i = 1 To Count
                objP = DirectCast(Item(i), clsBaseProjektRegiePosition)
                objPreqPos.SetKennung(objP.Zeilentyp, objP.Kennung)
                If Not PauschalArtikelDrucken Then
                    objP.UsePauschalpreisAnteil = False
                    Continue For
                End If
                ' Alternative, optional and ignored lines neither join a group nor end one.
                If objPreqPos.Alternativ OrElse objPreqPos.Eventual OrElse objPreqPos.Ignorieren Then
                ElseIf objPreqPos.Pauschal Then
                    ' Flat-rate lines before the first normal line are ignored, and only lines
                    ' with a price add to the flat-rate total.
                    If PauschalColumn.Count Then
                        If objP.IsPositionMitPreis Then
                            ColToWork.Add(objP)
                            dblPauschal += Math.Abs(objP.GP)
                        End If
                    End If
                Else
                    ' A normal line that comes after flat-rate lines closes the previous group,
                    ' and the shares are written. Normal lines without any flat-rate line after
                    ' them keep their previous flag.
                    If ColToWork.Count Then
                        If dblGPSumme <> 0 Then
                            For Each objWork In PauschalColumn
                                objWork.PauschalGP = dblPauschal * (objWork.GP / dblGPSumme)
                                objWork.UsePauschalpreisAnteil = True
                            Next
                        End If
                        dblPauschal = 0
                        dblGPSumme = 0
                        PauschalColumn.Clear()
                        ColToWork.Clear()
                    End If
                    PauschalColumn.Add(objP)
                    dblGPSumme += Math.Abs(objP.GP)
                End If
            Next
            ' Writes the shares of the last group, which no normal line closed.
            If ColToWork.Count Then
                If dblGPSumme <> 0 Then
                    For Each objWork In PauschalColumn
                        objWork.PauschalGP = dblPauschal * (objWork.GP / dblGPSumme)
                        objWork.UsePauschalpreisAnteil = True
                    Next
                End If
            End If
        End Sub
#End Region

#Region "XRechnung_BedingungenPrüfen"
        Private blnXRechnungBedingungenPruefen As Boolean
        ''' <summary>
        ''' Stores the flag and raises a change notification; it is not read in this class.
        ''' </summary>
        Public Overridable Property XRechnungBedingungenPruefen As Boolean
            Get
                Return blnXRechnungBedingungenPruefen
            End Get
            Set(ByVal value As Boolean)
                blnXRechnungBedingungenPruefen = value
                Me.MyPropertyChanged("XRechnungBedingungenPruefen")
            End Set
        End Property

#End Region

#Region "XRechnungMeldungen"
        ''' <summary>
        ''' Appends to the given list when one is passed, otherwise to a new one, and returns that
        ''' list, so the messages of several collections can be gathered in one list. Positions that
        ''' are alternative, optional or ignored, directly or through a parent, add no messages.
        ''' </summary>
        Public Function XRechnungMeldungen(Optional ByVal AddTo As List(Of clsPositionFehlerWarnung) = Nothing) As List(Of clsPositionFehlerWarnung)
            Dim Meldungen As List(Of clsPositionFehlerWarnung)
            If AddTo Is Nothing Then
                Meldungen = New List(Of clsPositionFehlerWarnung)
            Else
                Meldungen = AddTo
            End If
            For Each Pos As clsBaseProjektRegiePosition In Me.Items
                If Pos.AlternativAuchGeerbt OrElse Pos.EventualAuchGeerbt OrElse Pos.IgnorierenAuchGeerbt Then
                Else
                    Pos.AddToXRechnungenMeldungen(Meldungen)
                End If
            Next
            Return Meldungen
        End Function
#End Region

#Region "HKZBestellNrIndex"
    ''' <summary>
    ''' Lookup from HKZ plus order number to the positions that use them; built on first read.
    ''' </summary>
    Protected objHKZBestellNrIndex As SortedList(Of String, List(Of clsBaseProjektRegiePosition))
    Public ReadOnly Property HKZBestellNrIndex As SortedList(Of String, List(Of clsBaseProjektRegiePosition))
        Get
            If objHKZBestellNrIndex Is Nothing Then
                objHKZBestellNrIndex = GetHKZBestellNrIndex()
            End If
            Return objHKZBestellNrIndex
        End Get
    End Property

    ''' <summary>
    ''' Removes the position from the bucket of its old key and adds it to the bucket of its new
    ''' key, creating the bucket if needed and never adding it twice. A failed removal is swallowed,
    ''' and emptied buckets stay in place. The new key trims trailing spaces from the order number
    ''' only, while GetHKZBestellNrIndex uses both values untrimmed, so the keys match only when the
    ''' values have no trailing blanks. Unlike the full build, this does not check
    ''' IsPositionMitPreis.
    ''' </summary>
    Public Sub HKZBestellNrChanged(ByVal HKZAlt As String, ByVal BestellNrAlt As String, ByVal Pos As clsBaseProjektRegiePosition)
        Dim Col As List(Of clsBaseProjektRegiePosition)
        If HKZAlt.TrimEnd <> "" AndAlso BestellNrAlt.Trim <> "" AndAlso HKZBestellNrIndex.ContainsKey(HKZAlt & BestellNrAlt) Then
            Col = HKZBestellNrIndex(HKZAlt & BestellNrAlt)
            Try
                Col.Remove(Pos)
            Catch ex As Exception
            End Try
        End If

        If Pos.HKZ.TrimEnd <> "" AndAlso Pos.BestellNummer.TrimEnd <> "" Then
            Dim NewKey As String = Pos.HKZ & Pos.BestellNummer.TrimEnd

            If HKZBestellNrIndex.ContainsKey(NewKey) Then
                Col = HKZBestellNrIndex(NewKey)
            Else
                Col = New List(Of clsBaseProjektRegiePosition)
                HKZBestellNrIndex.Add(NewKey, Col)
            End If
            If Not Col.Contains(Pos) Then
                Col.Add(Pos)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts at the successor of the first element and indexes only positions with a price and a
    ''' non-blank HKZ and order number. The key is a plain concatenation, for example "AB" and "123"
    ''' give "AB123".
    ''' </summary>
    Public Function GetHKZBestellNrIndex() As SortedList(Of String, List(Of clsBaseProjektRegiePosition))
        Dim List As New SortedList(Of String, List(Of clsBaseProjektRegiePosition))
        Dim Col As List(Of clsBaseProjektRegiePosition)
        Dim Pos As clsBaseProjektRegiePosition
        Pos = First()
        Pos = Pos.NextPosition
        While Not Pos Is Nothing
            If Pos.IsPositionMitPreis AndAlso Pos.HKZ.Trim <> "" AndAlso Pos.BestellNummer.Trim <> "" Then
                Dim key As String = Pos.HKZ & Pos.BestellNummer
                If List.ContainsKey(key) Then
                    Col = List(key)
                Else
                    Col = New List(Of clsBaseProjektRegiePosition)
                    List.Add(key, Col)
                End If
                Col.Add(Pos)
            End If
            Pos = Pos.NextPosition
        End While
        Return List
    End Function
#End Region

#Region "OZIndex"
    ''' <summary>
    ''' Not built lazily: it stays Nothing until a derived class assigns objOZIndex, and OZChanged
    ''' and RefreshOZIndex do nothing until then.
    ''' </summary>
    Protected objOZIndex As SortedList(Of String, List(Of clsBaseProjektRegiePosition))
    Public ReadOnly Property OZIndex As SortedList(Of String, List(Of clsBaseProjektRegiePosition))
        Get
            Return objOZIndex
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the index, then raises XRechnung_OZEindeutig for every position under an old key
    ''' and, if that key still exists, for the positions now under it. Positions under keys that are
    ''' new only are not notified. Exceptions are swallowed.
    ''' </summary>
    Public Sub RefreshOZIndex()
        If objOZIndex Is Nothing Then
            Exit Sub
        End If
        Dim OldList = objOZIndex
        Dim objOzCol, objOzColNew As List(Of clsBaseProjektRegiePosition)
        objOZIndex = GetOZIndex()
        Try
            For i = 0 To OldList.Count - 1
                Dim kV As KeyValuePair(Of String, List(Of clsBaseProjektRegiePosition)) = OldList.ElementAt(i)
                objOzCol = kV.Value
                If objOZIndex.ContainsKey(kV.Key) Then
                    For Each Pos In objOzCol
                        Pos.PropertyChanged("XRechnung_OZEindeutig")
                    Next
                    objOzColNew = objOZIndex(kV.Key)
                    For Each PosNew In objOzColNew
                        PosNew.PropertyChanged("XRechnung_OZEindeutig")
                    Next
                Else
                    For Each Pos In objOzCol
                        Pos.PropertyChanged("XRechnung_OZEindeutig")
                    Next

                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Like the HKZ lookup, this starts after the first element. The key is the OZ without trailing
    ''' spaces, so "1.2 " and "1.2" share a bucket, while leading spaces stay part of the key.
    ''' </summary>
    Public Function GetOZIndex() As SortedList(Of String, List(Of clsBaseProjektRegiePosition))
        Dim List As New SortedList(Of String, List(Of clsBaseProjektRegiePosition))
        Dim Col As List(Of clsBaseProjektRegiePosition)
        Dim Pos As clsBaseProjektRegiePosition
        Pos = First()
        Pos = Pos.NextPosition
        While Not Pos Is Nothing
            If Pos.OZ.Trim <> "" Then
                If List.ContainsKey(Pos.OZ.TrimEnd) Then
                    Col = List(Pos.OZ.TrimEnd)
                Else
                    Col = New List(Of clsBaseProjektRegiePosition)
                    List.Add(Pos.OZ.TrimEnd, Col)
                End If
                Col.Add(Pos)
            End If
            Pos = Pos.NextPosition
        End While
        Return List
    End Function

    ''' <summary>
    ''' Keeps the duplicate-OZ flags current. When a bucket drops to one position, that position is
    ''' cleared and checked again. When a bucket holds two or more, all of them are flagged and
    ''' checked. Example: X and Y share "01.02" and Y changes to "01.03", so X is cleared and Y
    ''' stands alone. A blank new OZ only removes the position.
    ''' </summary>
    Public Sub OZChanged(ByVal OZAlt As String, ByVal Pos As clsBaseProjektRegiePosition)
        Dim Col As List(Of clsBaseProjektRegiePosition)
        If OZIndex IsNot Nothing Then
            If OZAlt.TrimEnd <> "" AndAlso OZIndex.ContainsKey(OZAlt.TrimEnd) Then
                Col = objOZIndex(OZAlt.TrimEnd)
                Try
                    Col.Remove(Pos)
                    Pos.IsGleicheOZPosition = False
                    If Col.Count = 1 Then
                        Dim Pos1 = Col.First
                        Pos1.IsGleicheOZPosition = False
                        Pos1.PositionPrüfen()
                        Pos1 = Nothing
                    End If
                Catch ex As Exception
                End Try
            End If
            If Pos.OZ.TrimEnd <> "" Then
                If objOZIndex.ContainsKey(Pos.OZ.TrimEnd) Then
                    Col = objOZIndex(Pos.OZ.TrimEnd)
                Else
                    Col = New List(Of clsBaseProjektRegiePosition)
                    objOZIndex.Add(Pos.OZ.TrimEnd, Col)
                End If
                If Not Col.Contains(Pos) Then
                    Col.Add(Pos)
                End If
                If Col.Count > 1 Then
                    For Each Pos1 In Col
                        Pos1.IsGleicheOZPosition = True
                        Pos1.PositionPrüfen()
                    Next
                Else
                    Pos.IsGleicheOZPosition = False
                    Pos.PositionPrüfen()
                End If
            End If
        End If
    End Sub
#End Region

End Class
