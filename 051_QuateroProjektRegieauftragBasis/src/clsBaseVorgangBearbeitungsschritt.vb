''' <summary>
''' Holds one processing step of a case: a status fixed at construction, an optional extra key, a
''' description and an optional action date. Each writable property stores into its backing field
''' and then calls PropertyChanged with its own name. That raises the private event that implements
''' INotifyPropertyChanged, so binding clients subscribe through the interface. The constructors
''' write the fields directly, so building an object raises no notifications.
''' </summary>
Public Class clsBaseVorgangBearbeitungsschritt
    Implements System.ComponentModel.INotifyPropertyChanged
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Private strSonstKey As String
    Public Property SonstKey As String
        Get
            Return Me.strSonstKey
        End Get
        Set(value As String)
            strSonstKey = value
            PropertyChanged("SonstKey")
        End Set
    End Property
    Public ReadOnly Property AuftragStatus As Int32

    Private strBeschreibung As String = "" '“Vorgangsliste”)
    Public Property Beschreibung As String
        Get
            Return Me.strBeschreibung
        End Get
        Set(value As String)
            strBeschreibung = value
            PropertyChanged("Beschreibung")
        End Set
    End Property
    Private datAktiondatum As Date?
    Public Property Aktiondatum As Date?
        Get
            Return Me.datAktiondatum
        End Get
        Set(value As Date?)
            datAktiondatum = value
            PropertyChanged("Aktiondatum")
        End Set
    End Property
    Public Sub New(AAuftragStatus As Integer, AktionBeschreibung As String, Druckdatum As Date?)
        ' Without a key the step gets an empty SonstKey rather than Nothing.
        Me.New(AAuftragStatus, "", AktionBeschreibung, Druckdatum)
    End Sub


    Public Sub New(AAuftragStatus As Integer, ASonstKey As String, AktionBeschreibung As String, ADruckdatum As Date?)

        AuftragStatus = AAuftragStatus
        datAktiondatum = ADruckdatum
        strSonstKey = ASonstKey
        strBeschreibung = AktionBeschreibung
    End Sub

    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
End Class
