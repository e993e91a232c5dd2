' Models the counted cash and payment totals of a register closing for WPF binding, and keeps
' every derived amount current as counts are entered. Each count setter raises change
' notifications and starts one chain of recalculation: Gesamt_BargeldBerechnen totals the cash,
' Ist_BetragBerechnen adds the non-cash amounts and updates the difference to the expected amount,
' AbschöpfungBerechnen sets the skim, and the Abschöpfung setter derives the new opening stock.
' Coin sums come from loose pieces plus rolls of fixed size. Bank notes are counted loose only.
' Every step of the chain is skipped while the owning closing object reports BeimLaden.
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Imports Quatero.Kasse.Daten

Public Class clsUIAbschlussGezählt
#Region "Implements INotifyPropertyChanged"
    Implements INotifyPropertyChanged
    ''' <summary>
    ''' The event is private but implements INotifyPropertyChanged.PropertyChanged, so binding
    ''' clients subscribe through the interface while only this class and its assembly can raise it.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler _
                Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' The name passed here must match a property name exactly, or bound controls will not refresh.
    ''' The Anz_* setters call it for both the count and the matching Summe_* property, because each
    ''' sum is computed from the counts on every read.
    ''' </summary>
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
#End Region


    ''' <summary>
    ''' Number of pieces in one roll of each coin. They are used by the Summe_* getters to turn roll
    ''' counts into pieces, and by the *_Rolle_Tip texts.
    ''' </summary>
    Public Const Inhalt_CentRolle As Integer = 50
    Public Const Inhalt_2CentRolle As Integer = 50
    Public Const Inhalt_5CentRolle As Integer = 50
    Public Const Inhalt_10CentRolle As Integer = 40
    Public Const Inhalt_20CentRolle As Integer = 40
    Public Const Inhalt_50CentRolle As Integer = 40
    Public Const Inhalt_EuroRolle As Integer = 25
    Public Const Inhalt_2EuroRolle As Integer = 25

    Public Property Summe_Cent() As Double
        Get
            ' The sum is roll count times roll content plus loose pieces, times the coin value.
            ' For example, 2 rolls of 10 cent (40 each) plus 7 loose pieces give 87 × 0.1 = 8.70.
            Return (UtilInt.NZ(Anz_Cent_Rolle * Inhalt_CentRolle, 0) + Anz_Cent) * 0.01
        End Get
        Set(ByVal value As Double)
            ' An entered amount is turned into loose pieces only. Rolls already counted stay and
            ' still add to the sum. StückeRechnen returns 0 for an amount that is not a whole
            ' multiple of the coin value.
            Anz_Cent = StückeRechnen(UtilDouble.NZ(value), 0.01)
        End Set
    End Property
    Public Property Summe_2Cent() As Double
        Get
            Return (UtilInt.NZ(Anz_2Cent_Rolle * Inhalt_2CentRolle, 0) + Anz_2Cent) * 0.02
        End Get
        Set(ByVal value As Double)
            Anz_2Cent = StückeRechnen(UtilDouble.NZ(value), 0.02)
        End Set
    End Property
    Public Property Summe_5Cent() As Double
        Get
            Return (UtilInt.NZ(Anz_5Cent_Rolle * Inhalt_5CentRolle, 0) + Anz_5Cent) * 0.05
        End Get
        Set(ByVal value As Double)
            Anz_5Cent = StückeRechnen(UtilDouble.NZ(value), 0.05)
        End Set
    End Property
    Public Property Summe_10Cent() As Double
        Get
            Return (UtilInt.NZ(Anz_10Cent_Rolle * Inhalt_10CentRolle, 0) + Anz_10Cent) * 0.1
        End Get
        Set(ByVal value As Double)
            Anz_10Cent = StückeRechnen(UtilDouble.NZ(value), 0.1)
        End Set
    End Property
    Public Property Summe_20Cent() As Double
        Get
            Return (UtilInt.NZ(Anz_20Cent_Rolle * Inhalt_20CentRolle, 0) + Anz_20Cent) * 0.2
        End Get
        Set(ByVal value As Double)
            Anz_20Cent = StückeRechnen(UtilDouble.NZ(value), 0.2)
        End Set
    End Property
    Public Property Summe_50Cent() As Double
        Get
            Return (UtilInt.NZ(Anz_50Cent_Rolle * Inhalt_50CentRolle, 0) + Anz_50Cent) * 0.5
        End Get
        Set(ByVal value As Double)
            Anz_50Cent = StückeRechnen(UtilDouble.NZ(value), 0.5)
        End Set
    End Property
    Public Property Summe_Euro() As Double
        Get
            ' The factor 1 keeps the same formula as the other coins.
            Return (UtilInt.NZ(Anz_Euro_Rolle * Inhalt_EuroRolle, 0) + Anz_Euro) * 1
        End Get
        Set(ByVal value As Double)
            Anz_Euro = StückeRechnen(UtilDouble.NZ(value), 1)
        End Set
    End Property
    Public Property Summe_2Euro() As Double
        Get
            Return (UtilInt.NZ(Anz_2Euro_Rolle * Inhalt_2EuroRolle, 0) + Anz_2Euro) * 2
        End Get
        Set(ByVal value As Double)
            Anz_2Euro = StückeRechnen(UtilDouble.NZ(value), 2)
        End Set
    End Property
    ''' <summary>
    ''' Recomputed on each read from the six note sums. No setter exists, so nothing needs to be
    ''' kept in step.
    ''' </summary>
    Public ReadOnly Property Summe_Scheine() As Double
        Get
            Return Summe_5Euro + Summe_10Euro + Summe_20Euro + Summe_50Euro + Summe_100Euro + Summe_200Euro
        End Get
    End Property

    ''' <summary>
    ''' Adds the eight coin sums, rolls included. Gesamt_BargeldBerechnen adds the same terms plus
    ''' the note sums, but it does not read this property.
    ''' </summary>
    Public ReadOnly Property Summe_HartGeld() As Double
        Get
            Return Summe_Cent + Summe_2Cent + Summe_5Cent + Summe_10Cent + Summe_20Cent + Summe_50Cent + Summe_Euro + Summe_2Euro
        End Get
    End Property

    Public Property Summe_5Euro() As Double
        Get
            ' Notes have no roll count, so a note sum is the loose count times the face value.
            Return Anz_5Euro * 5
        End Get
        Set(ByVal value As Double)
            Anz_5Euro = StückeRechnen(UtilDouble.NZ(value), 5)
        End Set
    End Property
    Public Property Summe_10Euro() As Double
        Get
            Return Anz_10Euro * 10
        End Get
        Set(ByVal value As Double)
            Anz_10Euro = StückeRechnen(UtilDouble.NZ(value), 10)
        End Set
    End Property
    Public Property Summe_20Euro() As Double
        Get
            Return Anz_20Euro * 20
        End Get
        Set(ByVal value As Double)
            Anz_20Euro = StückeRechnen(UtilDouble.NZ(value), 20)
        End Set
    End Property
    Public Property Summe_50Euro() As Double
        Get
            Return Anz_50Euro * 50
        End Get
        Set(ByVal value As Double)
            Anz_50Euro = StückeRechnen(UtilDouble.NZ(value), 50)
        End Set
    End Property
    Public Property Summe_100Euro() As Double
        Get
            Return Anz_100Euro * 100
        End Get
        Set(ByVal value As Double)
            Anz_100Euro = StückeRechnen(UtilDouble.NZ(value), 100)
        End Set
    End Property
    Public Property Summe_200Euro() As Double
        Get
            Return Anz_200Euro * 200
        End Get
        Set(ByVal value As Double)
            Anz_200Euro = StückeRechnen(UtilDouble.NZ(value), 200)
        End Set
    End Property
    ''' <summary>
    ''' Turns an amount of money into a whole piece count for one denomination Faktor. It returns 0,
    ''' so the count is cleared, for an empty amount or factor, and also after showing a message
    ''' when the amount cannot be made from whole pieces.
    ''' </summary>
    Private Function StückeRechnen(ByVal Wert As Double, ByVal Faktor As Double) As Integer
        ' An empty amount or factor as judged by UtilDouble.NumLeer yields 0 pieces without any
        ' message.
        If UtilDouble.NumLeer(Wert) OrElse UtilDouble.NumLeer(Faktor) Then
            Return 0
        Else
            ' Works in cents to test divisibility. For 0.30 entered on the 20 cent field,
            ' Round(30) Mod 20 = 10, which is above 0, so the entry is rejected. For 40 on the 20
            ' euro field, 4000 Mod 2000 = 0, so the entry is accepted.
            If Math.Round(Wert * 100, 0) Mod (Faktor * 100) > 0 Then
                EvrovanWpfMsgBox.Show(Nothing, Nothing, "Die eingegebene Summe ist für diese Geldart ungültig", "Passt nicht", "OK")
                Return 0
            Else
                ' CInt rounds to the nearest integer rather than truncating, so a quotient such as
                ' 1.9999999 from binary fractions still yields 2 pieces.
                Return CInt(UtilDouble.NZ(Wert) / Faktor)
            End If

        End If
    End Function

    ''' <summary>
    ''' Returns display text that states how many pieces one roll of this coin holds, taken from the
    ''' matching Inhalt_* constant.
    ''' </summary>
    Public ReadOnly Property Anz_Cent_Rolle_Tip() As String
        Get
            Return "Rolle enthält " & Inhalt_CentRolle.ToString & " Stücke"
        End Get
    End Property
    Public ReadOnly Property Anz_2Cent_Rolle_Tip() As String
        Get
            Return "Rolle enthält " & Inhalt_2CentRolle.ToString & " Stücke"
        End Get
    End Property
    Public ReadOnly Property Anz_5Cent_Rolle_Tip() As String
        Get
            Return "Rolle enthält " & Inhalt_5CentRolle.ToString & " Stücke"
        End Get
    End Property
    Public ReadOnly Property Anz_10Cent_Rolle_Tip() As String
        Get
            Return "Rolle enthält " & Inhalt_10CentRolle.ToString & " Stücke"
        End Get
    End Property
    Public ReadOnly Property Anz_20Cent_Rolle_Tip() As String
        Get
            Return "Rolle enthält " & Inhalt_20CentRolle.ToString & " Stücke"
        End Get
    End Property
    Public ReadOnly Property Anz_50Cent_Rolle_Tip() As String
        Get
            Return "Rolle enthält " & Inhalt_50CentRolle.ToString & " Stücke"
        End Get
    End Property
    Public ReadOnly Property Anz_Euro_Rolle_Tip() As String
        Get
            Return "Rolle enthält " & Inhalt_EuroRolle.ToString & " Stücke"
        End Get
    End Property
    Public ReadOnly Property Anz_2Euro_Rolle_Tip() As String
        Get
            Return "Rolle enthält " & Inhalt_2EuroRolle.ToString & " Stücke"
        End Get
    End Property

    ''' <summary>
    ''' Number of full rolls of 1 cent coins. Setting it notifies the count and Summe_Cent, then
    ''' recalculates the cash total and everything that depends on it.
    ''' </summary>
    Public Property Anz_Cent_Rolle() As Integer
        Get
            Return UtilInt.NZ(m_Anz_Cent_Rolle, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_Cent_Rolle = value
            PropertyChanged("Anz_Cent_Rolle")
            PropertyChanged("Summe_Cent")
            ' This runs last so that the new count is already stored when the totals are summed.
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_Cent_Rolle As Integer
    ''' <summary>
    ''' Number of loose 1 cent pieces outside rolls. The Summe_Cent setter also writes it, which
    ''' sends the same notifications and recalculation.
    ''' </summary>
    Public Property Anz_Cent() As Integer
        Get
            Return UtilInt.NZ(m_Anz_Cent, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_Cent = value
            PropertyChanged("Anz_Cent")
            PropertyChanged("Summe_Cent")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_Cent As Integer

    Public Property Anz_2Cent_Rolle() As Integer
        Get
            Return UtilInt.NZ(m_Anz_2Cent_Rolle, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_2Cent_Rolle = value
            PropertyChanged("Anz_2Cent_Rolle")
            PropertyChanged("Summe_2Cent")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_2Cent_Rolle As Integer
    Public Property Anz_2Cent() As Integer
        Get
            Return UtilInt.NZ(m_Anz_2Cent, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_2Cent = value
            PropertyChanged("Anz_2Cent")
            PropertyChanged("Summe_2Cent")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_2Cent As Integer

    Public Property Anz_5Cent_Rolle() As Integer
        Get
            Return UtilInt.NZ(m_Anz_5Cent_Rolle, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_5Cent_Rolle = value
            PropertyChanged("Anz_5Cent_Rolle")
            PropertyChanged("Summe_5Cent")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_5Cent_Rolle As Integer
    Public Property Anz_5Cent() As Integer
        Get
            Return UtilInt.NZ(m_Anz_5Cent, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_5Cent = value
            PropertyChanged("Anz_5Cent")
            PropertyChanged("Summe_5Cent")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_5Cent As Integer

    Public Property Anz_10Cent_Rolle() As Integer
        Get
            Return UtilInt.NZ(m_Anz_10Cent_Rolle, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_10Cent_Rolle = value
            PropertyChanged("Anz_10Cent_Rolle")
            PropertyChanged("Summe_10Cent")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_10Cent_Rolle As Integer
    Public Property Anz_10Cent() As Integer
        Get
            Return UtilInt.NZ(m_Anz_10Cent, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_10Cent = value
            PropertyChanged("Anz_10Cent")
            PropertyChanged("Summe_10Cent")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_10Cent As Integer

    Public Property Anz_20Cent_Rolle() As Integer
        Get
            Return UtilInt.NZ(m_Anz_20Cent_Rolle, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_20Cent_Rolle = value
            PropertyChanged("Anz_20Cent_Rolle")
            PropertyChanged("Summe_20Cent")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_20Cent_Rolle As Integer
    Public Property Anz_20Cent() As Integer
        Get
            Return UtilInt.NZ(m_Anz_20Cent, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_20Cent = value
            PropertyChanged("Anz_20Cent")
            PropertyChanged("Summe_20Cent")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_20Cent As Integer

    Public Property Anz_50Cent_Rolle() As Integer
        Get
            Return UtilInt.NZ(m_Anz_50Cent_Rolle, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_50Cent_Rolle = value
            PropertyChanged("Anz_50Cent_Rolle")
            PropertyChanged("Summe_50Cent")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_50Cent_Rolle As Integer
    Public Property Anz_50Cent() As Integer
        Get
            Return UtilInt.NZ(m_Anz_50Cent, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_50Cent = value
            PropertyChanged("Anz_50Cent")
            PropertyChanged("Summe_50Cent")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_50Cent As Integer

    Public Property Anz_Euro_Rolle() As Integer
        Get
            Return UtilInt.NZ(m_Anz_Euro_Rolle, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_Euro_Rolle = value
            PropertyChanged("Anz_Euro_Rolle")
            PropertyChanged("Summe_Euro")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_Euro_Rolle As Integer
    Public Property Anz_Euro() As Integer
        Get
            Return UtilInt.NZ(m_Anz_Euro, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_Euro = value
            PropertyChanged("Anz_Euro")
            PropertyChanged("Summe_Euro")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_Euro As Integer

    Public Property Anz_2Euro_Rolle() As Integer
        Get
            Return UtilInt.NZ(m_Anz_2Euro_Rolle, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_2Euro_Rolle = value
            PropertyChanged("Anz_2Euro_Rolle")
            PropertyChanged("Summe_2Euro")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_2Euro_Rolle As Integer
    Public Property Anz_2Euro() As Integer
        Get
            Return UtilInt.NZ(m_Anz_2Euro, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_2Euro = value
            PropertyChanged("Anz_2Euro")
            PropertyChanged("Summe_2Euro")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_2Euro As Integer

    ''' <summary>
    ''' Note counts work like the loose coin counts. No roll property exists for notes.
    ''' </summary>
    Public Property Anz_5Euro() As Integer
        Get
            Return UtilInt.NZ(m_Anz_5Euro, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_5Euro = value
            PropertyChanged("Anz_5Euro")
            PropertyChanged("Summe_5Euro")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_5Euro As Integer

    Public Property Anz_10Euro() As Integer
        Get
            Return UtilInt.NZ(m_Anz_10Euro, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_10Euro = value
            PropertyChanged("Anz_10Euro")
            PropertyChanged("Summe_10Euro")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_10Euro As Integer
    Public Property Anz_20Euro() As Integer
        Get
            Return UtilInt.NZ(m_Anz_20Euro, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_20Euro = value
            PropertyChanged("Anz_20Euro")
            PropertyChanged("Summe_20Euro")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_20Euro As Integer

    Public Property Anz_50Euro() As Integer
        Get
            Return UtilInt.NZ(m_Anz_50Euro, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_50Euro = value
            PropertyChanged("Anz_50Euro")
            PropertyChanged("Summe_50Euro")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_50Euro As Integer
    Public Property Anz_100Euro() As Integer
        Get
            Return UtilInt.NZ(m_Anz_100Euro, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_100Euro = value
            PropertyChanged("Anz_100Euro")
            PropertyChanged("Summe_100Euro")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_100Euro As Integer
    Public Property Anz_200Euro() As Integer
        Get
            Return UtilInt.NZ(m_Anz_200Euro, 0)
        End Get
        Set(ByVal value As Integer)
            m_Anz_200Euro = value
            PropertyChanged("Anz_200Euro")
            PropertyChanged("Summe_200Euro")
            Gesamt_BargeldBerechnen()
        End Set
    End Property
    Private m_Anz_200Euro As Integer

    Private m_Gesamt_Bargeld As Double
    ''' <summary>
    ''' Total counted cash, coins and notes. Gesamt_BargeldBerechnen writes it on every count
    ''' change. Writing it directly only raises a notification and recalculates nothing.
    ''' </summary>
    Public Property Gesamt_BarGeld() As Double
        Get
            Return UtilDouble.NZ(m_Gesamt_Bargeld, 0)
        End Get
        Set(ByVal value As Double)
            m_Gesamt_Bargeld = value
            ' The notification name differs in case from the property name Gesamt_BarGeld.
            PropertyChanged("Gesamt_Bargeld")
        End Set
    End Property

    Private m_Ist_Betrag_Telecash As Double
    ''' <summary>
    ''' Amount taken through the card terminal at closing. Setting it, like the other Ist_Betrag_*
    ''' amounts, rebuilds Ist_Betrag, the difference and the skim.
    ''' </summary>
    Public Property Ist_Betrag_Telecash() As Double
        Get
            Return UtilDouble.NZ(m_Ist_Betrag_Telecash, 0)
        End Get
        Set(ByVal value As Double)
            m_Ist_Betrag_Telecash = value
            PropertyChanged("Ist_Betrag_Telecash")
            Ist_BetragBerechnen()
        End Set
    End Property

    Private m_Ist_Betrag_Last As Double
    Public Property Ist_Betrag_Last() As Double
        Get
            Return UtilDouble.NZ(m_Ist_Betrag_Last, 0)
        End Get
        Set(ByVal value As Double)
            m_Ist_Betrag_Last = value
            PropertyChanged("Ist_Betrag_Last")
            Ist_BetragBerechnen()
        End Set
    End Property

    Private m_Ist_Betrag_Kredit As Double
    Public Property Ist_Betrag_Kredit() As Double
        Get
            Return UtilDouble.NZ(m_Ist_Betrag_Kredit, 0)
        End Get
        Set(ByVal value As Double)
            m_Ist_Betrag_Kredit = value
            PropertyChanged("Ist_Betrag_Kredit")
            Ist_BetragBerechnen()
        End Set
    End Property

    Private m_Ist_Betrag_BuecherScheck As Double
    Public Property Ist_Betrag_BuecherScheck() As Double
        Get
            Return UtilDouble.NZ(m_Ist_Betrag_BuecherScheck, 0)
        End Get
        Set(ByVal value As Double)
            m_Ist_Betrag_BuecherScheck = value
            PropertyChanged("Ist_Betrag_BuecherScheck")
            Ist_BetragBerechnen()
        End Set
    End Property

    Private m_Ist_Betrag_Maestro As Double
    Public Property Ist_Betrag_Maestro() As Double
        Get
            Return UtilDouble.NZ(m_Ist_Betrag_Maestro, 0)
        End Get
        Set(ByVal value As Double)
            m_Ist_Betrag_Maestro = value
            PropertyChanged("Ist_Betrag_Maestro")
            Ist_BetragBerechnen()
        End Set
    End Property

    Private m_Ist_Betrag As Double
    ''' <summary>
    ''' Total counted takings, cash plus all non-cash amounts. Ist_BetragBerechnen writes it. Its
    ''' setter only notifies, so writing it directly leaves the difference and skim as they were.
    ''' </summary>
    Public Property Ist_Betrag() As Double
        Get
            Return UtilDouble.NZ(m_Ist_Betrag, 0)
        End Get
        Set(ByVal value As Double)
            m_Ist_Betrag = value
            PropertyChanged("Ist_Betrag")
        End Set
    End Property
    Private m_Differenz_Betrag As Double
    ''' <summary>
    ''' Counted takings minus the expected amount held by the owner. Positive means more was counted
    ''' than expected. Its getter returns the raw field without NZ.
    ''' </summary>
    Public Property Differenz_Betrag() As Double
        Get
            Return m_Differenz_Betrag
        End Get
        Set(ByVal value As Double)
            m_Differenz_Betrag = value
            PropertyChanged("Differenz_Betrag")
        End Set
    End Property
    ''' <summary>
    ''' Holds a colour name as a string and starts as "LightGray". Nothing in this class changes it
    ''' after initialisation.
    ''' </summary>
    Private m_HinterGrund_Differenz As String = "LightGray"
    Public Property HinterGrund_Differenz() As String
        Get
            Return m_HinterGrund_Differenz
        End Get
        Set(ByVal value As String)
            m_HinterGrund_Differenz = value
            PropertyChanged("HinterGrund_Differenz")
        End Set
    End Property

    Private m_Abschöpfung As Double
    ''' <summary>
    ''' The amount taken out of the register at closing. Every write runs KassenVortragBerechnen, so
    ''' the new opening stock always follows it.
    ''' </summary>
    Public Property Abschöpfung() As Double
        Get
            Return m_Abschöpfung
        End Get
        Set(ByVal value As Double)
            ' The stored value goes through UtilDouble.SetNachkomma with 2. The limit check below
            ' compares the value as passed in, not this result.
            m_Abschöpfung = UtilDouble.SetNachkomma(value, 2)
            ' The skim may not exceed the counted cash. A larger value shows a message and is
            ' clamped to Gesamt_BarGeld. For example, 800 against 700 of cash stores 700.
            If value > Gesamt_BarGeld Then
                EvrovanWpfMsgBox.Show("", "", "Die Abschöpfung kann maximal in der Höhe des Bargeldes getätigt werden.", "Abschöpfung zu hoch!", "OK")
                m_Abschöpfung = Gesamt_BarGeld
            End If
            ' The opening stock is derived before the notification, so listeners that react to
            ' Abschöpfung already see the matching AnfangsBestand_Neu.
            KassenVortragBerechnen()
            PropertyChanged("Abschöpfung")
        End Set
    End Property

    Private m_AnfangsBestand_Neu As Double
    ''' <summary>
    ''' The amount that stays in the register for the next period. KassenVortragBerechnen sets it,
    ''' and the setter itself only notifies.
    ''' </summary>
    Public Property AnfangsBestand_Neu() As Double
        Get
            Return m_AnfangsBestand_Neu
        End Get
        Set(ByVal value As Double)
            m_AnfangsBestand_Neu = value
            PropertyChanged("AnfangsBestand_Neu")
        End Set
    End Property

    ''' <summary>
    ''' Finds the largest amount, not above the current Abschöpfung, that can be taken in notes
    ''' only, working greedily from 200 euro down to 5 euro. The current Abschöpfung must already
    ''' hold the target amount when this is called. Coins are never part of the result.
    ''' </summary>
    Private Function GetAbschöpfungFromScheine() As Double
        Dim nupiAbschöpfung As Double
        ' Each denomination first adds all of its notes, then removes one note at a time until the
        ' running total is no longer above the target. If the loop runs out of notes, all of them
        ' come off again and the total falls back to its earlier value.
        If Summe_200Euro > 0 Then
            nupiAbschöpfung += Summe_200Euro
            If nupiAbschöpfung > Abschöpfung Then
                For i As Integer = 1 To Anz_200Euro
                    nupiAbschöpfung -= 200
                    ' For a target of 550 with 2×200, 3×100 and 4×50: the 200s give 400. The 100s
                    ' reach 700, and removing two leaves 500. The 50s reach 700, and removing
                    ' three leaves 550.
                    If nupiAbschöpfung <= Abschöpfung Then Exit For
                Next
            End If
        End If
        If Summe_100Euro > 0 Then
            nupiAbschöpfung += Summe_100Euro
            If nupiAbschöpfung > Abschöpfung Then
                For i As Integer = 1 To Anz_100Euro
                    nupiAbschöpfung -= 100
                    If nupiAbschöpfung <= Abschöpfung Then Exit For
                Next
            End If
        End If
        If Summe_50Euro > 0 Then
            nupiAbschöpfung += Summe_50Euro
            If nupiAbschöpfung > Abschöpfung Then
                For i As Integer = 1 To Anz_50Euro
                    nupiAbschöpfung -= 50
                    If nupiAbschöpfung <= Abschöpfung Then Exit For
                Next
            End If
        End If
        If Summe_20Euro > 0 Then
            nupiAbschöpfung += Summe_20Euro
            If nupiAbschöpfung > Abschöpfung Then
                For i As Integer = 1 To Anz_20Euro
                    nupiAbschöpfung -= 20
                    If nupiAbschöpfung <= Abschöpfung Then Exit For
                Next
            End If
        End If
        If Summe_10Euro > 0 Then
            nupiAbschöpfung += Summe_10Euro
            If nupiAbschöpfung > Abschöpfung Then
                For i As Integer = 1 To Anz_10Euro
                    nupiAbschöpfung -= 10
                    If nupiAbschöpfung <= Abschöpfung Then Exit For
                Next
            End If
        End If
        If Summe_5Euro > 0 Then
            nupiAbschöpfung += Summe_5Euro
            If nupiAbschöpfung > Abschöpfung Then
                For i As Integer = 1 To Anz_5Euro
                    nupiAbschöpfung -= 5
                    If nupiAbschöpfung <= Abschöpfung Then Exit For
                Next
            End If
        End If
        ' Because each denomination ends at or below the target, the result never exceeds a
        ' non-negative Abschöpfung. For example, a target of 555 with only 50 euro notes ends at
        ' 550.
        Return nupiAbschöpfung
    End Function
    ''' <summary>
    ''' Sets Abschöpfung from the current totals. NurScheine limits the skim to what whole notes can
    ''' supply. Ist_BetragBerechnen calls it without arguments, so after every count change it
    ''' recalculates with NurScheine False.
    ''' </summary>
    Public Sub AbschöpfungBerechnen(Optional ByVal NurScheine As Boolean = False)
        Try
            ' While loading, the skim is left as it is, so that loaded values are not overwritten.
            If m_HauptForm.BeimLaden Then Exit Sub
            ' With the global setting AbschlussOhneAbschöpfung, no skim is computed. A positive
            ' skim survives only a notes-only call, which reduces it to notes. Every other call,
            ' including the automatic one after a count change, sets it to 0.
            If VorgabenVerwalten.globalVorgaben.AbschlussOhneAbschöpfung Then
                If Abschöpfung > 0 AndAlso NurScheine = True Then
                    Abschöpfung = GetAbschöpfungFromScheine()
                Else
                    Abschöpfung = 0
                End If
            Else
                ' The skim is computed only once UtilDouble.NumLeer no longer reports the counted
                ' total as empty. Otherwise it is reset.
                If Not UtilDouble.NumLeer(Ist_Betrag) Then
                    ' Counted takings minus the opening stock and all non-cash amounts, which is
                    ' the cash above the opening stock. With Ist 1000, opening stock 150 and card
                    ' terminal 300, it is 550.
                    Abschöpfung = Ist_Betrag - m_HauptForm.AnfangsBestand - Ist_Betrag_Telecash - Ist_Betrag_Kredit - Ist_Betrag_BuecherScheck - Ist_Betrag_Last - Ist_Betrag_Maestro
                    If NurScheine Then
                        ' This must follow the assignment above, because GetAbschöpfungFromScheine
                        ' reads Abschöpfung as its target.
                        Abschöpfung = GetAbschöpfungFromScheine()
                    End If
                Else
                    Abschöpfung = 0
                End If
            End If
            ' A shortfall can produce a negative skim. It is stored through the setter first, then
            ' replaced here by 0, and each write recalculates AnfangsBestand_Neu.
            If Abschöpfung < 0 Then Abschöpfung = 0
        Catch ex As Exception
            ' Any error during the recalculation is only shown to the user. The values already
            ' written stay as they are.
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Derives the opening stock for the next period as counted takings minus the skim and all
    ''' non-cash amounts. With Ist 1000, skim 550 and card terminal 300, the new stock is 150, which
    ''' is the old opening stock when the full surplus is skimmed.
    ''' </summary>
    Private Sub KassenVortragBerechnen()
        Try
            If m_HauptForm.BeimLaden Then Exit Sub
            AnfangsBestand_Neu = UtilDouble.NZ(Ist_Betrag, 0) _
                                    - (UtilDouble.NZ(Abschöpfung, 0) + UtilDouble.NZ(Ist_Betrag_Telecash, 0) + UtilDouble.NZ(Ist_Betrag_Kredit, 0) + UtilDouble.NZ(Ist_Betrag_BuecherScheck, 0) + UtilDouble.NZ(Ist_Betrag_Last, 0) + UtilDouble.NZ(Ist_Betrag_Maestro, 0))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The middle step of the chain. It rebuilds Ist_Betrag from the cash total and the five
    ''' non-cash amounts, then the difference, then the skim. The skim step needs the new
    ''' Ist_Betrag, so the order must stay.
    ''' </summary>
    Private Sub Ist_BetragBerechnen()
        Try
            If m_HauptForm.BeimLaden Then Exit Sub
            ' Gesamt_BarGeld must already be current. Gesamt_BargeldBerechnen guarantees this by
            ' setting it before calling here.
            Ist_Betrag = Gesamt_BarGeld + Ist_Betrag_BuecherScheck + Ist_Betrag_Kredit + Ist_Betrag_Telecash + Ist_Betrag_Last + Ist_Betrag_Maestro
            Differenz_BetragBerechnen()
            AbschöpfungBerechnen()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Compares the counted takings with the expected amount from the owner's objSollBetraege. Ist
    ''' 1000 against an expected 980 gives 20.
    ''' </summary>
    Private Sub Differenz_BetragBerechnen()
        Try
            If m_HauptForm.BeimLaden Then Exit Sub
            Differenz_Betrag = UtilDouble.NZ(Ist_Betrag, 0) - UtilDouble.NZ(m_HauptForm.objSollBetraege.Soll_Betrag, 0)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Start of the recalculation chain. Every count setter calls it, and because it is Public it
    ''' can also rebuild all derived values from the counts once loading has finished.
    ''' </summary>
    Public Sub Gesamt_BargeldBerechnen()
        ' This guard works like the one in each later step, so counts set during loading leave all
        ' totals unchanged.
        If m_HauptForm.BeimLaden Then Exit Sub
        ' Adds every coin and note sum, rolls included, as read from the current counts.
        Gesamt_BarGeld = Summe_Cent + Summe_2Cent + Summe_5Cent + Summe_10Cent + Summe_20Cent + Summe_50Cent + Summe_Euro + Summe_2Euro + Summe_5Euro + Summe_10Euro + Summe_20Euro + Summe_50Euro + Summe_100Euro + Summe_200Euro
        ' Unlike the later steps this method has no Try block. Errors from Ist_BetragBerechnen are
        ' caught there.
        Ist_BetragBerechnen()
    End Sub


    ''' <summary>
    ''' The owner must be passed in. Every calculation step reads BeimLaden from it, and it also
    ''' supplies the opening stock and the expected amount.
    ''' </summary>
    Public Sub New(HauptForm As clsUIAbschluss)
        m_HauptForm = HauptForm
        ' Sets the initial cash total of 0 and notifies any existing listeners. This setter does
        ' not touch the owner.
        Gesamt_BarGeld = 0

    End Sub
    ''' <summary>
    ''' The owning closing object. It supplies BeimLaden, AnfangsBestand and objSollBetraege for the
    ''' calculations above.
    ''' </summary>
    Private WithEvents m_HauptForm As clsUIAbschluss

End Class
