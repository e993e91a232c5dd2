' Builds lookup indexes over the positions of this collection of clsKleinteilElementeEntity items
' and turns the items' own XRechnung checks into a pass/fail result. GetOZIndex walks the position
' chain through NextPosition and groups the positions by OZ. RefreshOZIndex swaps that fresh index
' into objOZIndex and then raises XRechnung_OZEindeutig on the positions whose OZ group may have
' changed, so bound views re-evaluate uniqueness. XRechnungMeldungen gathers every item's errors
' and warnings, and XRechnungBedingungenErfuellt reduces them to a result only when the
' Regieauftrag requests an XRechnung. Option Compare Text makes the = and <> string comparisons
' here case-insensitive text comparisons.
Option Compare Text

Imports System.Collections.ObjectModel
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.WPF
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.Vorgaben
Imports System.ComponentModel
Imports Quatero.Adressen.Allgemein
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Basis
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Debitoren.Allgemein
Imports Quatero.GOBD.Interfaces
Imports Quatero.Basis.Registry


Partial Public Class clsKleinteilElementeCollection
    Inherits ObservableCollection(Of clsKleinteilElementeEntity)
    Implements INotifyPropertyChanged
    Implements IEvrovanDataCollection
    Implements IPosZusammenstellen
    Implements IGOBDDatenquelle
    Implements IEvrovanProgressBar
    Implements IProjektRegiePositionCollection

#Region "Variablen"

    ''' <summary>
    ''' Backing store for HKZBestellNrIndex, mapping each key to the list of positions that share
    ''' it; the property hands out this same instance.
    ''' </summary>
    Private objHKZBestellNrIndex As SortedList(Of String, System.Collections.Generic.List(Of clsBaseProjektRegiePosition))

    ''' <summary>
    ''' Returns a new SortedList on every call, so callers may replace an index without touching the
    ''' previous one.
    ''' </summary>
    Function GetOZIndex() As SortedList(Of String, System.Collections.Generic.List(Of clsBaseProjektRegiePosition))
        Dim objNewOZList As New SortedList(Of String, System.Collections.Generic.List(Of clsBaseProjektRegiePosition))

        ' Enumerable.First throws on an empty collection. The walk starts at the first item's
        ' successor, so the first item itself never enters the index.
        Dim objCPos As clsBaseProjektRegiePosition = Me.First
        objCPos = objCPos.NextPosition
        While objCPos IsNot Nothing
            ' Positions whose OZ is blank or whitespace-only are left out and cannot collide with
            ' each other.
            If objCPos.OZ.Trim <> "" Then
                Dim objOZList As System.Collections.Generic.List(Of clsBaseProjektRegiePosition)
                ' Only trailing spaces are dropped for the key: "A1 " and "A1" share one list,
                ' while " A1" gets its own.
                If objNewOZList.ContainsKey(objCPos.OZ.TrimEnd) Then
                    objOZList = objNewOZList(objCPos.OZ.TrimEnd)
                Else
                    objOZList = New System.Collections.Generic.List(Of clsBaseProjektRegiePosition)
                    objNewOZList.Add(objCPos.OZ.TrimEnd, objOZList)
                End If
                objOZList.Add(objCPos)
            End If
            objCPos = objCPos.NextPosition
        End While

        Return objNewOZList
    End Function


    Sub RefreshOZIndex()
        ' Nothing means no index has been built yet, so there is nothing to refresh and no
        ' listener to notify.
        If objOZIndex IsNot Nothing Then
            Dim objOldIndex = objOZIndex
            ' The new index is stored before any notification, so handlers that re-read OZ
            ' uniqueness already see the new groups.
            objOZIndex = GetOZIndex()

            Try
                For i = 0 To objOldIndex.Count - 1
                    Dim objOldOZPair = objOldIndex.ElementAt(i)
                    Dim objOldPositions = objOldOZPair.Value
                    ' Old positions are notified in both branches; a key that still exists also
                    ' notifies its current members, since they may have gained or lost partners.
                    If objOZIndex.ContainsKey(objOldOZPair.Key) Then
                        For Each objPos In objOldPositions
                            objPos.PropertyChanged("XRechnung_OZEindeutig")
                        Next

                        Dim objNewPositions = objOZIndex(objOldOZPair.Key)
                        For Each objPos In objNewPositions
                            objPos.PropertyChanged("XRechnung_OZEindeutig")
                        Next
                    Else
                        For Each objPos In objOldPositions
                            objPos.PropertyChanged("XRechnung_OZEindeutig")
                        Next
                    End If
                Next
            Catch ex As Exception

            End Try

        End If
    End Sub

    Public ReadOnly Property HKZBestellNrIndex As SortedList(Of String, System.Collections.Generic.List(Of clsBaseProjektRegiePosition)) Implements IProjektRegiePositionCollection.HKZBestellNrIndex
        Get
            Return objHKZBestellNrIndex
        End Get
    End Property

#End Region

#Region "XRechnung"

    ''' <summary>
    ''' When AddTo is given, messages are appended to that same list and it is returned, so results
    ''' from several collections can be gathered in one list.
    ''' </summary>
    Function XRechnungMeldungen(Optional ByVal AddTo As System.Collections.Generic.List(Of clsPositionFehlerWarnung) = Nothing) As System.Collections.Generic.List(Of clsPositionFehlerWarnung)
        Dim listFehler As System.Collections.Generic.List(Of clsPositionFehlerWarnung)
        If AddTo Is Nothing Then
            listFehler = New System.Collections.Generic.List(Of clsPositionFehlerWarnung)
        Else
            listFehler = AddTo
        End If

        For Each objCPos In Me.Items
            objCPos.AddToXRechnungenMeldungen(listFehler)
        Next

        Return listFehler
    End Function

    ReadOnly Property XRechnungBedingungenErfuellt As Boolean
        Get
            ' Without an XRechnung request the property returns True and no messages are
            ' collected.
            If Regieauftrag.XRechnungErzeugen Then

                Dim objResult = XRechnungMeldungen()
                If objResult IsNot Nothing Then
                    ' Only messages of Art Fehler block the result: two warnings and no errors
                    ' give True, while a single error gives False.
                    If (From objFehler In objResult Select objFehler Where objFehler.Art = clsPositionFehlerWarnung.TypArt.Fehler).Count = 0 Then
                        Return True
                    Else
                        Return False
                    End If
                End If
            End If

            Return True
        End Get
    End Property

#End Region

    Public Delegate Sub MoveToNextEventHandler(CurPos As clsKleinteilElementeEntity)
    Public Delegate Sub MoveToPrevEventHandler(CurPos As clsKleinteilElementeEntity)
    Public Delegate Sub SelectPositionEventHandler(E As clsKleinteilElementeEntity)
    Public Delegate Sub AnzahlPositionenChangedEventHandler(Sender As Object)
    Public Delegate Sub AnzahlSelectedChangedEventHandler(Sender As Object, AnzahlGewählt As Integer)
    Public Delegate Sub AnzahlSelected1ChangedEventHandler(Sender As Object, AnzahlGewählt As Integer)
    Public Delegate Sub StrukturChangedEventHandler()
    Public Delegate Sub Zuschlag_SummeEingrenzenEventHandler(CurPos As clsKleinteilElementeEntity)

    ''' <summary>
    ''' Predicate that receives the first item and the current item and decides, by its Boolean
    ''' result, whether the current item may be auto-selected.
    ''' </summary>
    Public Delegate Function CanAutoSelectSelected1(FirstItem As clsKleinteilElementeEntity, CurItem As clsKleinteilElementeEntity) As Boolean
End Class
