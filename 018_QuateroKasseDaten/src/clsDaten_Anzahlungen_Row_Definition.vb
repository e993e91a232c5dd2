' Base wrapper that exposes the columns of one down-payment data row as properties and raises
' PropertyChanged for binding. Every property reads and writes the held row directly, so no
' separate copy of the values exists, and changes stay pending in the row until an adapter update.
' Only Row and KassenNr raise notifications when set; the other setters change the row without
' notifying. Derived classes call the public PropertyChanged method to announce their own
' properties.
Imports System.ComponentModel


Public Class clsDaten_Anzahlungen_Row_Definition
    Implements INotifyPropertyChanged
    Private m_Row As Kasse_Anzahlungen.Kasse_AnzahlungenRow
    ''' <summary>
    ''' Replacing the row raises a notification for "Row" only, not for the column properties, even
    ''' though all their values change with it.
    ''' </summary>
    Public Property Row As Kasse_Anzahlungen.Kasse_AnzahlungenRow
        Get
            Return m_Row
        End Get
        Set(ByVal value As Kasse_Anzahlungen.Kasse_AnzahlungenRow)
            m_Row = value
            PropertyChanged("Row")
        End Set
    End Property

    ''' <summary>
    ''' Every column property goes through Row, so reading or writing any of them while Row is
    ''' Nothing throws a NullReferenceException.
    ''' </summary>
    Public Property KassenNr As Integer
        Get
            Return Row.KassenNr
        End Get
        Set(value As Integer)
            Row.KassenNr = value
            PropertyChanged("KassenNr")
        End Set
    End Property

    Public Property ReservierungsNummer As String
        Get
            Return Row.Reservierungsnummer
        End Get
        Set(value As String)
            Row.Reservierungsnummer = value
        End Set
    End Property

    Public Property BelegNr As Integer
        Get
            Return Row.BelegNr
        End Get
        Set(value As Integer)
            Row.BelegNr = value
        End Set
    End Property

    Public Property AdrNummer As Integer
        Get
            Return Row.AdrNummer
        End Get
        Set(value As Integer)
            Row.AdrNummer = value
        End Set
    End Property

    Public Property AdrGruppe As Integer
        Get
            Return Row.AdrGruppe
        End Get
        Set(value As Integer)
            Row.AdrGruppe = value
        End Set
    End Property

    Public Property Bemerkung As String
        Get
            Return Row.Bemerkung
        End Get
        Set(value As String)
            Row.Bemerkung = value
        End Set
    End Property

    Public Property AnlageZeit As DateTime
        Get
            Return Row.AnlageZeit
        End Get
        Set(value As DateTime)
            Row.AnlageZeit = value
        End Set
    End Property

    Public Property Betrag As Double
        Get
            Return Row.Betrag
        End Get
        Set(value As Double)
            Row.Betrag = value
        End Set
    End Property


    Public Property Erledigt As Boolean
        Get
            Return Row.Erledigt
        End Get
        Set(value As Boolean)
            Row.Erledigt = value
        End Set
    End Property

    Public Property LetzterAbgleich As DateTime
        Get
            Return Row.LetzterAbgleich
        End Get
        Set(value As DateTime)
            Row.LetzterAbgleich = value
        End Set
    End Property

    Public Property Mwst As Int16
        Get
            Return Row.MWST
        End Get
        Set(value As Int16)
            Row.MWST = value
        End Set
    End Property

    Public Property Mwst_Satz As Double
        Get
            Return Row.MWST_Satz
        End Get
        Set(value As Double)
            Row.MWST_Satz = value
        End Set
    End Property

    ''' <summary>
    ''' The event is private and named differently, but because it implements the interface event,
    ''' outside code subscribes through INotifyPropertyChanged. Only this class raises it, through
    ''' the PropertyChanged method.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Name is passed on unchecked, so it must match a property name exactly for bound controls to
    ''' refresh.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Assigning through the Row property raises a notification during construction, before any
    ''' handler can be attached.
    ''' </summary>
    Public Sub New(ByVal R As Kasse_Anzahlungen.Kasse_AnzahlungenRow)
        Row = R
    End Sub
End Class
