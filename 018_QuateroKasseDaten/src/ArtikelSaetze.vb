' Data classes for article records. ArtikelSatzAllgemein holds the shared quantity, VAT, discount
' and stock fields, and two derived record shapes add price, text and reservation fields.
' clsDaten_Artikel_Suche_Row_Anzeige wraps an ArtikelBase row for binding: most of its properties
' read and write through that row and raise PropertyChanged under their own name. A small class
' carries the identity and number of a reserved article.
Imports BelleTra.Artikel.Allgemein
Public Class ArtikelSatzAllgemein
    Public Property ArtikelID As Long
    Public Property Matchcode As String
    ''' <summary>
    ''' Quantity starts at 1, so a new record counts as one unit unless set otherwise.
    ''' </summary>
    Public Property Menge As Double = 1
    Public Property MwstKz As String
    ''' <summary>
    ''' The VAT rate is kept as a string, not a number.
    ''' </summary>
    Public Property MwstSatz As String
    Public Property Rabatt As Double
    Public Property ArtikelNummer As String
    Public Property LagerBereitsGebucht As Boolean
    Public Property LagerBestand As Double = 0
    Public Property GutscheinVonFilialNr As Long = 0
End Class

Public Class ArtikelSatz_Evrovan
    Inherits ArtikelSatzAllgemein
    Public Property HKZ As String
    Public Property BestellNr As String
    Public Property Text1 As String
    Public Property Text2 As String
    Public Property Text3 As String
    Public Property LangText As String
    Public Property ListenVk As Double
    Public Property ZuschlagVk As Double
    Public Property EK As Double
    Public Property LetztEkDatum As Date
    Public Property BewegungsDatum As Date

End Class
Public Class ArtikelSatz_DORDEREL
    Inherits ArtikelSatzAllgemein
    ''' <summary>
    ''' Numbering starts at 1, so the following members are 2, 3 and 4, and no member has the value
    ''' 0.
    ''' </summary>
    Public Enum eArtikelKommtVonOrt
        NurLagerArtikel = 1
        NurEinReservierungsArtikel
        NurMehrereReservierungsArtikel
        LagerUndReserVierungsArtikel
    End Enum
    Public Property EK As Double
    Public Property ISBN As String
    Public Property Vk1 As Double
    Public Property Vk2 As Double
    Public Property Bezeichnung As String
    Public Property LetztEkDatum As Date
    Public Property BewegungsDatum As Date
    Public Property BundleArtikel As String
    Public Property BestellteMenge As Double
    Public Property Rabattierbar As Boolean
    Public Property AnzahlBundleArtikel As Integer
    Public Property ReservierungsNummer As String = ""
    Public Property VorgangsArtikel As Boolean = False
    Public Property VorgangsArt As clsDaten_Vorgänge.eVorgangsArt = clsDaten_Vorgänge.eVorgangsArt.Artikel
    ''' <summary>
    ''' Not initialised, so this stays Nothing until a caller assigns a list.
    ''' </summary>
    Public Property BundleDaten As List(Of ArtikelBundleDaten)
    Public Property ArtikelKommtVonOrt As eArtikelKommtVonOrt = eArtikelKommtVonOrt.NurLagerArtikel
End Class
''' <summary>
''' Row plus Anzeigefelder/ Eigenschaften (z.B. für Grid)
''' </summary>
Public Class clsDaten_Artikel_Suche_Row_Anzeige
    Implements System.ComponentModel.INotifyPropertyChanged

    Private m_Row As ArtikelBase
    Public Property Row As ArtikelBase
        Get
            Return m_Row
        End Get
        Set(value As ArtikelBase)
            m_Row = value
            ' Only "Row" is announced here, so bound views of ArtikelIdent, ISBN, KurzText and VK
            ' are not told that their values changed with the row.
            PropertyChanged("Row")
        End Set

    End Property

    Public Property ArtikelIdent As Integer
        Get
            ' Each row-backed property dereferences Row directly, so reading or writing one while
            ' Row is Nothing throws.
            Return Row.ArtikelIdent
        End Get
        Set(value As Integer)
            Row.ArtikelIdent = value
            PropertyChanged("ArtikelIdent")
        End Set
    End Property
    ''' <summary>
    ''' HKZ and BestellNr are stored on the wrapper itself, not on Row, and their setters raise no
    ''' notification.
    ''' </summary>
    Public Property HKZ As String
    Public Property BestellNr As String

    Public Property ISBN As String
        Get
            ' Both the getter and the setter pass the value through UtilString.NZ.
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row.ISBN)
        End Get
        Set(value As String)
            Row.ISBN = Quatero.Basis.Datentypen.UtilString.NZ(value)
            PropertyChanged("ISBN")
        End Set
    End Property
    Public Property KurzText As String
        Get
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row.Matchcode)
        End Get
        Set(value As String)
            Row.Matchcode = Quatero.Basis.Datentypen.UtilString.NZ(value)
            PropertyChanged("KurzText")
        End Set
    End Property
    Public Property VK As Double
        Get
            ' VK is converted with CDbl on each read.
            Return CDbl(Row.VK)
        End Get
        Set(value As Double)
            Row.VK = value
            PropertyChanged("VK")
        End Set
    End Property

    ''' <summary>
    ''' The event is Private but implements INotifyPropertyChanged.PropertyChanged, so binding code
    ''' attaches to it through the interface. Only the PropertyChanged method raises it.
    ''' </summary>
    Private Event CallPropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' This method is public, so a caller can raise a notification for any property name, including
    ''' names that no property has.
    ''' </summary>
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

    Public Sub New(r As ArtikelBase)
        ' The constructor assigns through the Row setter, so construction already raises the "Row"
        ' notification.
        Row = r
    End Sub
End Class

''' <summary>
''' Nur für Reservierung
''' </summary>
Public Class clsArtikelSatzBeiReservierung
    ''' <summary>
    ''' Both strings default to empty rather than Nothing.
    ''' </summary>
    Public Property Bezeichnung As String = ""
    Public Property ReservierungsNummer As String = ""
    Public Property ArtikelIdent As Integer = 0
End Class
