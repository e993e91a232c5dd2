' Loads sales turnover per supplier from Storeds.Get_Lieferanten_VKUmsatz and exposes it as an
' observable list of row wrappers. clsDaten_Lieferanten_VKUmsatz holds the filters: date range,
' WhereStr, supplier number and sales channel flags. Lesen copies them into a new Storeds, runs
' the query and wraps each returned DataRow in a clsDaten_Lieferanten_VKUmsatz_Row, which reads
' its columns on demand through the NZ helpers. Callers set the filters, call Lesen, then read
' Rows.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen

''' <summary>
''' Each property reads its column from Row on every access, and only a change of Row itself is
''' announced.
''' </summary>
Public Class clsDaten_Lieferanten_VKUmsatz_Row
    Implements INotifyPropertyChanged

    Public Property Row As DataRow
        Set(Value As DataRow)
            m_Row = Value
            PropertyChanged("Row")
        End Set
        Get
            Return m_Row
        End Get
    End Property
    Dim m_Row As DataRow

    Public ReadOnly Property LieferantNummer As Integer
        Get
            Return UtilInt.NZ(Row("LieferantNummer"), 0)
        End Get
    End Property

    Public ReadOnly Property LieferantName As String
        Get
            Return UtilString.NZ(Row("LieferantName"), 0)
        End Get
    End Property

    Public ReadOnly Property EKDatum As Date
        Get
            Return UtilDate.NZ(Row("EKDatum"))
        End Get
    End Property

    Public ReadOnly Property UmsatzNull As Double
        Get
            Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("UmsatzNull"), 0), 2)
        End Get
    End Property
    Public ReadOnly Property UmsatzHalb As Double
        Get
            Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("UmsatzHalb"), 0), 2)
        End Get
    End Property
    Public ReadOnly Property UmsatzVoll As Double
        Get
            Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("UmsatzVoll"), 0), 2)
        End Get
    End Property
    Public ReadOnly Property Umsatz As Double
        Get
            Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Umsatz"), 0), 2)
        End Get
    End Property

    ''' <summary>
    ''' The quantity passes 0 as the second SetNachkomma argument, unlike the turnover columns
    ''' above, which pass 2.
    ''' </summary>
    Public ReadOnly Property VkMenge As Double
        Get
            Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("VKMenge"), 0), 0)
        End Get
    End Property

    ''' <summary>
    ''' The value is read through UtilInt.NZ, passed to SetNachkomma with 0, then converted back by
    ''' CInt; the next two properties use the same chain.
    ''' </summary>
    Public ReadOnly Property TageSeitBestellung As Integer
        Get
            Return CInt(UtilDouble.SetNachkomma(UtilInt.NZ(Row("TageSeitBestellung"), 0), 0))
        End Get
    End Property
    Public ReadOnly Property VerkaufsTage As Integer
        Get
            Return CInt(UtilDouble.SetNachkomma(UtilInt.NZ(Row("VerkaufsTage"), 0), 0))
        End Get
    End Property
    ''' <summary>
    ''' Exposed as Integer, unlike the Double turnover columns.
    ''' </summary>
    Public ReadOnly Property Umsatz_Tag As Integer
        Get
            Return CInt(UtilDouble.SetNachkomma(UtilInt.NZ(Row("Umsatz_Tag"), 0), 0))
        End Get
    End Property

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    Public Sub New(ByRef R As DataRow)
        Row = R
    End Sub
End Class

Public Class clsDaten_Lieferanten_VKUmsatz

    Public Property WhereStr As String
    Public Property VonDatum As Date
    Public Property BisDatum As Date
    Public Property LieferantNummer As Integer
    Public Property MitKassenUmsatz As Boolean
    Public Property MitRechnungsUmsatz As Boolean
    Public Property MitLieferscheinUmsatz As Boolean

    Event CollectionChanged As NotifyCollectionChangedEventHandler

    Dim objCol As ObservableCollection(Of clsDaten_Lieferanten_VKUmsatz_Row)
    ReadOnly Property Rows As ObservableCollection(Of clsDaten_Lieferanten_VKUmsatz_Row)
        Get
            Return objCol
        End Get
    End Property

    Public Sub New()
        ' The default range covers the last 90 days, and both ends keep the current time of day.
        VonDatum = DateAndTime.DateAdd(DateInterval.Day, -90, DateAndTime.Now)
        BisDatum = DateAndTime.Now
        ' The default supplier number -1 is passed unchanged as the argument to
        ' Get_Lieferanten_VKUmsatz.
        LieferantNummer = -1

        MitKassenUmsatz = True
        MitRechnungsUmsatz = True
        MitLieferscheinUmsatz = False

        objCol = New ObservableCollection(Of clsDaten_Lieferanten_VKUmsatz_Row)
    End Sub

    ''' <summary>
    ''' Clearing first makes each call replace the previous rows; the supplier number goes in as a
    ''' query argument rather than as a Storeds property.
    ''' </summary>
    Public Sub Lesen()

        dt = Nothing
        objCol.Clear()

        With New Storeds
            .VonDatum = VonDatum
            .BisDatum = BisDatum
            .WhereStr = WhereStr

            .MitKassenUmsatz = MitKassenUmsatz
            .MitRechnungsUmsatz = MitRechnungsUmsatz
            .MitLieferscheinUmsatz = MitLieferscheinUmsatz
            dt = .Get_Lieferanten_VKUmsatz(LieferantNummer)

        End With

        For Each R As DataRow In dt.Rows
            objCol.Add(New clsDaten_Lieferanten_VKUmsatz_Row(R))
        Next

        ' Attached only once, after the first fill, so the Clear and Add notifications from later
        ' calls reach the handler but those of the first load do not.
        If HandlerGesetzt = False Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If

    End Sub

    Dim HandlerGesetzt As Boolean
    Private Sub ItemsCollectionChanged(sender As Object, e As NotifyCollectionChangedEventArgs)
        If Not e.NewItems Is Nothing AndAlso e.NewItems.Count = 1 Then
        ElseIf Not e.OldItems Is Nothing AndAlso e.OldItems.Count = 1 Then

        End If

    End Sub

    Dim dt As DataTable

End Class
