' Wraps a typed row of the Kasse_Gutschriften voucher table in a bindable object whose properties
' read and write the row's columns one to one. Unlike the receipt wrappers, values pass through
' without NZ defaults. Only the Row and KassenNr setters raise PropertyChanged; the rest change
' the row without notice. clsDaten_Gutscheine_Historie_Row adds no members and differs from the
' base only by its type.
Imports System.ComponentModel

Public Class clsDaten_Gutscheine_Row_Definition
    Implements INotifyPropertyChanged

    Private m_Row As Kasse_Gutschriften.Kasse_GutschriftenRow
    ''' <summary>
    ''' Apart from KassenNr, assigning Row is the only change bound views are told about, and it
    ''' refreshes all properties at once.
    ''' </summary>
    Property Row As Kasse_Gutschriften.Kasse_GutschriftenRow
        Get
            Return m_Row
        End Get
        Set(value As Kasse_Gutschriften.Kasse_GutschriftenRow)
            m_Row = value
            PropertyChanged("Row")
        End Set
    End Property

    Property KassenNr As Integer
        Get
            ' Reads the typed column directly; no NZ default is applied, so an empty column is
            ' handled by the typed row itself.
            Return Row.KassenNr
        End Get
        Set(value As Integer)
            Row.KassenNr = value
            PropertyChanged("KassenNr")
        End Set
    End Property

    ''' <summary>
    ''' From here on, setters write into the row without raising PropertyChanged.
    ''' </summary>
    Property GutschriftNr As Integer
        Get
            Return Row.GutschriftNr
        End Get
        Set(value As Integer)
            Row.GutschriftNr = value
        End Set
    End Property

    Property BelegNr As Integer
        Get
            Return Row.BelegNr
        End Get
        Set(value As Integer)
            Row.BelegNr = value
        End Set
    End Property

    Property AdrNummer As Integer
        Get
            Return Row.AdrNummer
        End Get
        Set(value As Integer)
            Row.AdrNummer = value
        End Set
    End Property

    ''' <summary>
    ''' Exposed as Integer here, while the receipt wrapper uses Short for its AdrGruppe.
    ''' </summary>
    Property AdrGruppe As Integer
        Get
            Return Row.AdrGruppe
        End Get
        Set(value As Integer)
            Row.AdrGruppe = value
        End Set
    End Property

    Property Bemerkung As String
        Get
            Return Row.Bemerkung
        End Get
        Set(value As String)
            Row.Bemerkung = value
        End Set
    End Property

    Property AnlageZeit As Date
        Get
            Return Row.AnlageZeit
        End Get
        Set(value As Date)
            Row.AnlageZeit = value
        End Set
    End Property

    Property Betrag As Double
        Get
            Return Row.Betrag
        End Get
        Set(value As Double)
            Row.Betrag = value
        End Set
    End Property

    Property Erledigt As Boolean
        Get
            Return Row.Erledigt
        End Get
        Set(value As Boolean)
            Row.Erledigt = value
        End Set
    End Property

    Property LetzterAbgleich As Date
        Get
            Return Row.LetzterAbgleich
        End Get
        Set(value As Date)
            Row.LetzterAbgleich = value
        End Set
    End Property

    Property Eingelöst_Am As Date
        Get
            Return Row.Eingelöst_Am
        End Get
        Set(value As Date)
            Row.Eingelöst_Am = value
        End Set
    End Property

    Property Mwst As Short
        Get
            Return Row.Mwst
        End Get
        Set(value As Short)
            Row.Mwst = value
        End Set
    End Property

    ''' <summary>
    ''' The property name differs from the column it maps to: it reads and writes Filiale.
    ''' </summary>
    Property GutscheinVonFilialNr As Long
        Get
            Return Row.Filiale
        End Get
        Set(value As Long)
            Row.Filiale = value
        End Set
    End Property

    Property FilialKundenNr As Long
        Get
            Return Row.FilialKundenNr
        End Get
        Set(value As Long)
            Row.FilialKundenNr = value
        End Set
    End Property

    Property AdrSuchName As String
        Get
            Return Row.AdrSuchName
        End Get
        Set(value As String)
            Row.AdrSuchName = value
        End Set
    End Property

    Property AdrStrasse As String
        Get
            Return Row.AdrStrasse
        End Get
        Set(value As String)
            Row.AdrStrasse = value
        End Set
    End Property

    Property AdrPLZ As String
        Get
            Return Row.AdrPLZ
        End Get
        Set(value As String)
            Row.AdrPLZ = value
        End Set
    End Property

    Property AdrOrt As String
        Get
            Return Row.AdrOrt
        End Get
        Set(value As String)
            Row.AdrOrt = value
        End Set
    End Property

    Property AusstellungsBetrag As Double
        Get
            Return Row.AusstellungsBetrag
        End Get
        Set(value As Double)
            Row.AusstellungsBetrag = value
        End Set
    End Property

    Property Storniert As Boolean
        Get
            Return Row.Storniert
        End Get
        Set(value As Boolean)
            Row.Storniert = value
        End Set
    End Property

    Property ProgID As String
        Get
            Return Row.ProgID
        End Get
        Set(value As String)
            Row.ProgID = value
        End Set
    End Property

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Public, so outside code can announce a change by name, for example after setters that raise
    ''' nothing themselves.
    ''' </summary>
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Row must be a valid row before any property is read, because every getter dereferences it
    ''' without a check.
    ''' </summary>
    Sub New(R As Kasse_Gutschriften.Kasse_GutschriftenRow)
        Row = R
    End Sub

End Class

Public Class clsDaten_Gutscheine_Historie_Row
    Inherits clsDaten_Gutscheine_Row_Definition
    ''' <summary>
    ''' The base constructor already sets Row; assigning the same row again raises a second Row
    ''' notification.
    ''' </summary>
    Sub New(R As Kasse_Gutschriften.Kasse_GutschriftenRow)
        MyBase.New(R)
        Row = R
    End Sub

End Class
