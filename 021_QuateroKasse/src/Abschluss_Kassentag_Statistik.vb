' Holds the figures for counting a till at closing. Bargeld takes counts of loose coins, coin
' rolls and banknotes per denomination and turns them into euro sums per denomination and per
' group. Unbar holds expected counts and amounts for five non-cash payment kinds, and
' AbschlussStatistik hands its form to a base class. Bargeld and Unbar both implement
' INotifyPropertyChanged, so bound views refresh whenever a setter runs. The overall cash figure
' is not derived on its own: Gesamt_BargeldBerechnen has to be called after the counts change, and
' it does nothing while its form reports BeimLaden.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports System.Windows.Markup
Imports System.ComponentModel

''' <summary>
''' Each coin denomination has two inputs, whole rolls and loose pieces, while each note
''' denomination has one count; every Summe_ property is recomputed from these counts on each read
''' and returned in euros as Double.
''' </summary>
Public Class Bargeld
    Implements INotifyPropertyChanged 'Now it will implement the interface
    'you need to declare the event to be fired when a property will change.
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises the private event, which outside code can only reach through
    ''' INotifyPropertyChanged.PropertyChanged; the name passed must match a property name exactly,
    ''' or a binding listening for that property will not refresh.
    ''' </summary>
    Friend Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Rolls are turned into pieces before the face value is applied: 2 rolls and 7 loose coins
    ''' give (2*50 + 7) * 0.01 = 1.07 euros. Because the result is a Double, such sums can carry
    ''' small binary rounding differences.
    ''' </summary>
    Public ReadOnly Property Summe_Cent As Double
        Get
            Return (UtilInt.NZ(Anz_Cent_Rolle * 50, 0) + Anz_Cent) * 0.01
        End Get
    End Property
    ''' <summary>
    ''' Same rule as Summe_Cent with 50 pieces per roll: 1 roll and 4 loose give (50 + 4) * 0.02 =
    ''' 1.08.
    ''' </summary>
    Public ReadOnly Property Summe_2Cent As Double
        Get
            Return (UtilInt.NZ(Anz_2Cent_Rolle * 50, 0) + Anz_2Cent) * 0.02
        End Get
    End Property
    Public ReadOnly Property Summe_5Cent As Double
        Get
            Return (UtilInt.NZ(Anz_5Cent_Rolle * 50, 0) + Anz_5Cent) * 0.05
        End Get
    End Property
    Public ReadOnly Property Summe_10Cent As Double
        Get
            ' The 10, 20 and 50 cent rolls count 40 pieces: 3 rolls and 5 loose give (3*40 + 5) *
            ' 0.1 = 12.5.
            Return (UtilInt.NZ(Anz_10Cent_Rolle * 40, 0) + Anz_10Cent) * 0.1
        End Get
    End Property
    Public ReadOnly Property Summe_20Cent As Double
        Get
            Return (UtilInt.NZ(Anz_20Cent_Rolle * 40, 0) + Anz_20Cent) * 0.2
        End Get
    End Property
    Public ReadOnly Property Summe_50Cent As Double
        Get
            Return (UtilInt.NZ(Anz_50Cent_Rolle * 40, 0) + Anz_50Cent) * 0.5
        End Get
    End Property
    Public ReadOnly Property Summe_Euro As Double
        Get
            ' The 1 and 2 euro rolls count 25 pieces, and the factor 1 keeps the pattern of the
            ' other coin sums: 2 rolls and 3 loose give 53.
            Return (UtilInt.NZ(Anz_Euro_Rolle * 25, 0) + Anz_Euro) * 1
        End Get
    End Property
    Public ReadOnly Property Summe_2Euro As Double
        Get
            ' 1 roll and 3 loose 2-euro coins give (25 + 3) * 2 = 56.
            Return (UtilInt.NZ(Anz_2Euro_Rolle * 25, 0) + Anz_2Euro) * 2
        End Get
    End Property
    ''' <summary>
    ''' Adds the six note sums; it is not announced by any setter, so a view bound to it refreshes
    ''' only when something else raises its name.
    ''' </summary>
    Public ReadOnly Property Summe_Scheine As Double
        Get
            Return Summe_5Euro + Summe_10Euro + Summe_20Euro + Summe_50Euro + Summe_100Euro + Summe_200Euro
        End Get
    End Property
    ''' <summary>
    ''' Adds the eight coin sums. Like Summe_Scheine, it is computed on read and never raised by a
    ''' count setter.
    ''' </summary>
    Public ReadOnly Property Summe_HartGeld As Double
        Get
            Return Summe_Cent + Summe_2Cent + Summe_5Cent + Summe_10Cent + Summe_20Cent + Summe_50Cent + Summe_Euro + Summe_2Euro
        End Get
    End Property
    ''' <summary>
    ''' The Int32 product is widened to Double on return: 3 notes give 15.
    ''' </summary>
    Public ReadOnly Property Summe_5Euro As Double
        Get
            Return Anz_5Euro * 5
        End Get
    End Property
    Public ReadOnly Property Summe_10Euro As Double
        Get
            Return Anz_10Euro * 10
        End Get
    End Property
    Public ReadOnly Property Summe_20Euro As Double
        Get
            Return Anz_20Euro * 20
        End Get
    End Property
    Public ReadOnly Property Summe_50Euro As Double
        Get
            Return Anz_50Euro * 50
        End Get
    End Property
    Public ReadOnly Property Summe_100Euro As Double
        Get
            Return Anz_100Euro * 100
        End Get
    End Property
    Public ReadOnly Property Summe_200Euro As Double
        Get
            Return Anz_200Euro * 200
        End Get
    End Property

