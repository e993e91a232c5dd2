' Base wrapper that exposes each column of a Kasse_ArtikelFuerAbschluss row as a property, for
' binding and for subclasses such as clsDaten_Kasse_FremdGS_Row. Every property reads and writes
' Row directly, so Row must be set before any of them is used. Only assigning Row raises
' PropertyChanged.
Imports System.ComponentModel

Public Class clsDaten_Kasse_ArtikelFuerAbschluss_Row_Definition
    Implements INotifyPropertyChanged

    Private m_Row As Kasse_ArtikelFuerAbschluss.Kasse_ArtikelFuerAbschlussRow
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Property Row() As Kasse_ArtikelFuerAbschluss.Kasse_ArtikelFuerAbschlussRow
        Get
            Return m_Row
        End Get
        Set(value As Kasse_ArtikelFuerAbschluss.Kasse_ArtikelFuerAbschlussRow)
            m_Row = value
            PropertyChanged("Row")
        End Set
    End Property

    ''' <summary>
    ''' The column setters below change only the in-memory row. Nothing here saves it or notifies
    ''' bound views, so views refresh only when Row is reassigned.
    ''' </summary>
    Public Property AbschlussNummer As Integer
        Get
            Return Row.AbschlussNummer
        End Get
        Set(value As Integer)
            Row.AbschlussNummer = value
        End Set
    End Property
    Public Property ArtikelID As Integer
        Get
            Return Row.ArtikelID
        End Get
        Set(value As Integer)
            Row.ArtikelID = value
        End Set
    End Property
    Public Property Gutschein As Boolean
        Get
            Return Row.Gutschein
        End Get
        Set(value As Boolean)
            Row.Gutschein = value
        End Set
    End Property
    Public Property ID As Integer
        Get
            Return Row.ID
        End Get
        Set(value As Integer)
            Row.ID = value
        End Set
    End Property
    Public Property KontoNummer As String
        Get
            Return Row.KontoNummer
        End Get
        Set(value As String)
            Row.KontoNummer = value
        End Set
    End Property
    Public Property Stück As Double
        Get
            Return Row.Stück
        End Get
        Set(value As Double)
            Row.Stück = value
        End Set
    End Property
    Public Property Typ As Byte
        Get
            Return Row.Typ
        End Get
        Set(value As Byte)
            Row.Typ = value
        End Set
    End Property
    Public Property Umsatz As Double
        Get
            Return Row.Umsatz
        End Get
        Set(value As Double)
            Row.Umsatz = value
        End Set
    End Property

    ''' <summary>
    ''' Public so that callers and subclasses can raise change notification for any property name.
    ''' </summary>
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Assigning through the Row property raises PropertyChanged, which has no subscribers yet at
    ''' construction time.
    ''' </summary>
    Public Sub New(R As Kasse_ArtikelFuerAbschluss.Kasse_ArtikelFuerAbschlussRow)
        Row = R
    End Sub
End Class
