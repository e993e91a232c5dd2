' Wraps one typed reservation-detail row so that each property reads and writes the matching
' column of that row directly, with no local copy. The parent reservation is held beside the row.
' ParentReservierung is the only property whose setter raises a change notification through
' INotifyPropertyChanged. Changes to row columns notify nobody unless a caller invokes
' PropertyChanged itself. Instances meant for data access are built with the two-argument
' constructor, which supplies both the row and the parent.
Imports System.ComponentModel
Public Class clsArtikel_Kundenreservierung_Details
    Implements System.ComponentModel.INotifyPropertyChanged

    Private objParentReservierung As clsArtikel_Kundenreservierung
    ''' <summary>
    ''' The event is private but bound to INotifyPropertyChanged.PropertyChanged, so listeners such
    ''' as data binding subscribe through the interface, and it is raised only from the
    ''' PropertyChanged method.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Property ParentReservierung As clsArtikel_Kundenreservierung
        Get
            Return objParentReservierung
        End Get
        Set(value As clsArtikel_Kundenreservierung)
            ' The field is set before notifying, so a handler that reads ParentReservierung during
            ' the notification sees the new parent.
            objParentReservierung = value
            PropertyChanged("ParentReservierung")
        End Set
    End Property


    ''' <summary>
    ''' The single store for all values below. Getters and setters pass straight through, so an edit
    ''' changes the row itself and is seen by every other holder of the same row object.
    ''' </summary>
    Private objRow As tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsRow

    Public Overridable Property VorgangNr() As String
        Get
            Return objRow.VorgangNr
        End Get
        Set(ByVal Value As String)
            objRow.VorgangNr = Value
        End Set
    End Property
    Public Overridable Property LfdNr() As Integer
        Get
            Return objRow.LfdNr
        End Get
        Set(ByVal Value As Integer)
            objRow.LfdNr = Value
        End Set
    End Property
    Public Overridable Property ArtikelIdent() As Integer
        Get
            Return objRow.ArtikelIdent
        End Get
        Set(ByVal Value As Integer)
            objRow.ArtikelIdent = Value
        End Set
    End Property
    Public Overridable Property MengeBestellt() As Double
        Get
            Return objRow.MengeBestellt
        End Get
        Set(ByVal Value As Double)
            objRow.MengeBestellt = Value
        End Set
    End Property
    Public Overridable Property MengeZugewiesen As Double
        Get
            Return objRow.MengeZugewiesen
        End Get
        Set(ByVal Value As Double)
            objRow.MengeZugewiesen = Value
        End Set
    End Property
    Public Overridable Property Best_VorgangNr As Integer
        Get
            Return objRow.Best_VorgangNr
        End Get
        Set(ByVal Value As Integer)
            objRow.Best_VorgangNr = Value
        End Set
    End Property
    Public Overridable Property Best_WE_VorgangNr As Integer
        Get
            Return objRow.Best_WE_VorgangNr
        End Get
        Set(ByVal Value As Integer)
            objRow.Best_WE_VorgangNr = Value
        End Set
    End Property
    Public Overridable Property Best_LfdNr As Short
        Get
            Return objRow.Best_LfdNr
        End Get
        Set(ByVal Value As Short)
            objRow.Best_LfdNr = Value
        End Set
    End Property
    Public Overridable Property VK As Double
        Get
            Return objRow.VK
        End Get
        Set(ByVal Value As Double)
            objRow.VK = Value
        End Set
    End Property

    Public Overridable Property vormerken As Boolean
        Get
            Return objRow.vormerken
        End Get
        Set(ByVal Value As Boolean)
            objRow.vormerken = Value
        End Set
    End Property

    Public Overridable Property VerlagBest As Boolean
        Get
            Return objRow.VerlagBest
        End Get
        Set(ByVal Value As Boolean)
            objRow.VerlagBest = Value
        End Set
    End Property

    Public Overridable Property BestAbt_Bemerkung As String
        Get
            Return objRow.BestAbt_Bemerkung
        End Get
        Set(ByVal Value As String)
            objRow.BestAbt_Bemerkung = Value
        End Set
    End Property

    Public Overridable Property MengeAusLagerGebucht As Double
        Get
            Return objRow.MengeAusLagerGebucht
        End Get
        Set(ByVal Value As Double)
            objRow.MengeAusLagerGebucht = Value
        End Set
    End Property

    Public Overridable Property LagerBuchungsDatum As Date
        Get
            Return objRow.LagerBuchungsDatum
        End Get
        Set(ByVal Value As Date)
            objRow.LagerBuchungsDatum = Value
        End Set
    End Property

    Public Overridable Property Bemerkung As String
        Get
            Return objRow.Bemerkung
        End Get
        Set(ByVal Value As String)
            objRow.Bemerkung = Value
        End Set
    End Property

    Public Overridable Property RückgabeMenge As Double
        Get
            Return objRow.RückgabeMenge
        End Get
        Set(ByVal Value As Double)
            objRow.RückgabeMenge = Value
        End Set
    End Property
    Public Overridable Property ZugewiesenDatum As Date
        Get
            Return objRow.ZugewiesenDatum
        End Get
        Set(ByVal Value As Date)
            objRow.ZugewiesenDatum = Value
        End Set
    End Property

    Public Overridable Property MengeUrsprünglichBestellt As Double
        Get
            Return objRow.MengeUrsprünglichBestellt
        End Get
        Set(ByVal Value As Double)
            objRow.MengeUrsprünglichBestellt = Value
        End Set
    End Property


    ''' <summary>
    ''' Public so that outside code, for example after changing a row-backed property, can notify
    ''' listeners under any property name; the sender passed is always this instance.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Row and parent are stored as given, without checks; a Nothing row makes every row-backed
    ''' property throw NullReferenceException on access.
    ''' </summary>
    Public Sub New(ByVal Parent As clsArtikel_Kundenreservierung, ByVal R As tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsRow)
        objRow = R
        objParentReservierung = Parent
    End Sub


    ''' <summary>
    ''' Leaves objRow unset, so on an instance built this way only ParentReservierung and
    ''' PropertyChanged work, and any row-backed property throws NullReferenceException.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