#Region " TOOLTIPS "

    ''' <summary>
    ''' These texts repeat the roll sizes used in the Summe_ getters (50, 40 and 25); if a roll size
    ''' changes in a sum, the matching tooltip has to change with it.
    ''' </summary>
    Public ReadOnly Property Anz_Cent_Rolle_Tip As String
        Get
            Return "Rolle enthält " & 50.ToString() & " Stücke"
        End Get
    End Property
    Public ReadOnly Property Anz_2Cent_Rolle_Tip As String
        Get
            Return "Rolle enthält " & 50.ToString() & " Stücke"
        End Get
    End Property
    Public ReadOnly Property Anz_5Cent_Rolle_Tip As String
        Get
            Return "Rolle enthält " & 50.ToString() & " Stücke"
        End Get
    End Property
    Public ReadOnly Property Anz_10Cent_Rolle_Tip As String
        Get
            Return "Rolle enthält " & 40.ToString() & " Stücke"
        End Get
    End Property
    Public ReadOnly Property Anz_20Cent_Rolle_Tip As String
        Get
            Return "Rolle enthält " & 40.ToString() & " Stücke"
        End Get
    End Property
    Public ReadOnly Property Anz_50Cent_Rolle_Tip As String
        Get
            Return "Rolle enthält " & 40.ToString() & " Stücke"
        End Get
    End Property
    Public ReadOnly Property Anz_Euro_Rolle_Tip As String
        Get
            Return "Rolle enthält " & 25.ToString() & " Stücke"
        End Get
    End Property
    Public ReadOnly Property Anz_2Euro_Rolle_Tip As String
        Get
            Return "Rolle enthält " & 25.ToString() & " Stücke"
        End Get
    End Property
#End Region

