' Keeps the in-memory collection of UGS import/export records and adapts the shared
' position-collection logic to it. Items live in a 1-based Collection, and new records are created
' as clsUGSSatz_A. Before positions are copied or moved in, LeereAuftragPosLöschen filters the
' incoming set. It drops incomplete positions, A-records with InfoFlag 1, and entries whose
' LfdZaehler already occurs here. The database-facing overrides do no database work, and
' renumbering walks the NextPosition chain.
Option Compare Text
Option Explicit On
Imports System.ComponentModel
Imports Quatero.Basis.Sprachressourcen
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports System.Collections.ObjectModel
Public Class clsUGSPositionCollection
    Inherits clsBasePositionCollection

    ''' <summary>
    ''' Carries the LfdZaehler over to the copy, so the counter that LeereAuftragPosLöschen uses to
    ''' spot entries already present survives copying.
    ''' </summary>
    Protected Overrides Sub AfterCopyPosition(OrigPosition As clsBasePosition, CopyPos As clsBasePosition)
        CType(CopyPos, clsBaseProjektRegiePosition).LfdZaehler = CType(OrigPosition, clsBaseProjektRegiePosition).LfdZaehler
    End Sub

    ''' <summary>
    ''' Delegates to the two-argument base overload, which performs the copy and calls the
    ''' Before/After hooks of this class.
    ''' </summary>
    Public Overrides Sub CopyPositionen(PosToCopyCol As Collection, EinfügenVor As clsBaseProjektRegiePosition,
                                        Kopieroptionen As ProjektRegieGlobals.TypPositionKopieroptionen, OZNeuBerechnen As Boolean)
        MyBase.CopyPositionen(PosToCopyCol, EinfügenVor)
    End Sub

    Public Overrides Function GetMWSTSatz(AMWSTID As Byte) As Double
        Throw New System.NotImplementedException()
    End Function

    Public Overrides Function CreateItemsCollection() As Object
        Return New Collection
    End Function

    Public Property AuftragPositionenUebernahmeOptionen As clsUGSExportOptionen

    Public Property ParentUGSImportExport As clsUGSImportExport

    Public Overrides Function First() As clsBasePosition
        ' Items is the Collection from CreateItemsCollection and is 1-based, so index 1 is the
        ' first record and Count the last; both need a non-empty collection.
        Return Me.Items(1)
    End Function

    Public Overrides Function Last() As clsBasePosition
        Return Me.Items(Count)
    End Function

    ''' <summary>
    ''' Prunes C in place before it is copied or moved into this collection.
    ''' </summary>
    Private Sub LeereAuftragPosLöschen(C As Collection)
        ' Walks backwards so that removing index X does not shift the entries still to be visited.
        For X As Integer = C.Count To 1 Step -1
            Dim P As clsBaseProjektRegiePosition = TryCast(C.Item(X), clsBaseProjektRegiePosition)
            If P IsNot Nothing Then
                ' Option Compare Text makes these comparisons case-insensitive; a position missing
                ' either HKZ or BestellNummer is dropped.
                If P.HKZ = "" OrElse P.BestellNummer = "" Then
                    C.Remove(X)
                End If
            Else
                Dim OlmaRA As clsUGSSatz_A = TryCast(C.Item(X), clsUGSSatz_A)
                If OlmaRA IsNot Nothing Then
                    If OlmaRA.InfoFlag = 1 Then
                        C.Remove(X)
                    End If
                End If
            End If
        Next
        ' Second pass records the 1-based indices of entries whose LfdZaehler matches any item
        ' already in this collection.
        Dim Gefunden As Boolean = False
        Dim Col As New Collection
        For X As Integer = 1 To C.Count
            Dim Pos As clsBaseProjektRegiePosition = C.Item(X)
            Gefunden = False
            For Each CheckPos As clsBaseProjektRegiePosition In Items
                If Pos.LfdZaehler = CheckPos.LfdZaehler Then
                    Col.Add(X)
                    Exit For
                End If
            Next
        Next
        ' The indices in Col ascend, so each earlier removal shifts later ones down by one. For
        ' example, Col = {2, 5} removes 2, then 5 - 1 = 4, which is the former entry 5.
        Dim n As Integer = 0
        For Each X In Col
            C.Remove(X - n)
            n += 1
        Next
    End Sub

    Protected Overrides Function ValidForSelected1(P As clsBaseProjektRegiePosition) As Boolean
        Dim RPos As clsUGSSatz_A = TryCast(P, clsUGSSatz_A)
        If RPos IsNot Nothing Then
            ' A-records qualify only with InfoFlag 0 or 4; every other position type falls back to
            ' the base rule.
            Return RPos.InfoFlag = 0 OrElse RPos.InfoFlag = 4
        End If
        Return MyBase.ValidForSelected1(P)
    End Function

    ''' <summary>
    ''' Bei Auftragspos, die nicht Artikelverweis oder PM ist, wenn Kopfpos tiefer als Auftragpos eingefügt werden,
    ''' Auftragpos aus der Collection löschen
    ''' </summary>
    Protected Overrides Sub BeforeCopyPositionen(C As Collection, EinfügenVor As clsBasePosition)
        LeereAuftragPosLöschen(C)
    End Sub

    ''' <summary>
    ''' Bei Auftragspos, die nicht Artikelverweis oder PM ist, wenn Kopfpos tiefer als Auftragpos eingefügt werden,
    ''' Auftragpos aus der Collection löschen
    ''' </summary>
    Protected Overrides Sub BeforeMovePositionen(C As Collection)
        LeereAuftragPosLöschen(C)
    End Sub

    ''' <summary>
    ''' Passes the same ParentUGSImportExport on, so derived collections report to the same
    ''' import/export owner.
    ''' </summary>
    Public Overrides Function CreateCollection() As clsBasePositionCollection
        Return New clsUGSPositionCollection(Me.ParentUGSImportExport)
    End Function

    Public Property ErweiterteUGS As Boolean

    ''' <summary>
    ''' Returns False for Nothing. Otherwise it returns True only if P itself is one of the records
    ''' here that has an AuftragPosition set.
    ''' </summary>
    Public Function ContainsBaseAuftragPosition(P As clsBaseProjektRegiePosition) As Boolean
        If Not P Is Nothing Then
            For Each Sz As clsBaseImportExportSatz In Me.Items
                If Sz.AuftragPosition IsNot Nothing Then
                    If CType(Sz, Object).Equals(CType(P, Object)) Then
                        Return True
                    End If
                End If
            Next
        End If
        Return False
    End Function

    Public Overrides Function CreatePosition() As clsBasePosition
        ' The new record is numbered Count + 1, one past the current last record, and starts from
        ' an empty line string.
        Return New clsUGSSatz_A(CType(Me, clsBasePositionCollection), Count + 1, "")

    End Function

    ''' <summary>
    ''' Both overloads ignore their argument, because records are never backed by a DataRow.
    ''' </summary>
    Public Overrides Function CreatePosition(CreateNewDataRow As Boolean) As clsBasePosition
        Return CreatePosition()
    End Function

    Public Overrides Function CreatePosition(objRow As DataRow) As clsBasePosition
        Return CreatePosition()
    End Function

    Public Overrides Function InsertPositionInDB(LfdNummer() As String, Zeilentyp As Integer) As Collection(Of clsBasePosition)
        Return Nothing
    End Function

    Public Overrides Sub NeuNummerieren()
        If Me.Items.Count > 0 Then
            ' Starts at the first record and follows NextPosition until Nothing, numbering 1, 2,
            ' 3… through FormatLfdNummer.
            Dim Pos As clsBaseProjektRegiePosition = Me.Item(0)
            Dim HSNummer As String
            Dim X As Integer = 1
            While Pos IsNot Nothing
                HSNummer = Me.FormatLfdNummer(X)
                ' Assigns only when the formatted number differs, so records already in order are
                ' left untouched.
                If Pos.LfdNummer <> HSNummer Then
                    Pos.LfdNummer = HSNummer
                End If
                X += 1
                Pos = Pos.NextPosition
            End While
        End If
    End Sub

    ''' <summary>
    ''' This method and the overrides that follow perform no database work and return fixed values;
    ''' records exist only in memory and in the exported file.
    ''' </summary>
    Public Overrides Sub SaveDataTableToDB()
        Exit Sub
    End Sub

    Public Overrides Sub StrukturdatenAktualisieren(ByVal StartPos As String)
        Exit Sub

    End Sub

    Public Overrides Sub DeleteFromDataTable(Pos As clsBasePosition)
        Exit Sub

    End Sub

    Public Overrides Function PosEqualsDataRow(Pos As clsBasePosition, Row As DataRow) As Boolean
        Return True
    End Function


    Public Overrides ReadOnly Property AnzahlDummyZeilen As Integer
        Get
            Return 0
        End Get
    End Property

    Sub New(ParentUGSImportExport As clsUGSImportExport)
        MyBase.New()
        ' Every collection starts with fresh default export options.
        AuftragPositionenUebernahmeOptionen = New clsUGSExportOptionen
        Me.ParentUGSImportExport = ParentUGSImportExport
    End Sub
End Class
