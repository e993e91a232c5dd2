''' <summary>
''' Holds an observable list of display-row wrappers that a UI can bind to through Rows, plus a Sort
''' value and a table adapter that is created lazily. Get_Positionen refills the list in place and
''' hooks the collection-change handler only on its first call. Both constructors create the
''' collection, so Rows is never Nothing after construction.
''' </summary>
Public Class clsDaten_BestellElementeAuswahlTMP_Anzeige


    ' Anwendungsdaten gehen hier rein
    Private objCol As ObjectModel.ObservableCollection(Of clsDaten_BestellElementeAuswahlTMP_Anzeige_Row)
    Property Sort As String
    Private m_objTableAdapter As Daten.BestellElementeAuswahlTMPTableAdapters.BestellElementeAuswahlTMPTableAdapter
    ''' <summary>
    ''' Built on first read when none has been assigned, so a caller can inject its own adapter
    ''' through the setter before first use; assigning Nothing makes the next read build a fresh
    ''' one.
    ''' </summary>
    Public Property objTableAdapter As Daten.BestellElementeAuswahlTMPTableAdapters.BestellElementeAuswahlTMPTableAdapter
        Get
            If m_objTableAdapter Is Nothing Then
                m_objTableAdapter = New Daten.BestellElementeAuswahlTMPTableAdapters.BestellElementeAuswahlTMPTableAdapter()
            End If
            Return m_objTableAdapter
        End Get
        Set(value As Daten.BestellElementeAuswahlTMPTableAdapters.BestellElementeAuswahlTMPTableAdapter)
            m_objTableAdapter = value
        End Set
    End Property
    Dim dt As BestellElementeAuswahlTMP.BestellElementeAuswahlTMPDataTable
    Private Property HandlerGesetzt As Boolean

    Public ReadOnly Property Rows As ObjectModel.ObservableCollection(Of clsDaten_BestellElementeAuswahlTMP_Anzeige_Row)
        Get
            Return objCol
        End Get
    End Property
    Sub Get_Positionen()
        dt = Nothing

        ' Clearing keeps the same ObservableCollection instance instead of replacing it, so
        ' anything bound to Rows gets a Reset notification and then one Add notification per item.
        objCol.Clear()
        For Each R As BestellElementeAuswahlTMP.BestellElementeAuswahlTMPRow In dt.Rows
            objCol.Add(New clsDaten_BestellElementeAuswahlTMP_Anzeige_Row(R))
        Next
        ' HandlerGesetzt makes repeated calls subscribe only once; without it each refill would
        ' add another subscription and the handler would run that many times per change. The
        ' handler is attached after the fill loop, so the Adds of the first fill do not reach it.
        If Not HandlerGesetzt Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If
    End Sub
    Private Sub ItemsCollectionChanged(sender As Object,
                                       e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)

    End Sub

    Sub New()
        Sort = ""
        objCol = New ObjectModel.ObservableCollection(Of clsDaten_BestellElementeAuswahlTMP_Anzeige_Row)
    End Sub

    Sub New(ByVal Sort As String)
        Me.Sort = ""
        objCol = New ObjectModel.ObservableCollection(Of clsDaten_BestellElementeAuswahlTMP_Anzeige_Row)
        Me.Sort = Sort
    End Sub

End Class
