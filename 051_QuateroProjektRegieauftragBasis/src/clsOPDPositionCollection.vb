' Adapts the generic position collection to OPD import and export. The database-oriented overrides
' do nothing or return fixed values, and the interface members report constant defaults. Copy and
' move first pass the incoming collection through LeereAuftragPosLöschen, which drops empty or
' flagged positions and any already present by LfdZaehler. AfterCopyPosition carries LfdZaehler
' over to the copy, so later comparisons still match. Each instance carries its own export options
' and a reference to the owning clsOPDImportExport, which CreateCollection passes on.
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports Microsoft.VisualBasic

Public Class clsOPDPositionCollection
    Inherits clsBasePositionCollection
    Implements IProjektRegiePositionCollection

    ''' <summary>
    ''' The options object loads its switches from the Vorgaben table in its constructor, so every
    ''' new collection, including those from CreateCollection, queries the database.
    ''' </summary>
    Public Property AuftragPositionenUebernahmeOptionen() As New clsOPDExportOptionen

    Public Sub New(ByVal ParentUGSImportExport As clsOPDImportExport)
        MyBase.New()
        ParentOPDImportExport = ParentUGSImportExport
    End Sub

#Region "IProjektRegiePositionCollection"

    ''' <summary>
    ''' Keeping the original LfdZaehler lets LeereAuftragPosLöschen recognise positions that were
    ''' copied in earlier.
    ''' </summary>
    Protected Overrides Sub AfterCopyPosition(ByVal OrigPosition As Quatero.Basis.Datentypen.clsBasePosition, ByVal CopyPos As Quatero.Basis.Datentypen.clsBasePosition)
        DirectCast(CopyPos, clsBaseProjektRegiePosition).LfdZaehler = CType(OrigPosition, clsBaseProjektRegiePosition).LfdZaehler
    End Sub
    ''' <summary>
    ''' Only the position list and the insertion point reach the base; Kopieroptionen and
    ''' OZNeuBerechnen are not used, so the values Insert passes have no effect.
    ''' </summary>
    Public Overrides Sub CopyPositionen(ByVal PosToCopyCol As Microsoft.VisualBasic.Collection, ByVal EinfügenVor As clsBaseProjektRegiePosition, ByVal Kopieroptionen As ProjektRegieGlobals.TypPositionKopieroptionen, ByVal OZNeuBerechnen As Boolean)
        MyBase.CopyPositionen(PosToCopyCol, EinfügenVor)

    End Sub
    Public Overrides Function GetMWSTSatz(AMWSTID As Byte) As Double
        Throw New System.NotImplementedException()
    End Function
    ''' <summary>
    ''' A Visual Basic Collection is 1-based, hence Items(1) and Items(Count()) in First and Last;
    ''' on an empty collection those indexes are out of range.
    ''' </summary>
    Public Overrides Function CreateItemsCollection() As Object
        Return New Microsoft.VisualBasic.Collection
    End Function

    Public Property ParentOPDImportExport() As clsOPDImportExport
    Public Overrides Function First() As Quatero.Basis.Datentypen.clsBasePosition
        Return Items(1)
    End Function
    Public Overrides Function Last() As Quatero.Basis.Datentypen.clsBasePosition
        Return Items(Count())
    End Function
    ''' <summary>
    ''' Filters the collection about to be copied or moved, in place, in three passes. Items that
    ''' cast to clsBaseProjektRegiePosition are dropped when BestellNummer is empty. Only items that
    ''' do not cast are tried as clsOPDPosition and dropped when InfoFlag is 1.
    ''' </summary>
    Private Sub LeereAuftragPosLöschen(ByVal C As Collection)
        Dim AuftragPos As clsBaseProjektRegiePosition
        Dim OPDPos As clsOPDPosition
        Dim Index As Integer
        Dim L As Integer
        Dim Exists As Boolean
        Dim RemoveFromC As Collection
        Dim RC As Integer

        L = C.Count
        ' Walking backwards means a removal only shifts items already checked.
        For Index = L To 1 Step -1
            AuftragPos = TryCast(C(Index), clsBaseProjektRegiePosition)
            If AuftragPos IsNot Nothing Then
                If AuftragPos.BestellNummer = "" Then
                    C.Remove(Index)
                End If
            Else
                OPDPos = TryCast(C(Index), clsOPDPosition)
                If OPDPos IsNot Nothing Then
                    If OPDPos.InfoFlag = 1 Then
                        C.Remove(Index)
                    End If
                End If
            End If
        Next
        ' The second pass records the index of each remaining item whose LfdZaehler matches any
        ' position already in this collection. Exit For records each index once, and the indices
        ' are collected in ascending order.
        Exists = False
        RemoveFromC = New Collection
        For Index = 1 To C.Count
            AuftragPos = C(Index)
            Exists = False
            For Each P As clsBaseProjektRegiePosition In Items
                If AuftragPos.LfdZaehler = P.LfdZaehler Then
                    RemoveFromC.Add(Index)
                    Exit For
                End If
            Next
        Next
        ' Each removal moves later items down one place, so the stored index is reduced by the
        ' count already removed. With indices 2 and 5, item 2 goes first, then index 4, which now
        ' holds the former item 5.
        RC = 0
        For Each RI In RemoveFromC
            C.Remove(RI - RC)
            RC += 1
        Next
    End Sub
    ''' <summary>
    ''' OPD positions are valid only with InfoFlag 0 or 4, so one with InfoFlag 1 is rejected; other
    ''' positions follow the base rule.
    ''' </summary>
    Protected Overrides Function ValidForSelected1(ByVal P As clsBaseProjektRegiePosition) As Boolean
        Dim OPDP As clsOPDPosition

        OPDP = TryCast(P, clsOPDPosition)
        If OPDP IsNot Nothing Then
            Return OPDP.InfoFlag = 0 OrElse OPDP.InfoFlag = 4
        Else
            Return MyBase.ValidForSelected1(P)
        End If
    End Function

    ''' <summary>
    ''' Copy and move share the same filtering of the incoming collection.
    ''' </summary>
    Protected Overrides Sub BeforeCopyPositionen(ByVal C As Collection, ByVal EinfügenVor As Quatero.Basis.Datentypen.clsBasePosition)
        LeereAuftragPosLöschen(C)
    End Sub
    Protected Overrides Sub BeforeMovePositionen(ByVal C As Collection)
        LeereAuftragPosLöschen(C)
    End Sub
    Public Overrides Function CreateCollection() As clsBasePositionCollection
        Return New clsOPDPositionCollection(ParentOPDImportExport)
    End Function

    Public Property ErweiterteUGS() As Boolean
        Get
            Return _ErweiterteUGS
        End Get
        Set(ByVal Value As Boolean)
            _ErweiterteUGS = Value
        End Set
    End Property
    Private _ErweiterteUGS As Boolean

    Public Function ContainsBaseAuftragPosition(ByVal P As clsBaseProjektRegiePosition) As Boolean
        Dim ImpExpSatz As clsBaseImportExportSatz

        If P IsNot Nothing Then
            For Each ImpExpSatz In Items
                If ImpExpSatz.AuftragPosition IsNot Nothing Then
                    If ImpExpSatz.Equals(P) Then
                        Return True
                    End If
                End If
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' New positions are numbered one past the current count, so a collection of 3 creates position
    ''' 4; the overloads below ignore their argument and create the same position.
    ''' </summary>
    Public Overrides Function CreatePosition() As Quatero.Basis.Datentypen.clsBasePosition
        Return New clsOPDPosition(Me, Count() + 1, "")
    End Function
    Public Overrides Function CreatePosition(ByVal CreateNewDataRow As Boolean) As Quatero.Basis.Datentypen.clsBasePosition
        Return CreatePosition()
    End Function
    Public Overrides Function CreatePosition(ByVal objRow As System.Data.DataRow) As Quatero.Basis.Datentypen.clsBasePosition
        Return CreatePosition()
    End Function

    ''' <summary>
    ''' No database work happens: this returns Nothing, and SaveDataTableToDB,
    ''' StrukturdatenAktualisieren and DeleteFromDataTable are empty.
    ''' </summary>
    Public Overrides Function InsertPositionInDB(ByVal LfdNummer() As String, ByVal Zeilentyp As Integer) As System.Collections.ObjectModel.Collection(Of Quatero.Basis.Datentypen.clsBasePosition)
        Return Nothing
    End Function

    ''' <summary>
    ''' Follows NextPosition from the first position and gives the nth position FormatLfdNummer(n),
    ''' so the third gets FormatLfdNummer(3). LfdNummer is assigned only when it differs, which
    ''' leaves unchanged positions untouched.
    ''' </summary>
    Public Overrides Sub NeuNummerieren()
        Dim Pos As clsBaseProjektRegiePosition
        Dim neuerSortwert As Integer
        Dim strLfdNummer As String

        If Items.Count > 0 Then
            Pos = CType(Me(0), clsBaseProjektRegiePosition)
            neuerSortwert = 1
            Do Until Pos Is Nothing
                strLfdNummer = FormatLfdNummer(neuerSortwert)
                If Pos.LfdNummer <> strLfdNummer Then Pos.LfdNummer = strLfdNummer
                neuerSortwert = neuerSortwert + 1
                Pos = Pos.NextPosition()
            Loop
        End If
    End Sub
    Public Overrides Sub SaveDataTableToDB()
    End Sub
    Public Overrides Sub StrukturdatenAktualisieren(ByVal StartPos As String)

    End Sub
    ''' <summary>
    ''' Löscht die Angaben über eine Position vom Provider bzw. der Datenbank
    ''' </summary>
    Public Overrides Sub DeleteFromDataTable(ByVal Pos As Quatero.Basis.Datentypen.clsBasePosition)
        ' Nichts tun
    End Sub
    ''' <summary>
    ''' Prüft, ob die Position mit dem DataRow übereinstimmt
    ''' </summary>
    ''' <param name="Pos">Die einzige im DataRow eingetragene Position</param>
    ''' <param name="Row">Datarow (aus dem DataTable 'Zeilen')</param>
    Public Overrides Function PosEqualsDataRow(ByVal Pos As Quatero.Basis.Datentypen.clsBasePosition, ByVal Row As System.Data.DataRow) As Boolean
        ' Returns True for any pair without looking at either argument.
        Return True
    End Function
    Public Overrides ReadOnly Property AnzahlDummyZeilen() As Integer
        Get
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' These interface getters return constants: an empty AuftragNr, AllowPosAppend True, False for
    ''' the flags, 0 for the numbers and Nothing for HKZBestellNrIndex.
    ''' </summary>
    Private Property IProjektRegiePositionCollection_AuftragNr() As String Implements IProjektRegiePositionCollection.AuftragNr
        Get
            Return ""
        End Get
        Set(ByVal value As String)
            Throw New NotImplementedException
        End Set
    End Property
    Private ReadOnly Property IProjektRegiePositionCollection_AllowPosAppend() As Boolean Implements IProjektRegiePositionCollection.AllowPosAppend
        Get
            Return True
        End Get
    End Property
    Public Property UseArbeitswerte() As Boolean Implements IProjektRegiePositionCollection.UseArbeitswerte
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            Throw New NotImplementedException
        End Set
    End Property
    Public Property MinutenProArbeitswert() As Double Implements IProjektRegiePositionCollection.MinutenProArbeitswert
        Get
            Return 0
        End Get
        Set(ByVal value As Double)
            Throw New NotImplementedException
        End Set
    End Property
    Public Property RohstoffeKalkulieren() As Boolean Implements IProjektRegiePositionCollection.RohstoffeKalkulieren
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            Throw New NotImplementedException
        End Set
    End Property
    Public ReadOnly Property VorgangArt() As Byte Implements IProjektRegiePositionCollection.VorgangArt
        Get
            Return 0
        End Get
    End Property
    Public Property PreisProArbeitswert() As Double Implements IProjektRegiePositionCollection.PreisProArbeitswert
        Get
            Return 0
        End Get
        Set(ByVal value As Double)
            Throw New NotImplementedException
        End Set
    End Property
    ''' <summary>
    ''' XRechnungBedingungenPruefen and OZIndex pass straight through to the base.
    ''' </summary>
    Public Overrides Property XRechnungBedingungenPruefen() As Boolean Implements IProjektRegiePositionCollection.XRechnungBedingungenPruefen
        Get
            Return MyBase.XRechnungBedingungenPruefen
        End Get
        Set(ByVal value As Boolean)
            MyBase.XRechnungBedingungenPruefen = value
        End Set
    End Property
    Public ReadOnly Property OZIndex() As Collections.Generic.SortedList(Of String, Collections.Generic.List(Of clsBaseProjektRegiePosition)) Implements IProjektRegiePositionCollection.OZIndex
        Get
            Return MyBase.OZIndex
        End Get
    End Property
    Private ReadOnly Property IProjektRegiePositionCollection_HKZBestellNrIndex() As Global.System.Collections.Generic.SortedList(Of String, Global.System.Collections.Generic.List(Of clsBaseProjektRegiePosition)) Implements IProjektRegiePositionCollection.HKZBestellNrIndex
        Get
            Return Nothing
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Widening EinfügenVor to clsBasePosition makes overload resolution pick the base signature
    ''' instead of calling this method again.
    ''' </summary>
    Public Overloads Sub CopyPositionen(ByVal PosToCopyCol As Collection, ByVal EinfügenVor As clsBaseProjektRegiePosition) Implements IProjektRegiePositionCollection.CopyPositionen
        Me.CopyPositionen(PosToCopyCol, CType(EinfügenVor, Quatero.Basis.Datentypen.clsBasePosition))
    End Sub

    ''' <summary>
    ''' The flag is passed on, but CreatePosition(Boolean) ignores it.
    ''' </summary>
    Private Function IProjektRegiePositionCollection_CreatePosition(ByVal NewRow As Boolean) As clsBaseProjektRegiePosition Implements IProjektRegiePositionCollection.CreatePosition
        Return CreatePosition(NewRow)
    End Function

    ''' <summary>
    ''' Wraps the array in a Visual Basic Collection, keeping its order, and routes it through the
    ''' four-argument CopyPositionen.
    ''' </summary>
    Public Overloads Sub Insert(ByVal E() As clsBaseProjektRegiePosition, ByVal EinfügenVor As clsBaseProjektRegiePosition) Implements IProjektRegiePositionCollection.Insert
        Dim PosToCopyColl As New Microsoft.VisualBasic.Collection()

        For Each P As clsBaseProjektRegiePosition In E
            PosToCopyColl.Add(P)
        Next
        CopyPositionen(PosToCopyColl, EinfügenVor, ProjektRegieGlobals.TypPositionKopieroptionen.AllesKopieren, False)
    End Sub

    Public Function CreateUnterposCollection(ByVal ParentPos As clsBaseProjektRegiePosition) As clsBasePositionCollection Implements IProjektRegiePositionCollection.CreateUnterposCollection
        Throw New NotImplementedException
    End Function

End Class