#Region " Hartgeld "

    ''' <summary>
    ''' Backing fields start at 0, so a new Bargeld reports 0 for every count and sum until the
    ''' setters are used.
    ''' </summary>
    Private m_Anz_Cent_Rolle As Int32
    Public Property Anz_Cent_Rolle As Int32
        Get
            Return UtilInt.NZ(m_Anz_Cent_Rolle, 0)
        End Get
        Set(value As Int32)
            ' The value is stored before the notifications, so a handler that reads Summe_Cent
            ' during the event already sees the new count.
            m_Anz_Cent_Rolle = value
            PropertyChanged("Anz_Cent_Rolle")
            ' Only the count and its own denomination sum are announced; group sums and
            ' Gesamt_BarGeld are left as they are.
            PropertyChanged("Summe_Cent")
        End Set
    End Property

    Private m_Anz_Cent As Int32
    Public Property Anz_Cent As Int32
        Get
            Return UtilInt.NZ(m_Anz_Cent, 0)
        End Get
        Set(value As Int32)
            m_Anz_Cent = value
            PropertyChanged("Anz_Cent")
            PropertyChanged("Summe_Cent")
        End Set
    End Property



    Private m_Anz_2Cent_Rolle As Int32
    Public Property Anz_2Cent_Rolle As Int32
        Get
            Return UtilInt.NZ(m_Anz_2Cent_Rolle, 0)
        End Get
        Set(value As Int32)
            m_Anz_2Cent_Rolle = value
            PropertyChanged("Anz_2Cent_Rolle")
            PropertyChanged("Summe_2Cent")
        End Set
    End Property

    Private m_Anz_2Cent As Int32
    Public Property Anz_2Cent As Int32
        Get
            Return UtilInt.NZ(m_Anz_2Cent, 0)
        End Get
        Set(value As Int32)
            m_Anz_2Cent = value
            PropertyChanged("Anz_2Cent")
            PropertyChanged("Summe_2Cent")
        End Set
    End Property

    Private m_Anz_5Cent_Rolle As Int32
    Public Property Anz_5Cent_Rolle As Int32
        Get
            Return UtilInt.NZ(m_Anz_5Cent_Rolle, 0)
        End Get
        Set(value As Int32)
            m_Anz_5Cent_Rolle = value
            PropertyChanged("Anz_5Cent_Rolle")
            PropertyChanged("Summe_5Cent")
        End Set
    End Property

    Private m_Anz_5Cent As Int32
    Public Property Anz_5Cent As Int32
        Get
            Return UtilInt.NZ(m_Anz_5Cent, 0)
        End Get
        Set(value As Int32)
            m_Anz_5Cent = value
            PropertyChanged("Anz_5Cent")
            PropertyChanged("Summe_5Cent")
        End Set
    End Property

    Private m_Anz_10Cent_Rolle As Int32
    Public Property Anz_10Cent_Rolle As Int32
        Get
            Return UtilInt.NZ(m_Anz_10Cent_Rolle, 0)
        End Get
        Set(value As Int32)
            m_Anz_10Cent_Rolle = value
            PropertyChanged("Anz_10Cent_Rolle")
            PropertyChanged("Summe_10Cent")
        End Set
    End Property

    Private m_Anz_10Cent As Int32
    Public Property Anz_10Cent As Int32
        Get
            Return UtilInt.NZ(m_Anz_10Cent, 0)
        End Get
        Set(value As Int32)
            m_Anz_10Cent = value
            PropertyChanged("Anz_10Cent")
            PropertyChanged("Summe_10Cent")
        End Set
    End Property

    Private m_Anz_20Cent_Rolle As Int32
    Public Property Anz_20Cent_Rolle As Int32
        Get
            Return UtilInt.NZ(m_Anz_20Cent_Rolle, 0)
        End Get
        Set(value As Int32)
            m_Anz_20Cent_Rolle = value
            PropertyChanged("Anz_20Cent_Rolle")
            PropertyChanged("Summe_20Cent")
        End Set
    End Property

    Private m_Anz_20Cent As Int32
    Public Property Anz_20Cent As Int32
        Get
            Return UtilInt.NZ(m_Anz_20Cent, 0)
        End Get
        Set(value As Int32)
            m_Anz_20Cent = value
            PropertyChanged("Anz_20Cent")
            PropertyChanged("Summe_20Cent")
        End Set
    End Property

    Private m_Anz_50Cent_Rolle As Int32
    Public Property Anz_50Cent_Rolle As Int32
        Get
            Return UtilInt.NZ(m_Anz_50Cent_Rolle, 0)
        End Get
        Set(value As Int32)
            m_Anz_50Cent_Rolle = value
            PropertyChanged("Anz_50Cent_Rolle")
            PropertyChanged("Summe_50Cent")
        End Set
    End Property

    Private m_Anz_50Cent As Int32
    Public Property Anz_50Cent As Int32
        Get
            Return UtilInt.NZ(m_Anz_50Cent, 0)
        End Get
        Set(value As Int32)
            m_Anz_50Cent = value
            PropertyChanged("Anz_50Cent")
            PropertyChanged("Summe_50Cent")
        End Set
    End Property

    Private m_Anz_Euro_Rolle As Int32
    Public Property Anz_Euro_Rolle As Int32
        Get
            Return UtilInt.NZ(m_Anz_Euro_Rolle, 0)
        End Get
        Set(value As Int32)
            m_Anz_Euro_Rolle = value
            PropertyChanged("Anz_Euro_Rolle")
            PropertyChanged("Summe_Euro")
        End Set
    End Property

    Private m_Anz_Euro As Int32
    Public Property Anz_Euro As Int32
        Get
            Return UtilInt.NZ(m_Anz_Euro, 0)
        End Get
        Set(value As Int32)
            m_Anz_Euro = value
            PropertyChanged("Anz_Euro")
            PropertyChanged("Summe_Euro")
        End Set
    End Property

    Private m_Anz_2Euro_Rolle As Int32
    Public Property Anz_2Euro_Rolle As Int32
        Get
            Return UtilInt.NZ(m_Anz_2Euro_Rolle, 0)
        End Get
        Set(value As Int32)
            m_Anz_2Euro_Rolle = value
            PropertyChanged("Anz_2Euro_Rolle")
            PropertyChanged("Summe_2Euro")
        End Set
    End Property

    Private m_Anz_2Euro As Int32
    Public Property Anz_2Euro As Int32
        Get
            Return UtilInt.NZ(m_Anz_2Euro, 0)
        End Get
        Set(value As Int32)
            m_Anz_2Euro = value
            PropertyChanged("Anz_2Euro")
            PropertyChanged("Summe_2Euro")
        End Set
    End Property

