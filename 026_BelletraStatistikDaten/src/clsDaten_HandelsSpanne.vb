' Loads margin figures per article from the Storeds queries and exposes them as an observable list
' of row wrappers for binding. clsDaten_HandelsSpanne holds the filters: date range, Warengruppe
' and Warengruppe index ranges, a WhereStr, and the sales channels to include. Lesen copies these
' filters into a new Storeds, runs either the purchase or the sales query, and wraps each returned
' DataRow in a clsDaten_HandelsSpanne_Row. Each wrapper keeps only the DataRow reference and reads
' its columns on every property access. Callers set the filters, call Lesen, then read Rows.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen

''' <summary>
''' Typed read-only view over one result row; nothing is cached, so assigning a new Row changes
''' every property value at once.
''' </summary>
Public Class clsDaten_HandelsSpanne_Row
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Only the name "Row" is announced here, not the names of the column properties that read from
    ''' it.
    ''' </summary>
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

    Public ReadOnly Property ArtikelIdent As Integer
        Get
            Return UtilInt.NZ(Row("ArtikelIdent"))
        End Get
    End Property
    Public ReadOnly Property ISBN As String
        Get
            Return UtilString.NZ(Row("ISBN"))
        End Get
    End Property
    Public ReadOnly Property MatchCode As String
        Get
            Return UtilString.NZ(Row("Matchcode"))
        End Get
    End Property
    ''' <summary>
    ''' Numeric columns go through UtilDouble.NZ with 0 as the default for a missing value, then
    ''' through SetNachkomma with 2 as its second argument; every Double property below follows the
    ''' same pattern.
    ''' </summary>
    Public ReadOnly Property AktArtikelEK As Double
        Get
            Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("AktArtikelEK"), 0), 2)
        End Get
    End Property
    Public ReadOnly Property AktArtikelVK As Double
        Get
            Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("AktArtikelVK"), 0), 2)
        End Get
    End Property
    Public ReadOnly Property Bestand As Double
        Get
            Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Bestand"), 0), 2)
        End Get
    End Property

    Public ReadOnly Property Warengruppe As String
        Get
            Return UtilString.NZ(Row("Warengruppe"))
        End Get
    End Property
    Public ReadOnly Property Warengruppe_Bezeichnung As String
        Get
            Return UtilString.NZ(Row("Warengruppe_Bezeichnung"))
        End Get
    End Property
    ''' <summary>
    ''' When no column matches exactly, DataRow lookup by name retries ignoring case, so this
    ''' lowercase spelling still reaches a column named Warengruppe_Index.
    ''' </summary>
    Public ReadOnly Property Warengruppe_Index As String
        Get
            Return UtilString.NZ(Row("Warengruppe_index"))
        End Get
    End Property
    Public ReadOnly Property Warengruppe_Index_Bezeichnung As String
        Get
            Return UtilString.NZ(Row("Warengruppe_Index_Bezeichnung"))
        End Get
    End Property

    Public ReadOnly Property LetztEKDatum As Date
        Get
            Return UtilDate.NZ(Row("LetztEKDatum"))
        End Get
    End Property
    Public ReadOnly Property LetztVKDatum As Date
        Get
            Return UtilDate.NZ(Row("LetztVKDatum"))
        End Get
    End Property

    Public ReadOnly Property Umsatz As Double
        Get
            Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Umsatz"), 0), 2)
        End Get
    End Property
    Public ReadOnly Property Einkauf As Double
        Get
            Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Einkauf"), 0), 2)
        End Get
    End Property

    Public ReadOnly Property EKMenge As Double
        Get
            Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("EKMenge"), 0), 2)
        End Get
    End Property
    Public ReadOnly Property VKMenge As Double
        Get
            Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("VKMenge"), 0), 2)
        End Get
    End Property

    Public ReadOnly Property DurchEK As Double
        Get
            Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("DurchEK"), 0), 2)
        End Get
    End Property
    Public ReadOnly Property DurchVK As Double
        Get
            Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("DurchVK"), 0), 2)
        End Get
    End Property

    Public ReadOnly Property SpanneFaktor As Double
        Get
            Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("SpanneFaktor"), 0), 2)
        End Get
    End Property
    Public ReadOnly Property SpanneProzent As Double
        Get
            Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("SpanneProzent"), 0), 2)
        End Get
    End Property

    ''' <summary>
    ''' The interface event is implemented privately under another name, which leaves the name
    ''' PropertyChanged free for the public method that raises it.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' R is taken ByRef but only its reference is stored; the Row setter raises its notification
    ''' here, before any listener can have subscribed.
    ''' </summary>
    Public Sub New(ByRef R As DataRow)
        Row = R
    End Sub
