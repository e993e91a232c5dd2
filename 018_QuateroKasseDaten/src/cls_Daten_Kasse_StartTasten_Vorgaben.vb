' Loads every start-key record into an observable collection of display row wrappers as soon as an
' instance is constructed. It works like cls_Daten_Kasse_StartTasten: one lazily created table
' adapter is shared with each wrapper. After the first fill, removing a single item from Rows
' calls that row's Löschen.
Imports Quatero.Kasse.Daten.Kasse_StartTastenTableAdapters
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports Quatero.Basis.Datentypen
Imports BelleTra.Adressen.Allgemein

Public Class cls_Daten_Kasse_StartTasten_Vorgaben

 #Region "Declarations"

    Private Property dt As DataTable

    Private Property objColStartTasten As ObservableCollection(Of cls_Daten_Kasse_StartTasten_Row_Anzeige)

    ''' <summary>
    ''' Keeps the CollectionChanged handler from being attached twice when GetTasten runs again.
    ''' </summary>
    Private Property HandlerGesetzt As Boolean

    Private Property objStartTastenTableAdapter() As Kasse_StartTastenTableAdapter


    Private Sub TableAdapterSetzen()
        If objStartTastenTableAdapter Is Nothing Then
            objStartTastenTableAdapter = New Kasse_StartTastenTableAdapter
        End If
    End Sub

#End Region


#Region "Properties"

    Public ReadOnly Property Rows As ObservableCollection(Of cls_Daten_Kasse_StartTasten_Row_Anzeige)
        Get
            Return objColStartTasten
        End Get
    End Property

#End Region


#Region "Methods"

    ''' <summary>
    ''' Removing one item deletes its row through Löschen unless the DataRow is already Deleted. The
    ''' Reset raised by Clear carries no OldItems and deletes nothing.
    ''' </summary>
    Private Sub ItemsCollectionChanged(sender As Object, e As NotifyCollectionChangedEventArgs)
        If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then
            Dim objRecord As cls_Daten_Kasse_StartTasten_Row_Anzeige
            objRecord = TryCast(e.NewItems(0), cls_Daten_Kasse_StartTasten_Row_Anzeige)
            If objRecord IsNot Nothing Then

            End If
        ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then
            Dim objRecord As cls_Daten_Kasse_StartTasten_Row_Anzeige
            objRecord = TryCast(e.OldItems(0), cls_Daten_Kasse_StartTasten_Row_Anzeige)

            If objRecord IsNot Nothing AndAlso objRecord.Row IsNot Nothing AndAlso objRecord.Row.RowState <> DataRowState.Deleted Then
                Call objRecord.Löschen()
            End If
        End If
    End Sub

    Private Sub colSetzen()
        objColStartTasten.Clear()
        For Each row As Kasse_StartTasten.Kasse_StartTastenRow In dt.Rows
            objColStartTasten.Add(New cls_Daten_Kasse_StartTasten_Row_Anzeige(row, objStartTastenTableAdapter))
       Next
       If HandlerGesetzt = False Then
            AddHandler objColStartTasten.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If
    End Sub

    ''' <summary>
    ''' Reloads all rows from the database and replaces the collection contents. The adapter is
    ''' created here, before colSetzen passes it to the wrappers.
    ''' </summary>
    Public Sub GetTasten()
        Call TableAdapterSetzen()

        dt = Nothing

        dt = objStartTastenTableAdapter.GetData

        Call colSetzen()


    End Sub

#End Region


#Region "Constructor"

    ''' <summary>
    ''' The collection must exist before GetTasten runs, since colSetzen clears and fills it.
    ''' </summary>
    Public Sub New()
         objColStartTasten = New ObservableCollection(Of cls_Daten_Kasse_StartTasten_Row_Anzeige)


        Call GetTasten()

     End Sub

#End Region

End Class 'cls_Daten_Kasse_StartTasten_Vorgaben