#End Region

#Region " Scheine "
    ''' <summary>
    ''' Notes have no roll input, so each setter here raises the note count and its single Summe_
    ''' property.
    ''' </summary>
    Private m_Anz_5Euro As Int32
    Public Property Anz_5Euro As Int32
        Get
            Return UtilInt.NZ(m_Anz_5Euro, 0)
        End Get
        Set(value As Int32)
            m_Anz_5Euro = value
            PropertyChanged("Anz_5Euro")
            PropertyChanged("Summe_5Euro")
        End Set
    End Property

    Private m_Anz_10Euro As Int32
    Public Property Anz_10Euro As Int32
        Get
            Return UtilInt.NZ(m_Anz_10Euro, 0)
        End Get
        Set(value As Int32)
            m_Anz_10Euro = value
            PropertyChanged("Anz_10Euro")
            PropertyChanged("Summe_10Euro")
        End Set
    End Property

    Private m_Anz_20Euro As Int32
    Public Property Anz_20Euro As Int32
        Get
            Return UtilInt.NZ(m_Anz_20Euro, 0)
        End Get
        Set(value As Int32)
            m_Anz_20Euro = value
            PropertyChanged("Anz_20Euro")
            PropertyChanged("Summe_20Euro")
        End Set
    End Property

    Private m_Anz_50Euro As Int32
    Public Property Anz_50Euro As Int32
        Get
            Return UtilInt.NZ(m_Anz_50Euro, 0)
        End Get
        Set(value As Int32)
            m_Anz_50Euro = value
            PropertyChanged("Anz_50Euro")
            PropertyChanged("Summe_50Euro")
        End Set
    End Property

    Private m_Anz_100Euro As Int32
    Public Property Anz_100Euro As Int32
        Get
            Return UtilInt.NZ(m_Anz_100Euro, 0)
        End Get
        Set(value As Int32)
            m_Anz_100Euro = value
            PropertyChanged("Anz_100Euro")
            PropertyChanged("Summe_100Euro")
        End Set
    End Property

    Private m_Anz_200Euro As Int32
    Public Property Anz_200Euro As Int32
        Get
            Return UtilInt.NZ(m_Anz_200Euro, 0)
        End Get
        Set(value As Int32)
            m_Anz_200Euro = value
            PropertyChanged("Anz_200Euro")
            PropertyChanged("Summe_200Euro")
        End Set
    End Property

