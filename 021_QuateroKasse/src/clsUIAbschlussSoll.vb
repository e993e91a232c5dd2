''' <summary>
''' Holds the expected closing figures (amounts and counts per payment type) for a cash-closing view
''' and raises PropertyChanged on every write so bound controls refresh. The constructor takes the
''' owning clsUIAbschluss and a clsDaten_AbschlussDaten object. Calling SollBeträge_Anzeigen then
''' copies the first row of that data into the properties. The overall expected amount is stored
''' with the main form's AnfangsBestand added, so that form must be set before Soll_Betrag is
''' written. Each total setter, and Soll_Betrag, finishes by calling Gesamt_SollBerechnen.
''' </summary>
Public Class clsUIAbschlussSoll

    Implements System.ComponentModel.INotifyPropertyChanged
    ''' <summary>
    ''' The event has a private name but implements INotifyPropertyChanged.PropertyChanged, so
    ''' bindings still see it under the interface name. That frees the name PropertyChanged for the
    ''' helper sub below.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' The name passed here must match the property name exactly, or a binding to that property
    ''' will not refresh.
    ''' </summary>
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
    ''' <summary>
    ''' Backing fields for the counts. They start at 0 until SollBeträge_Anzeigen or a caller sets
    ''' them.
    ''' </summary>
    Dim m_Soll_Anz_Telecash As Integer
    Dim m_Soll_Anz_Maestro As Integer
    Dim m_Soll_Anz_Kredit As Integer
    Dim m_Soll_Anz_Last As Integer
    Dim m_Soll_Anz_BuecherScheck As Integer
    ''' <summary>
    ''' Backing fields for the amounts, held as Double. Sums of these can therefore carry binary
    ''' rounding differences.
    ''' </summary>
    Dim m_Soll_Betrag_Telecash_Voll As Double
    Dim m_Soll_Betrag_Telecash_Halb As Double
    Dim m_Soll_Betrag_Telecash_Null As Double
    Dim m_Soll_Betrag_Telecash As Double
    Dim m_Soll_Betrag_Telecash_Maestro As Double
    Dim m_Soll_Betrag_Maestro_Halb As Double
    Dim m_Soll_Betrag_Maestro_Null As Double
    Dim m_Soll_Betrag_Maestro As Double
    Dim m_Soll_Betrag_Kredit_Voll As Double
    Dim m_Soll_Betrag_Kredit_Halb As Double
    Dim m_Soll_Betrag_Kredit_Null As Double
    Dim m_Soll_Betrag_Kredit As Double
    Dim m_Soll_Betrag_Last As Double
    Dim m_Soll_Betrag_BuecherScheck As Double
    Dim m_Soll_Betrag As Double
    ''' <summary>
    ''' Public and also set by the constructor. Only Rows(0) is ever read from it.
    ''' </summary>
    Public Row_AbschlussDaten As Daten.clsDaten_AbschlussDaten

    ''' <summary>
    ''' Like every setter here, it notifies even when the new value equals the old one.
    ''' </summary>
    Public Property Soll_Anz_Telecash() As Integer
        Set(ByVal value As Integer)
            m_Soll_Anz_Telecash = value
            PropertyChanged("Soll_Anz_Telecash")
        End Set
        Get
            Return m_Soll_Anz_Telecash
        End Get
    End Property
    Public Property Soll_Anz_Maestro() As Integer
        Set(ByVal value As Integer)
            m_Soll_Anz_Maestro = value
            PropertyChanged("Soll_Anz_Maestro")
        End Set
        Get
            Return m_Soll_Anz_Maestro
        End Get
    End Property
    Public Property Soll_Anz_Kredit() As Integer
        Set(ByVal value As Integer)
            m_Soll_Anz_Kredit = value
            PropertyChanged("Soll_Anz_Kredit")
        End Set
        Get
            Return m_Soll_Anz_Kredit
        End Get
    End Property
    Public Property Soll_Anz_Last() As Integer
        Set(ByVal value As Integer)
            m_Soll_Anz_Last = value
            PropertyChanged("Soll_Anz_Last")
        End Set
        Get
            Return m_Soll_Anz_Last
        End Get
    End Property
    Public Property Soll_Anz_BuecherScheck() As Integer
        Set(ByVal value As Integer)
            m_Soll_Anz_BuecherScheck = value
            PropertyChanged("Soll_Anz_BuecherScheck")
        End Set
        Get
            Return m_Soll_Anz_BuecherScheck
        End Get
    End Property

    ''' <summary>
    ''' The _Voll, _Halb and _Null amounts and Soll_Betrag_Telecash_Maestro only store and notify.
    ''' They do not call Gesamt_SollBerechnen, and SollBeträge_Anzeigen never loads them.
    ''' </summary>
    Public Property Soll_Betrag_Telecash_Voll() As Double
        Set(ByVal value As Double)
            m_Soll_Betrag_Telecash_Voll = value
            PropertyChanged("Soll_Betrag_Telecash_Voll")
        End Set
        Get
            Return m_Soll_Betrag_Telecash_Voll
        End Get
    End Property
    Public Property Soll_Betrag_Telecash_Halb() As Double
        Set(ByVal value As Double)
            m_Soll_Betrag_Telecash_Halb = value
            PropertyChanged("Soll_Betrag_Telecash_Halb")
        End Set
        Get
            Return m_Soll_Betrag_Telecash_Halb
        End Get
    End Property
    Public Property Soll_Betrag_Telecash_Null() As Double
        Set(ByVal value As Double)
            m_Soll_Betrag_Telecash_Null = value
            PropertyChanged("Soll_Betrag_Telecash_Null")
        End Set
        Get
            Return m_Soll_Betrag_Telecash_Null
        End Get
    End Property
    ''' <summary>
    ''' Setters of the per-type totals notify first and then call Gesamt_SollBerechnen. A listener
    ''' reacting to the event therefore still sees the state before that call.
    ''' </summary>
    Public Property Soll_Betrag_Telecash() As Double
        Set(ByVal value As Double)
            m_Soll_Betrag_Telecash = value
            PropertyChanged("Soll_Betrag_Telecash")
            Call Gesamt_SollBerechnen()
        End Set
        Get
            Return m_Soll_Betrag_Telecash
        End Get
    End Property
    Public Property Soll_Betrag_Telecash_Maestro() As Double
        Set(ByVal value As Double)
            m_Soll_Betrag_Telecash_Maestro = value
            PropertyChanged("Soll_Betrag_Telecash_Maestro")
        End Set
        Get
            Return m_Soll_Betrag_Telecash_Maestro
        End Get
    End Property

    Public Property Soll_Betrag_Maestro_Halb() As Double
        Set(ByVal value As Double)
            m_Soll_Betrag_Maestro_Halb = value
            PropertyChanged("Soll_Betrag_Maestro_Halb")
        End Set
        Get
            Return m_Soll_Betrag_Maestro_Halb
        End Get
    End Property
    Public Property Soll_Betrag_Maestro_Null() As Double
        Set(ByVal value As Double)
            m_Soll_Betrag_Maestro_Null = value
            PropertyChanged("Soll_Betrag_Maestro_Null")
        End Set
        Get
            Return m_Soll_Betrag_Maestro_Null
        End Get
    End Property
    Public Property Soll_Betrag_Maestro() As Double
        Set(ByVal value As Double)
            m_Soll_Betrag_Maestro = value
            PropertyChanged("Soll_Betrag_Maestro")
            Call Gesamt_SollBerechnen()
        End Set
        Get
            Return m_Soll_Betrag_Maestro
        End Get
    End Property

    Public Property Soll_Betrag_Kredit_Voll() As Double
        Set(ByVal value As Double)
            m_Soll_Betrag_Kredit_Voll = value
            PropertyChanged("Soll_Betrag_Kredit_Voll")
        End Set
        Get
            Return m_Soll_Betrag_Kredit_Voll
        End Get
    End Property
    Public Property Soll_Betrag_Kredit_Halb() As Double
        Set(ByVal value As Double)
            m_Soll_Betrag_Kredit_Halb = value
            PropertyChanged("Soll_Betrag_Kredit_Halb")
        End Set
        Get
            Return m_Soll_Betrag_Kredit_Halb
        End Get
    End Property
    Public Property Soll_Betrag_Kredit_Null() As Double
        Set(ByVal value As Double)
            m_Soll_Betrag_Kredit_Null = value
            PropertyChanged("Soll_Betrag_Kredit_Null")
        End Set
        Get
            Return m_Soll_Betrag_Kredit_Null
        End Get
    End Property


    Public Property Soll_Betrag_Kredit() As Double
        Set(ByVal value As Double)
            m_Soll_Betrag_Kredit = value
            PropertyChanged("Soll_Betrag_Kredit")
            Call Gesamt_SollBerechnen()
        End Set
        Get
            Return m_Soll_Betrag_Kredit
        End Get
    End Property

    Public Property Soll_Betrag_Last() As Double
        Set(ByVal value As Double)
            m_Soll_Betrag_Last = value
            PropertyChanged("Soll_Betrag_Last")
            Call Gesamt_SollBerechnen()
        End Set
        Get
            Return m_Soll_Betrag_Last
        End Get
    End Property

    Public Property Soll_Betrag_BuecherScheck() As Double
        Set(ByVal value As Double)
            m_Soll_Betrag_BuecherScheck = value
            PropertyChanged("Soll_Betrag_BuecherScheck")
            Call Gesamt_SollBerechnen()
        End Set
        Get
            Return m_Soll_Betrag_BuecherScheck
        End Get
    End Property
    ''' <summary>
    ''' The stored value is not the value assigned. Reading it and writing it back adds the starting
    ''' balance a second time.
    ''' </summary>
    Public Property Soll_Betrag() As Double
        Set(ByVal value As Double)
            ' Example: assigning 500 while AnfangsBestand is 150 stores 650, and the getter then
            ' returns 650. The balance is read at the moment of assignment, so later changes to it
            ' are not reflected.
            m_Soll_Betrag = value + m_HauptForm.AnfangsBestand
            PropertyChanged("Soll_Betrag")
            Call Gesamt_SollBerechnen()
        End Set
        Get
            Return m_Soll_Betrag
        End Get
    End Property
    Private Sub Gesamt_SollBerechnen()
    End Sub

    ''' <summary>
    ''' Does nothing when no data object is attached or it has no rows. Each assignment goes through
    ''' a property setter, so every field raises its own change notification.
    ''' </summary>
    Public Sub SollBeträge_Anzeigen()
        Try
            If ((Not Row_AbschlussDaten Is Nothing) AndAlso (Row_AbschlussDaten.Rows.Count > 0)) Then

                ' Assigned first, so it needs m_HauptForm. If that is Nothing, the exception is
                ' caught below and none of the remaining fields are loaded.
                Soll_Betrag = Row_AbschlussDaten.Rows(0).Soll

                ' Amounts are loaded before counts. Each of these setters also calls
                ' Gesamt_SollBerechnen, so it runs several times per load.
                Soll_Betrag_Maestro = Row_AbschlussDaten.Rows(0).Maestro_Soll
                Soll_Betrag_Kredit = Row_AbschlussDaten.Rows(0).Kreditkarten_Soll
                Soll_Betrag_Last = Row_AbschlussDaten.Rows(0).Lastschriften_Soll

                Soll_Betrag_Telecash = Row_AbschlussDaten.Rows(0).Telecash_Soll

                ' Counts only notify, because their setters have no recalculation call.
                Soll_Anz_Maestro = Row_AbschlussDaten.Rows(0).Maestro_Anz
                Soll_Anz_Kredit = Row_AbschlussDaten.Rows(0).Kreditkarten_Anz
                Soll_Anz_Last = Row_AbschlussDaten.Rows(0).Lastschriften_Anz

                Soll_Anz_Telecash = Row_AbschlussDaten.Rows(0).Telecash_Anz

                Dim test As Boolean = True


                ' The Bücherschecks fields are loaded last. A failure in any earlier assignment
                ' leaves them at their previous values.
                Soll_Betrag_BuecherScheck = Row_AbschlussDaten.Rows(0).Bücherschecks_Soll
                Soll_Anz_BuecherScheck = Row_AbschlussDaten.Rows(0).Bücherschecks_Anz

            End If
        Catch ex As Exception
            ' Shows the full exception text, including its stack trace. Values assigned before the
            ' failure stay in place, so the view can show a partly updated state.
            MsgBox(ex.ToString)

        End Try

    End Sub


    ''' <summary>
    ''' Supplies AnfangsBestand to the Soll_Betrag setter. It is set only in the constructor.
    ''' </summary>
    Private WithEvents m_HauptForm As clsUIAbschluss
    ''' <summary>
    ''' The data object is stored by reference. Changing its rows later and calling
    ''' SollBeträge_Anzeigen again shows the new values. Replacing the caller's variable after
    ''' construction does not affect the stored field.
    ''' </summary>
    Sub New(ByVal HauptForm As clsUIAbschluss, ByRef Row As Daten.clsDaten_AbschlussDaten)
        m_HauptForm = HauptForm
        Row_AbschlussDaten = Row
    End Sub


End Class