End Class

''' <summary>
''' Rows is refilled in place by Lesen rather than replaced, so bound views keep the same collection
''' instance.
''' </summary>
Public Class clsDaten_HandelsSpanne

    Public Property WhereStr As String
    Public Property VonDatum As Date
    Public Property BisDatum As Date
    Public Property VonWarenGruppenIndex As String
    Public Property BisWarenGruppenIndex As String
    Public Property VonWarenGruppe As String
    Public Property BisWarenGruppe As String

    Public Property MitKassenUmsatz As Boolean
    Public Property MitRechnungsUmsatz As Boolean
    Public Property MitLieferscheinUmsatz As Boolean

    Event CollectionChanged As NotifyCollectionChangedEventHandler

    Dim objCol As ObservableCollection(Of clsDaten_HandelsSpanne_Row)
    ReadOnly Property Rows As ObservableCollection(Of clsDaten_HandelsSpanne_Row)
        Get
            Return objCol
        End Get
    End Property
    Public Sub New()
        ' Builds a day.month.year string, for example "01.3." followed by the year, for the first
        ' of the current month; CDate parses it with the current culture.
        VonDatum = CDate("01." & Now.Month & "." & Now.Year)
        ' Date drops the time, so the default range runs from the first of the month to midnight
        ' today.
        BisDatum = DateAndTime.Now.Date
        VonWarenGruppenIndex = "*"
        BisWarenGruppenIndex = "*"
        VonWarenGruppe = "*"
        BisWarenGruppe = "*"

        ' Cash and invoice sales are included by default and delivery-note sales are not; these
        ' flags reach only the sales query.
        MitKassenUmsatz = True
        MitRechnungsUmsatz = True
        MitLieferscheinUmsatz = False

        objCol = New ObservableCollection(Of clsDaten_HandelsSpanne_Row)
    End Sub

    ''' <summary>
    ''' Clearing first makes each call replace the previous result; Clear raises a Reset
    ''' notification and each Add raises its own Add notification on Rows.
    ''' </summary>
    Public Sub Lesen(Herkunft As Storeds.eDatenHerkunft)

        dt = Nothing
        objCol.Clear()

        With New Storeds
            .VonDatum = VonDatum
            .BisDatum = BisDatum
            .VonWarenIndex = VonWarenGruppenIndex
            .BisWarenIndex = BisWarenGruppenIndex
            .VonWarenGruppe = VonWarenGruppe
            .BisWarenGruppe = BisWarenGruppe
            .WhereStr = WhereStr

            ' The Einkauf source runs the purchase query without passing the three Mit flags; any
            ' other Herkunft value runs the sales query with them.
            If Herkunft = Storeds.eDatenHerkunft.Einkauf Then
                dt = .Get_HandelsSpanne_Einkauf()
            Else
                .MitKassenUmsatz = MitKassenUmsatz
                .MitRechnungsUmsatz = MitRechnungsUmsatz
                .MitLieferscheinUmsatz = MitLieferscheinUmsatz
                dt = .Get_HandelsSpanne_Verkauf()
            End If

        End With

        For Each R As DataRow In dt.Rows
            objCol.Add(New clsDaten_HandelsSpanne_Row(R))
        Next

        ' Attached only once, after the first fill, so the notifications from later calls reach
        ' the handler but those of the first load do not.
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
