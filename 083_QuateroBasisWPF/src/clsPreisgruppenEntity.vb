' Wraps one PreisGruppen row for WPF binding and adds a detached editing mode. Each property reads
' and writes the row unless there is no row or TempMode is True, in which case it uses a private
' field, and every setter raises PropertyChanged. CopyToTemp fills the private fields from another
' entity's current values, and CopyFromTemp writes those fields back through the properties, so an
' edit can be staged and then applied or dropped.
Imports Quatero.Basis.DataSets
Imports System.ComponentModel

Public Class clsPreisgruppenEntity
    Implements INotifyPropertyChanged

    Dim objRow As tblPreisgruppen.PreisGruppenRow
    ''' <summary>
    ''' Switching this copies nothing and raises no notification; call CopyToTemp before setting it
    ''' to True, or the properties show whatever the private fields last held.
    ''' </summary>
    Public Property TempMode As Boolean

    ''' <summary>
    ''' Reads Src's private fields directly, whatever Src's TempMode is, and writes through Me's
    ''' properties, so Me.TempMode must be False for the values to reach the row. Example:
    ''' e.CopyToTemp(e) with TempMode False copies the row into e's fields, TempMode = True routes
    ''' edits to the fields, and then TempMode = False followed by e.CopyFromTemp(e) writes them
    ''' into the row.
    ''' </summary>
    Public Sub CopyFromTemp(ByVal Src As clsPreisgruppenEntity)
        Me.Nummer = Src.strNummer
        Me.Bezeichnung = Src.strBezeichnung
        Me.KalkulationsSpanne = Src.dblKalkulationsSpanne
        Me.Tolleranz = Src.dblTolleranz
        Me.Rundung = Src.intRundung
        Me.AufVK = Src.blnAufVK
        Me.KalkulationsArt = Src.intKalkulationsArt
    End Sub

    ''' <summary>
    ''' Writes the private fields directly, so no PropertyChanged is raised and bound controls
    ''' refresh only when a property is set or PropertyChanged is called.
    ''' </summary>
    Public Sub CopyToTemp(ByVal Src As clsPreisgruppenEntity)
        Me.strNummer = Src.Nummer
        Me.strBezeichnung = Src.Bezeichnung
        Me.dblKalkulationsSpanne = Src.KalkulationsSpanne
        Me.dblTolleranz = Src.Tolleranz
        Me.intRundung = Src.Rundung
        Me.blnAufVK = Src.AufVK
        Me.intKalkulationsArt = Src.KalkulationsArt
    End Sub

    ''' <summary>
    ''' Goes property to property on both sides, so each side's TempMode decides where values come
    ''' from and go to, and seven PropertyChanged events are raised.
    ''' </summary>
    Public Sub CopyFrom(ByVal Src As clsPreisgruppenEntity)
        Me.Nummer = Src.Nummer
        Me.Bezeichnung = Src.Bezeichnung
        Me.KalkulationsSpanne = Src.KalkulationsSpanne
        Me.Tolleranz = Src.Tolleranz
        Me.Rundung = Src.Rundung
        Me.AufVK = Src.AufVK
        Me.KalkulationsArt = Src.KalkulationsArt
    End Sub


    Private Event CallPropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Public so outside code can raise a notification for any property name, e.g. after switching
    ''' TempMode.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

    Private strNummer As String
    Public Property Nummer As String
        Get
            If objRow Is Nothing OrElse TempMode Then Return strNummer Else Return objRow.Nummer
        End Get
        Set(ByVal Value As String)
            ' Raises PropertyChanged even when the new value equals the old one.
            If objRow Is Nothing OrElse TempMode Then strNummer = Value Else objRow.Nummer = Value
            PropertyChanged("Nummer")
        End Set
    End Property

    Private strBezeichnung As String
    Public Property Bezeichnung As String
        Get
            If objRow Is Nothing OrElse TempMode Then Return strBezeichnung Else Return objRow.Bezeichnung
        End Get
        Set(ByVal Value As String)
            If objRow Is Nothing OrElse TempMode Then strBezeichnung = Value Else objRow.Bezeichnung = Value
            PropertyChanged("Bezeichnung")
        End Set
    End Property

    Dim dblKalkulationsSpanne As Double
    Public Property KalkulationsSpanne As Double
        Get
            If objRow Is Nothing OrElse TempMode Then Return dblKalkulationsSpanne Else Return objRow.KalkulationsSpanne
        End Get
        Set(ByVal Value As Double)
            If objRow Is Nothing OrElse TempMode Then dblKalkulationsSpanne = Value Else objRow.KalkulationsSpanne = Value
            PropertyChanged("KalkulationsSpanne")
        End Set
    End Property

    Dim dblTolleranz As Double
    Public Property Tolleranz As Double
        Get
            If objRow Is Nothing OrElse TempMode Then Return dblTolleranz Else Return objRow.Tolleranz
        End Get
        Set(ByVal Value As Double)
            If objRow Is Nothing OrElse TempMode Then dblTolleranz = Value Else objRow.Tolleranz = Value
            PropertyChanged("Tolleranz")
        End Set
    End Property

    Dim intRundung As Integer
    Public Property Rundung As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then Return intRundung Else Return objRow.Rundung
        End Get
        Set(ByVal Value As Integer)
            If objRow Is Nothing OrElse TempMode Then intRundung = Value Else objRow.Rundung = Value
            PropertyChanged("Rundung")
        End Set
    End Property

    Dim blnAufVK As Boolean
    Public Property AufVK As Boolean
        Get
            If objRow Is Nothing OrElse TempMode Then Return blnAufVK Else Return objRow.AufVK
        End Get
        Set(ByVal Value As Boolean)
            If objRow Is Nothing OrElse TempMode Then blnAufVK = Value Else objRow.AufVK = Value
            PropertyChanged("AufVK")
        End Set
    End Property

    Dim intKalkulationsArt As Integer
    Public Property KalkulationsArt As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then Return intKalkulationsArt Else Return objRow.KalkulationsArt
        End Get
        Set(ByVal Value As Integer)
            If objRow Is Nothing OrElse TempMode Then intKalkulationsArt = Value Else objRow.KalkulationsArt = Value
            PropertyChanged("KalkulationsArt")
        End Set
    End Property

    ''' <summary>
    ''' R may be Nothing; the entity then always uses its private fields, as if TempMode were True.
    ''' </summary>
    Public Sub New(ByVal R As tblPreisgruppen.PreisGruppenRow)
        objRow = R
    End Sub
End Class
