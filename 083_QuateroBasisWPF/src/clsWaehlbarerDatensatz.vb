''' <summary>
''' Wraps any data object with a boolean and an integer selection state plus a free string, raising
''' PropertyChanged on each setter unless NoPropertyChangedEvent is True. Setting Gewaehlt also
''' calls SelectionChanged on an optional consumer, catching and ignoring anything it throws. The
''' consumer constructor first chains to the boolean one, which sets Gewaehlt to False before
''' objConsumer is assigned, so the consumer hears only later changes. The integer constructor
''' leaves Gewaehlt False without raising its event, and the two selection fields are set
''' independently, never synced. Data and DataString are plain notifying slots.
''' </summary>
Public Class clsWaehlbarerDatensatz(Of T)
    Implements ComponentModel.INotifyPropertyChanged
    Private intGewaehlt As Integer = 0
    Private blnGewaehlt As Boolean
    Private strDataString As String
    Private objData As T
    Private objConsumer As IWaehlbarerDatensatzConsumer
    Public Overridable Property GewaehltInteger As Integer
        Get
            Return intGewaehlt
        End Get
        Set(value As Integer)
            intGewaehlt = value
            PropertyChanged("GewaehltInteger")
        End Set
    End Property
    Public Overridable Property Gewaehlt() As Boolean
        Get
            Return blnGewaehlt
        End Get
        Set(value As Boolean)
            blnGewaehlt = value
            PropertyChanged("Gewaehlt")
            If objConsumer IsNot Nothing Then
                Try
                    objConsumer.SelectionChanged(Me)
                Catch ex As Exception

                End Try
            End If
        End Set
    End Property
    Public Property DataString As String
        Get
            Return strDataString
        End Get
        Set(value As String)
            strDataString = value
            PropertyChanged("DataString")
        End Set
    End Property
    Public Property Data As T
        Get
            Return objData
        End Get
        Set(value As T)
            objData = value
            PropertyChanged("Data")
        End Set
    End Property
    Public Sub New(DataObject As T)
        Me.New(False, DataObject)
    End Sub
    Public Sub New(Consumer As IWaehlbarerDatensatzConsumer, DataObject As T)
        Me.New(False, DataObject)
        objConsumer = Consumer
    End Sub
    Public Sub New(GewähltIntegerWert As Integer, DataObject As T)
        Me.GewaehltInteger = GewähltIntegerWert
        Data = DataObject
    End Sub
    Public Sub New(Gewählt As Boolean, DataObject As T)
        Me.Gewaehlt = Gewählt
        Data = DataObject
    End Sub
    Property NoPropertyChangedEvent As Boolean = False

    Private Event CallPropertyChanged As ComponentModel.PropertyChangedEventHandler Implements ComponentModel.INotifyPropertyChanged.PropertyChanged
    Sub PropertyChanged(Name As String)
        If Not NoPropertyChangedEvent Then
            RaiseEvent CallPropertyChanged(Me, New ComponentModel.PropertyChangedEventArgs(Name))
        End If
    End Sub
End Class