#End Region

    Private m_Gesamt_Bargeld As Double
    ''' <summary>
    ''' Holds a stored value rather than a computed one: it changes only when assigned, normally
    ''' through Gesamt_BargeldBerechnen, and assigning it raises a change notification.
    ''' </summary>
    Public Property Gesamt_BarGeld As Double
        Get
            Return UtilDouble.NZ(m_Gesamt_Bargeld, 0)
        End Get
        Set(value As Double)
            m_Gesamt_Bargeld = value
            PropertyChanged("Gesamt_Bargeld")
        End Set
    End Property

    Public Sub Gesamt_BargeldBerechnen()
        ' While the form is loading, counts can be assigned one by one without recomputing the
        ' total each time; the total keeps its old value until the method is called again after
        ' loading.
        If m_HauptForm.BeimLaden Then Exit Sub
        ' Sums the same fourteen denomination sums as Summe_HartGeld plus Summe_Scheine. For
        ' example, 2 cent rolls plus 7 cents (1.07) and three 5-euro notes (15) with nothing else
        ' gives 16.07. Assigning through the property rather than the field is what raises the
        ' notification.
        Gesamt_BarGeld = Summe_Cent + Summe_2Cent + Summe_5Cent + Summe_10Cent + Summe_20Cent + Summe_50Cent + Summe_Euro + Summe_2Euro +
                        Summe_5Euro + Summe_10Euro + Summe_20Euro + Summe_50Euro + Summe_100Euro + Summe_200Euro

    End Sub

    ''' <summary>
    ''' Read by Gesamt_BargeldBerechnen for the BeimLaden flag, so it must not be Nothing when that
    ''' method runs.
    ''' </summary>
    Private m_HauptForm As clsUIKassenAbschlussÜbersicht

    ''' <summary>
    ''' The form is stored as given; Bargeld has no constructor without parameters.
    ''' </summary>
    Public Sub New(Hauptform As clsUIKassenAbschlussÜbersicht)
        m_HauptForm = Hauptform
    End Sub

End Class

 

''' <summary>
''' Holds expected (Soll) count and amount pairs for five non-cash kinds; nothing here derives one
''' value from another, so each field is exactly what was last assigned.
''' </summary>
Public Class Unbar
    Implements INotifyPropertyChanged 'Now it will implement the interface
    'you need to declare the event to be fired when a property will change.
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Same mechanism as in Bargeld: the private event is reachable only through the
    ''' INotifyPropertyChanged interface.
    ''' </summary>
    Friend Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Unlike the Bargeld counts, these getters return the field directly without UtilInt.NZ, and
    ''' each setter raises only its own name because no derived property depends on it.
    ''' </summary>
    Private m_Soll_Anz_Telecash As Int32
    Public Property Soll_Anz_Telecash As Int32
        Get
            Return m_Soll_Anz_Telecash
        End Get
        Set(value As Int32)
            m_Soll_Anz_Telecash = value
            PropertyChanged("Soll_Anz_Telecash")
        End Set
    End Property

    Private m_Soll_Anz_Kredit As Int32
    Public Property Soll_Anz_Kredit As Int32
        Get
            Return m_Soll_Anz_Kredit
        End Get
        Set(value As Int32)
            m_Soll_Anz_Kredit = value
            PropertyChanged("Soll_Anz_Kredit")
        End Set
    End Property

    Private m_Soll_Anz_Maestro As Int32
    Public Property Soll_Anz_Maestro As Int32
        Get
            Return m_Soll_Anz_Maestro
        End Get
        Set(value As Int32)
            m_Soll_Anz_Maestro = value
            PropertyChanged("Soll_Anz_Maestro")
        End Set
    End Property

    Private m_Soll_Anz_Last As Int32
    Public Property Soll_Anz_Last As Int32
        Get
            Return m_Soll_Anz_Last
        End Get
        Set(value As Int32)
            m_Soll_Anz_Last = value
            PropertyChanged("Soll_Anz_Last")
        End Set
    End Property

    Private m_Soll_Anz_BuecherScheck As Int32
    Public Property Soll_Anz_BuecherScheck As Int32
        Get
            Return m_Soll_Anz_BuecherScheck
        End Get
        Set(value As Int32)
            m_Soll_Anz_BuecherScheck = value
            PropertyChanged("Soll_Anz_BuecherScheck")
        End Set
    End Property

    ''' <summary>
    ''' Amounts are stored as Double in euros, alongside the Int32 counts above, one per payment
    ''' kind.
    ''' </summary>
    Private m_Soll_Betrag_Telecash As Double
    Public Property Soll_Betrag_Telecash As Double
        Get
            Return m_Soll_Betrag_Telecash
        End Get
        Set(value As Double)
            m_Soll_Betrag_Telecash = value
            PropertyChanged("Soll_Betrag_Telecash")
        End Set
    End Property

    Private m_Soll_Betrag_Kredit As Double
    Public Property Soll_Betrag_Kredit As Double
        Get
            Return m_Soll_Betrag_Kredit
        End Get
        Set(value As Double)
            m_Soll_Betrag_Kredit = value
            PropertyChanged("Soll_Betrag_Kredit")
        End Set
    End Property

    Private m_Soll_Betrag_Maestro As Double
    Public Property Soll_Betrag_Maestro As Double
        Get
            Return m_Soll_Betrag_Maestro
        End Get
        Set(value As Double)
            m_Soll_Betrag_Maestro = value
            PropertyChanged("Soll_Betrag_Maestro")
        End Set
    End Property

    Private m_Soll_Betrag_Last As Double
    Public Property Soll_Betrag_Last As Double
        Get
            Return m_Soll_Betrag_Last
        End Get
        Set(value As Double)
            m_Soll_Betrag_Last = value
            PropertyChanged("Soll_Betrag_Last")
        End Set
    End Property

    Private m_Soll_Betrag_BuecherScheck As Double
    Public Property Soll_Betrag_BuecherScheck As Double
        Get
            Return m_Soll_Betrag_BuecherScheck
        End Get
        Set(value As Double)
            m_Soll_Betrag_BuecherScheck = value
            PropertyChanged("Soll_Betrag_BuecherScheck")
        End Set
    End Property

    Private m_HauptForm As clsUIKassenAbschlussÜbersicht

    ''' <summary>
    ''' Stores the form reference as given; Unbar, like Bargeld, has only this constructor with a
    ''' parameter.
    ''' </summary>
    Public Sub New(Hauptform As clsUIKassenAbschlussÜbersicht)
        m_HauptForm = Hauptform
    End Sub

End Class

''' <summary>
''' Adds to clsUIAbschlussStatistik only a second reference to the form, typed as IAbschlussForm
''' rather than the clsUIKassenAbschlussÜbersicht taken by Bargeld and Unbar.
''' </summary>
Public Class AbschlussStatistik
    Inherits clsUIAbschlussStatistik

    Private m_HauptForm As IAbschlussForm

    ''' <summary>
    ''' The base constructor runs first with the same form, so any setup it does is finished before
    ''' m_HauptForm is assigned here.
    ''' </summary>
    Public Sub New(Hauptform As IAbschlussForm)
        MyBase.New(Hauptform)
        m_HauptForm = Hauptform

    End Sub

End Class
