' Holds the UGL export records of a parent clsUGLImportExportModel as an observable item list, and
' turns copied project positions into numbered export records. CopyPositionen prepares the input:
' it may first create a V record, then drops positions whose LfdZaehler is already present, may
' expand positions into their sub-positions, and passes the rest to the base copy. The counter
' intMaxZaehler is shared between CopyPositionen, which raises it to the highest existing
' LfdZaehler, and AfterCopyPosition, which increments it to number each copy and writes the padded
' PosNrHW that LfdZaehlerVorhanden later reads back. ItemsSelected1 rebuilds the selection on each
' read, collapsing comment records that share keys with the preceding kept record and flagging
' package ends. Property changes are published through the INotifyPropertyChanged event, and any
' change to the item list refreshes DetailsExportierenEnabled.
Option Compare Text
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.ComponentModel
Imports System.Windows.Controls
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets.tblLaum_Positionen

Public Class clsUGLPositionCollection
    Inherits clsBasePositionCollection
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Backing field for DetailsExportieren; the property setter also notifies
    ''' DetailsExportierenEnabled so the two bound values stay in step.
    ''' </summary>
    Private blnDetailsExportieren As Boolean = False
    Public Property KurztextExportieren As Boolean = False
    ''' <summary>
    ''' Highest LfdZaehler handed out so far; it is only raised in CopyPositionen and incremented in
    ''' AfterCopyPosition and is never lowered, so later copies keep numbering above earlier ones.
    ''' </summary>
    Private intMaxZaehler As Integer = 0

    Public Overrides Function GetMWSTSatz(ByVal AMWSTID As Byte) As Double
        Throw New NotImplementedException
    End Function
    ''' <summary>
    ''' This overload ignores the copy options and OZNeuBerechnen and runs the two-argument
    ''' overload.
    ''' </summary>
    Public Overrides Sub CopyPositionen(ByVal PosToCopyCol As Collection, ByVal EinfügenVor As clsBaseProjektRegiePosition, ByVal Kopieroptionen As ProjektRegieGlobals.TypPositionKopieroptionen, ByVal OZNeuBerechnen As Boolean)
        CopyPositionen(PosToCopyCol, EinfügenVor)
    End Sub
    Public Property DetailsExportieren As Boolean
        Get
            Return blnDetailsExportieren
        End Get
        Set(value As Boolean)
            blnDetailsExportieren = value
            MyPropertyChanged("DetailsExportieren")
            MyPropertyChanged("DetailsExportierenEnabled")
        End Set
    End Property
    ''' <summary>
    ''' True only while the collection is empty; ItemsCollectionChanged re-raises this name on every
    ''' list change so a binding re-reads it.
    ''' </summary>
    Public ReadOnly Property DetailsExportierenEnabled As Boolean
        Get
            Return Me.Count = 0
        End Get
    End Property
    Public Overrides Sub CopyPositionen(PosToCopyCol As Microsoft.VisualBasic.Collection, EinfügenVor As Quatero.Basis.Datentypen.clsBasePosition)
        Dim blnDopp As Boolean = False
        ' When the parent has no header lines yet, the first element of the incoming collection
        ' (VB Collection indices start at 1) is used to create the V record before any position is
        ' copied.
        If ParentUGLImportExport.Kopfzeilen.Count = 0 Then
            If TypeOf PosToCopyCol(1) Is clsBaseProjektRegiePosition Then
                ParentUGLImportExport.CreateVSatz(PosToCopyCol(1))
            End If
        End If

        Dim PosFinalCol As New Collection

        ' Zähler hochziehen
        For Each Item As clsBaseProjektRegiePosition In Items
            If Item.LfdZaehler > intMaxZaehler Then intMaxZaehler = Item.LfdZaehler
        Next


        ' A position counts as a duplicate when any existing item has the same LfdZaehler;
        ' duplicates are skipped entirely, including their sub-positions.
        For Each Pos As clsBaseProjektRegiePosition In PosToCopyCol
            blnDopp = False
            For Each PosAlt As clsBaseProjektRegiePosition In Items
                If Pos.LfdZaehler = PosAlt.LfdZaehler Then
                    blnDopp = True
                    Exit For
                End If
            Next
            If Not blnDopp Then
                ' Unterposition ist noch nicht vorhanden, alle Unterpositionen eintragen
                If Pos.HatUnterPos AndAlso ParentUGLImportExport.OptionenModel.UnterposAusgeben <> clsUGSExportOptionen.TypUGSExportOption.Nie Then
                    For Each UPos As clsBaseProjektRegiePosition In Pos.Unterpositionen.Items
                        PosFinalCol.Add(UPos)
                    Next
                Else
                    PosFinalCol.Add(Pos)
                End If
            End If
        Next
        ' The base copy and RenumberDB run only when something is left after filtering, but the
        ' parent is notified about ShowVorlaufFelder in every case.
        If PosFinalCol.Count > 0 Then
            MyBase.CopyPositionen(PosFinalCol, EinfügenVor)
            RenumberDB()
        End If

        ParentUGLImportExport.PropertyChanged("ShowVorlaufFelder")
    End Sub
    Public Overrides Sub RenumberDB()
        For Each Item As clsBaseImportExportSatz In Items
            If InStr(Item.GetType.ToString, "clsUGLSatz_", CompareMethod.Text) > 0 Then
                Try

                Catch ex As Exception
                End Try
            End If
        Next
    End Sub
    Public Property AuftragPositionenUebernahmeOptionen As clsUiUGLExportOptionen

    Public Property ParentUGLImportExport As clsUGLImportExportModel
    ''' <summary>
    ''' Gibt an, ob die Langtexte als Kommentar in die POT-Sätze geschrieben werden sollen
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private blnLangtextInPOT As Boolean = True
    ''' <summary>
    ''' Setter stores the value and raises the change for LangtextInPOT.
    ''' </summary>
    Public Property LangtextInPOT As Boolean
        Get
            Return blnLangtextInPOT
        End Get
        Set(value As Boolean)
            blnLangtextInPOT = value
            MyPropertyChanged("LangtextInPOT")
        End Set
    End Property
    ''' <summary>
    ''' Both read by fixed index (0 and Count - 1) instead of searching, so they rely on the
    ''' collection holding at least one item.
    ''' </summary>
    Public Overrides Function First() As Quatero.Basis.Datentypen.clsBasePosition
        Return Items(0)
    End Function
    Public Overrides Function Last() As Quatero.Basis.Datentypen.clsBasePosition
        Return Items(Me.Count - 1)
    End Function

    ''' <summary>
    ''' Walks backwards so that removing by index does not shift items that are still to be visited.
    ''' </summary>
    Private Sub LeereAuftragPosLöschen(ByVal C As Collection)
        Dim i As Integer

        For i = C.Count To 1 Step -1
            Dim objSatz As clsBaseProjektRegiePosition = TryCast(C(i), clsBaseProjektRegiePosition)
            If objSatz IsNot Nothing Then
                ' nur bei POA-Sätzen löschen
                If objSatz.HKZ = "" OrElse objSatz.BestellNummer = "" Then
                    C.Remove(i)
                End If
            Else
                Dim objSatz_P As clsUGLSatz_P = TryCast(C(i), clsUGLSatz_P)
                If objSatz_P IsNot Nothing Then
                    ' A P record is removed when its InfoFlag is 1.
                    If objSatz_P.InfoFlag = 1 Then
                        C.Remove(i)
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' P records may join the selection only with InfoFlag 0 or 4; every other record type uses the
    ''' base rule.
    ''' </summary>
    Protected Overrides Function ValidForSelected1(P As clsBaseProjektRegiePosition) As Boolean
        Dim objSatz_P As clsUGLSatz_P = TryCast(P, clsUGLSatz_P)
        If objSatz_P IsNot Nothing Then
            Return objSatz_P.InfoFlag = 0 OrElse objSatz_P.InfoFlag = 4
        End If
        Return MyBase.ValidForSelected1(P)
    End Function


    Public Property IsErweiterteUGL As Boolean

    Private strKopfNummer As String

    Public Property KopfNummer As String
        Get
            Return strKopfNummer
        End Get
        Set(value As String)
            strKopfNummer = value
            MyPropertyChanged("KopfNummer")
        End Set
    End Property

    Private PositionenVorCopyMoveMarkieren As ObservableCollection(Of clsBaseProjektRegiePosition)

    ''' <summary>
    ''' Runs the base preparation first, then LöschungenVorCopyMove with no collection for deleted
    ''' entries.
    ''' </summary>
    Protected Overrides Sub BeforeCopyPositionen(c As Collection, EinfügenVor As Quatero.Basis.Datentypen.clsBasePosition)
        MyBase.BeforeCopyPositionen(c, EinfügenVor)
        LöschungenVorCopyMove(c, Nothing)
    End Sub
    ''' <summary>
    ''' Every copy gets the next counter; for a P record copied from a project position, PosNrHW is
    ''' set to that counter padded to ten digits (8 becomes "0000000008") before the POT records are
    ''' generated from the original.
    ''' </summary>
    Protected Overrides Sub AfterCopyPosition(OrigPosition As Quatero.Basis.Datentypen.clsBasePosition, CopyPos As Quatero.Basis.Datentypen.clsBasePosition)
        intMaxZaehler += 1
        CType(CopyPos, clsBaseProjektRegiePosition).LfdZaehler = intMaxZaehler
        If TypeOf CopyPos Is clsUGLSatz_P Then
            Dim Satz As clsUGLSatz_P = CopyPos
            ' POT-Sätze ergänzen
            If TypeOf OrigPosition Is clsBaseProjektRegiePosition Then
                ' POT-Sätze aktualisieren
                CopyPos.objRow("PosNrHW") = Format(CType(CopyPos, clsBaseProjektRegiePosition).LfdZaehler, StrDup(10, "0"))

                Satz.AuftragPositionPOTSätzeErzeugen(OrigPosition, CopyPos)
            End If
        Else
        End If
    End Sub
    ''' <summary>
    ''' Counts only P records; address, end and other record types are not included.
    ''' </summary>
    Public Function CountPOA() As Integer
        Dim Zähler As Integer = 0
        For Each Item As clsBaseImportExportSatz In Items
            If TypeOf Item Is clsUGLSatz_P Then
                Zähler += 1
            End If
        Next
        Return Zähler
    End Function

    ''' <summary>
    ''' These overrides return at once, so deleting from the data table, renumbering, saving and
    ''' structure updates requested through the base class change nothing here.
    ''' </summary>
    Public Overrides Sub DeleteFromDataTable(Pos As Quatero.Basis.Datentypen.clsBasePosition)
        Return
    End Sub

    Public Overrides Sub NeuNummerieren()
        Return
    End Sub

    Public Overrides Sub SaveDataTableToDB()
        Return
    End Sub

    Public Overrides Sub StrukturdatenAktualisieren(StartPos As String)
        Return
    End Sub

    ''' <summary>
    ''' Creates an empty collection tied to the same parent model; ItemsSelected1 uses it as its
    ''' result container.
    ''' </summary>
    Public Overrides Function CreateCollection() As clsBasePositionCollection
        Return New clsUGLPositionCollection(ParentUGLImportExport)
    End Function

    ''' <summary>
    ''' Hooks the change event so that adding, removing or clearing items refreshes
    ''' DetailsExportierenEnabled.
    ''' </summary>
    Public Overrides Function CreateItemsCollection() As Object
        Dim c As New ObservableCollection(Of clsBaseImportExportSatz)
        AddHandler c.CollectionChanged, AddressOf ItemsCollectionChanged
        Return c
    End Function
    Private Sub ItemsCollectionChanged(sender As Object, e As Specialized.NotifyCollectionChangedEventArgs)
        MyPropertyChanged("DetailsExportierenEnabled")
    End Sub
    ''' <summary>
    ''' Every overload returns a new P record built on a fresh row from the parent's DTLaumPos
    ''' table; the row and flag arguments of the other overloads are ignored. A typed NewRow does
    ''' not yet add the row to its table.
    ''' </summary>
    Public Overrides Function CreatePosition() As Quatero.Basis.Datentypen.clsBasePosition
        Dim NewPos As New clsUGLSatz_P(Me, ParentUGLImportExport.DTLaumPos.NewLaum_PositionenRow)
        Return NewPos
    End Function

    Public Overrides Function CreatePosition(objRow As DataRow) As Quatero.Basis.Datentypen.clsBasePosition
        Return CreatePosition()
    End Function

    Public Overrides Function CreatePosition(CreateNewDataRow As Boolean) As Quatero.Basis.Datentypen.clsBasePosition
        Return CreatePosition()
    End Function

    ''' <summary>
    ''' No positions are inserted into a database, and every position is treated as equal to any
    ''' data row.
    ''' </summary>
    Public Overrides Function InsertPositionInDB(LfdNummer() As String, Zeilentyp As Integer) As ObjectModel.Collection(Of Quatero.Basis.Datentypen.clsBasePosition)
        Return Nothing
    End Function

    Public Overrides Function PosEqualsDataRow(Pos As Quatero.Basis.Datentypen.clsBasePosition, Row As DataRow) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property AnzahlDummyZeilen As Integer
        Get
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' The parent model must be supplied, because CopyPositionen, CreatePosition and
    ''' CreateCollection all read it.
    ''' </summary>
    Sub New(PModel As clsUGLImportExportModel)
        ParentUGLImportExport = PModel
        AuftragPositionenUebernahmeOptionen = New clsUiUGLExportOptionen(PModel)
    End Sub

    Public Overrides Sub RenumberStructureViaNextPosition()
        ' do nothing
    End Sub


    ''' <summary>
    ''' Moves get the same preparation as copies: base step first, then LöschungenVorCopyMove.
    ''' </summary>
    Protected Overrides Sub BeforeMovePositionen(c As Collection)
        MyBase.BeforeMovePositionen(c)
        LöschungenVorCopyMove(c, Nothing)
    End Sub
    ''' <summary>
    ''' Only P records are checked; Val reads the leading digits of PosNrHW, so "0000000008", as
    ''' written in AfterCopyPosition, matches 8.
    ''' </summary>
    Public Function LfdZaehlerVorhanden(ByVal SuchLfdZaehler As Integer) As Boolean
        For Each Item As clsBaseImportExportSatz In Items
            If TypeOf Item Is clsUGLSatz_P Then
                If Val(CType(Item, clsUGLSatz_P).Row.PosNrHW) = SuchLfdZaehler Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' The interface event is private and raised only through MyPropertyChanged, which the base
    ''' class and the setters call with the property name.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Public Overrides Sub MyPropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))

    End Sub

    ''' <summary>
    ''' Overridable hook called before a copy or move with the affected items; in this class it does
    ''' nothing.
    ''' </summary>
    Protected Overridable Sub LöschungenVorCopyMove(c As Collection, Gelöschte As Collection)
    End Sub

    ''' <summary>
    ''' Each read clears and refills the same cached instance, so a reference kept from an earlier
    ''' read changes on the next read. Only items that are Selected1 and pass ValidForSelected1 are
    ''' considered, in list order.
    ''' </summary>
    Public Overrides Property ItemsSelected1 As clsBasePositionCollection
        Get
            If objItemsSelected1 Is Nothing Then
                objItemsSelected1 = CreateCollection
            Else
                objItemsSelected1.Clear()
            End If
            Dim objLastKommentar As clsUGLSatz_POT = Nothing
            Dim objLastFremdmaterial As clsUGLSatz_P = Nothing

            Dim blnWaitforEndOfRecurringEntry As Boolean
            For Each Item As clsBaseProjektRegiePosition In Items
                If Item.Selected1 AndAlso ValidForSelected1(Item) Then
                    ' A POT comment is left out when the last kept comment, or if there is none
                    ' the last kept P record, has the same trimmed PosNrGH and PosNrHW; e.g. a
                    ' comment keyed "1"/"0000000008" after a kept P record with those keys is not
                    ' added.
                    Dim objKommentar As clsUGLSatz_POT = TryCast(Item, clsUGLSatz_POT)
                    If objKommentar IsNot Nothing Then
                        Dim index As Integer = Me.Items.IndexOf(objKommentar)
                        If objLastKommentar IsNot Nothing Then
                            If objLastKommentar.Row.PosNrGH.Trim = objKommentar.Row.PosNrGH.Trim AndAlso objLastKommentar.Row.PosNrHW.Trim = objKommentar.Row.PosNrHW.Trim Then
                                ' do nothing
                            Else
                                objItemsSelected1.Add(Item)
                                objLastKommentar = objKommentar
                            End If
                        ElseIf objLastFremdmaterial IsNot Nothing Then
                            If objLastFremdmaterial.Row.PosNrGH.Trim = objKommentar.Row.PosNrGH.Trim AndAlso objLastFremdmaterial.Row.PosNrHW.Trim = objKommentar.Row.PosNrHW.Trim Then
                                ' do nothing
                            Else
                                objItemsSelected1.Add(Item)
                                objLastKommentar = objKommentar
                            End If

                        Else
                            objItemsSelected1.Add(Item)
                            objLastKommentar = objKommentar
                        End If
                    Else
                        ' A P record is left out only when the last kept comment has its keys;
                        ' otherwise it is added and becomes the reference for following comments.
                        Dim objFremdmaterial As clsUGLSatz_P = TryCast(Item, clsUGLSatz_P)
                        If objFremdmaterial IsNot Nothing Then
                            If objLastKommentar IsNot Nothing Then
                                If objLastKommentar.Row.PosNrGH.Trim = objFremdmaterial.Row.PosNrGH.Trim AndAlso objLastKommentar.Row.PosNrHW.Trim = objFremdmaterial.Row.PosNrHW.Trim Then
                                    ' do nothing
                                Else
                                    objItemsSelected1.Add(Item)
                                    objLastFremdmaterial = objFremdmaterial
                                End If
                            ElseIf objLastFremdmaterial IsNot Nothing Then
                                If objLastFremdmaterial.Row.PosNrGH.Trim = objFremdmaterial.Row.PosNrGH.Trim AndAlso objLastFremdmaterial.Row.PosNrHW.Trim = objFremdmaterial.Row.PosNrHW.Trim Then
                                    objItemsSelected1.Add(Item)
                                    objLastFremdmaterial = objFremdmaterial
                                Else
                                    objItemsSelected1.Add(Item)
                                    objLastFremdmaterial = objFremdmaterial
                                End If
                            Else
                                objItemsSelected1.Add(Item)
                                objLastFremdmaterial = objFremdmaterial
                            End If
                            ' Inside an open package, a P record of Postyp "H" marks the entry
                            ' before the last added one as package end and closes the package.
                            If blnWaitforEndOfRecurringEntry AndAlso objFremdmaterial.Postyp = "H" Then
                                objItemsSelected1.Items(objItemsSelected1.Count - 2).IsPaketEnde = True
                                blnWaitforEndOfRecurringEntry = False
                            End If
                        End If
                    End If
                    ' A new package start while one is still open marks the entry before the last
                    ' added one as the end of the open package.
                    If blnWaitforEndOfRecurringEntry AndAlso Item.IsPaketAnfang Then
                        objItemsSelected1.Items(objItemsSelected1.Count - 2).IsPaketEnde = True
                    End If
                    ' The open-package state lasts from an IsPaketAnfang item until an item with
                    ' IsPaketEnde; e.g. A (start), B, C (end) give true, true, false.
                    blnWaitforEndOfRecurringEntry = Not Item.IsPaketEnde AndAlso (blnWaitforEndOfRecurringEntry OrElse Item.IsPaketAnfang)
                End If
            Next
            ' A package still open after the loop is closed on the last selected entry, provided
            ' the selection holds more than one entry.
            If blnWaitforEndOfRecurringEntry Then
                If objItemsSelected1.Count > 1 Then
                    objItemsSelected1.Items(objItemsSelected1.Count - 1).IsPaketEnde = True
                End If
            End If
            MyPropertyChanged("DetailsExportierenEnabled")
            Return objItemsSelected1
        End Get
        Set(value As clsBasePositionCollection)
            ' Replaces the cached instance; the next read clears and refills it.
            objItemsSelected1 = value
        End Set
    End Property
End Class
