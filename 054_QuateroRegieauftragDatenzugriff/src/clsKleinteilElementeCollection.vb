' Keeps an observable list of clsKleinteilElementeEntity positions and handles position deletion,
' the lazily created helper lists and checks on whether items belong to this collection's order.
' Deleting goes through DeleteFromDataTable, which clears a position's file links and then deletes
' its backing DataRow. PositionenAusAnderemVorgangVorhanden compares each item's AuftragNr,
' AuftragStatus and SonstKey with this collection's own values. AddRemoveHandler attaches or
' detaches ItemsCollectionChanged, so True and False calls must be paired. Option Compare Text
' makes = and <> on strings in this file ignore case, which applies to those key comparisons
' wherever the keys are strings.
Option Compare Text

Imports Quatero.Basis.WPF
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Adressen.Allgemein
Imports System.Data.SqlClient
Imports Quatero.Artikel.Allgemein
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.Datenbank
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Dokumentation.Datenzugriff

Partial Public Class clsKleinteilElementeCollection
    Inherits ObservableCollection(Of clsKleinteilElementeEntity)
    Implements GOBD.Interfaces.IGOBDDatenquelle, Datentypen.IEvrovanProgressBar, ProjektRegieauftrag.Basis.IPosZusammenstellen, WPF.IEvrovanDataCollection, ProjektRegieauftrag.Basis.IProjektRegiePositionCollection
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Leaves the backing fields Nothing; each list is created on first read of its property.
    ''' </summary>
    Public Sub New()

        'hier keine Aktionen - sonst drehen wir uns zu tief in uns hinein
    End Sub


    Public Event Zuschlag_SummeEingrenzen As Zuschlag_SummeEingrenzenEventHandler
    Public Event MoveToNext As MoveToNextEventHandler
    Public Event MoveToPrev As MoveToPrevEventHandler
    Public Event AnzahlPositionenChanged As AnzahlPositionenChangedEventHandler

    Private objRechnungAbschlusspositionen As ObservableCollection(Of ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition)
    Public Overridable Property RechnungAbschlusspositionen As ObservableCollection(Of ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition)
        Get
            ' The getter never hands out Nothing: a missing list is replaced by a new empty one.
            If objRechnungAbschlusspositionen Is Nothing Then objRechnungAbschlusspositionen = New ObservableCollection(Of ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition)
            Return objRechnungAbschlusspositionen
        End Get
        Set(ByVal Value As ObservableCollection(Of ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition))
            ' Assigning Nothing is allowed; the next Get then creates a fresh empty collection.
            objRechnungAbschlusspositionen = Value
        End Set
    End Property

    Private blnInitialLadung As Boolean  'wird true ausserhalb der EvrovanInputOVERRIDE-Braucht man um zu erkennen ob wir die Daten frisch aus der DB geholt haben (weil ja nicht dieser Fall entsteht, wenn man einen Wert per Hand wiederholt eingibt - dort soll es noch was bedinntet geben)




#Region "NICHT AUTOSELEKTIERBAR"

    ' Das hier ist analog zur Klasse im Kundendienst - die Löschungen sollen verzögert geschehen...

    Private objPositionenPapierkorb As ObservableCollection(Of clsKleinteilElementeEntity)
    ''' <summary>
    ''' There is no setter, so callers can change only the contents of this list, never replace it.
    ''' </summary>
    Public ReadOnly Property PositionenPapierkorb As ObservableCollection(Of clsKleinteilElementeEntity)
        Get
            If objPositionenPapierkorb Is Nothing Then objPositionenPapierkorb = New ObservableCollection(Of clsKleinteilElementeEntity)
            Return objPositionenPapierkorb
        End Get
    End Property


    ''' <summary>
    ''' Returns silently when the entity or its row is missing.
    ''' </summary>
    Public Sub DeleteFromDataTable(Pos As clsKleinteilElementeEntity)
        If Pos Is Nothing Then Exit Sub
        If Pos.objRow Is Nothing Then Exit Sub

        ' Acts only on rows that are neither Deleted nor Detached, so a repeated call for the same
        ' position does nothing.
        If Not Pos.objRow.RowState = DataRowState.Deleted Then
            If Not Pos.objRow.RowState = DataRowState.Detached Then
                With Pos
                    ' Links are cleared before the row is deleted, while the entity is still fully
                    ' usable.
                    If .HatDateilinks Then .Dateilinks.Clear()

                    If .Heatinglabel.DatenGewählt Then
                    End If

                    ' Under ADO.NET rules, an Added row disappears from its table at once, while
                    ' an Unchanged or Modified row stays marked Deleted until changes are accepted
                    ' or written.
                    Pos.objRow.Delete()
                End With

            End If
        End If
    End Sub


    Public Sub AfterPositionInsert(P As clsKleinteilElementeEntity)
        '======================================================================================================
        'Ereignis                   Zeitpunkt                            Entsteht durch   
        '-------------------------------------------------------------------------------
        'Position Insert            beim Einfügen einer Position       Kopieren/ Verschieben
        '                                                               Neuanlage        
        '======================================================================================================
    End Sub


    Public Sub AfterPositionDelete()
        '======================================================================================================
        'Ereignis                   Zeitpunkt                            Entsteht durch   
        '-------------------------------------------------------------------------------
        'Position Delete            beim Löschen einer Position        Löschen
        '                                                               Verschieben        
        '======================================================================================================
    End Sub

#End Region 'NICHT AUTOSELEKTIERBAR



    ''' <summary>
    ''' Pass True to attach and False to detach. Two True calls attach the handler twice, so it
    ''' would then run twice per change.
    ''' </summary>
    Public Sub AddRemoveHandler(ByVal Add As Boolean)
        If Add Then
            AddHandler Me.CollectionChanged, AddressOf ItemsCollectionChanged
        Else
            RemoveHandler Me.CollectionChanged, AddressOf ItemsCollectionChanged
        End If

    End Sub


    ''' <summary>
    ''' Returns False only for a non-null list whose entries all match; an empty list gives False.
    ''' For example, one entity with the same AuftragNr but a different AuftragStatus returns True
    ''' at that item.
    ''' </summary>
    Public Function PositionenAusAnderemVorgangVorhanden(ByVal collection As System.Collections.IList) As Boolean
        ' results will be whether entries from other Orders present

        If Not collection Is Nothing Then

            Try


                For Each o As Object In collection

                    Dim objPos As clsKleinteilElementeEntity = TryCast(o, clsKleinteilElementeEntity)
                    If Not objPos Is Nothing Then
                        ' All three keys must match. OrElse stops at the first one that differs.
                        If Not objPos.AuftragNr = AuftragNr OrElse objPos.AuftragStatus <> AuftragStatus OrElse Not objPos.SonstKey = SonstKey Then
                            Return True
                        End If
                    Else
                        ' Any item that is not a clsKleinteilElementeEntity counts as coming from
                        ' another order.
                        Return True
                    End If

                Next
            Catch ex As Exception

                ' An error during the loop, such as the list changing while it is read, is treated
                ' as a foreign entry.
                Return True
            End Try


            Return False
        End If

        ' A Nothing list also gives True.
        Return True

    End Function


    ''' <summary>
    ''' Returns True without looking at the collection.
    ''' </summary>
    Public Function PositionenAusAnderemVorgangVorhanden(ByVal collection As ProjektRegieauftrag.Basis.clsBasePositionCollection) As Boolean

        Return True

    End Function


#Region "Bodentext, Termin anzeigen statt Menge 1"

    ''' <summary>
    ''' Plain auto-property with no lazy creation, so it stays Nothing until assigned.
    ''' </summary>
    Public Property AnzeigeFürTermin As clsKT_ABA_TerminEntity


#End Region

End Class 'clsKleinteilElementeCollection
