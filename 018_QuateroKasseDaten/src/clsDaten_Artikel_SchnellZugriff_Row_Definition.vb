' Base wrapper that exposes the columns of one quick-access article row as bindable properties.
' Each property reads and writes the held row directly and raises PropertyChanged with its own
' name when set, so bound views refresh. Sortierung is Overridable so a derived class can add
' behaviour, such as saving, on each change of sort order.
Imports System.ComponentModel


Public Class clsDaten_Artikel_SchnellZugriff_Row_Definition
    Implements INotifyPropertyChanged
    Private m_Row As Artikel_Kasse_SchnellZugriff.Artikel_Kasse_SchnellZugriffRow
    Public Property Row As Artikel_Kasse_SchnellZugriff.Artikel_Kasse_SchnellZugriffRow
        Get
            Return m_Row
        End Get
        Set(ByVal value As Artikel_Kasse_SchnellZugriff.Artikel_Kasse_SchnellZugriffRow)
            m_Row = value
            PropertyChanged("Row")
        End Set
    End Property

    Public Property KassenNr As Integer
        Get
            Return Row.KassenNr
        End Get
        Set(value As Integer)
            Row.KassenNr = value
            PropertyChanged("KassenNr")
        End Set
    End Property

    Public Property HKZ As String
        Get
            Return Row.HKZ
        End Get
        Set(value As String)
            Row.HKZ = value
            PropertyChanged("HKZ")
        End Set
    End Property

    Public Property BestellNr As String
        Get
            Return Row.BestellNr
        End Get
        Set(value As String)
            Row.BestellNr = value
            PropertyChanged("BestellNr")
        End Set
    End Property

    Public Property ArtikelIdent As Integer
        Get
            Return Row.ArtikelIdent
        End Get
        Set(value As Integer)
            Row.ArtikelIdent = value
            PropertyChanged("ArtikelIdent")
        End Set
    End Property

    ''' <summary>
    ''' An override replaces this setter entirely, so it must raise the notification itself, as the
    ''' display wrapper does.
    ''' </summary>
    Public Overridable Property Sortierung As Integer
        Get
            Return Row.Sortierung
        End Get
        Set(value As Integer)
            Row.Sortierung = value
            PropertyChanged("Sortierung")
        End Set
    End Property

    ''' <summary>
    ''' The event is private, but it implements the interface event, so listeners attach through
    ''' INotifyPropertyChanged and only PropertyChanged(Name) raises it.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' A Nothing row is accepted here, but any later column property read or write will then fail;
    ''' the "Row" notification fires before any listener exists.
    ''' </summary>
    Public Sub New(ByVal R As Artikel_Kasse_SchnellZugriff.Artikel_Kasse_SchnellZugriffRow)
        Row = R
    End Sub
End Class
