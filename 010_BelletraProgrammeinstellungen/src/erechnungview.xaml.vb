' Shows a view whose data context is a fixed two-entry list marking a setting as active or
' inactive, created by the view itself.
Imports Belletra.Programmeinstellungen.Schnittstellen

''' <summary>
''' Interaktionslogik für eRechnungView.xaml
''' </summary>
Public Class eRechnungView
    Inherits VorgabeViewControl


    Public Sub New()
        InitializeComponent()
        ' Assigning the model here replaces any data context the view would otherwise inherit from
        ' its parent.
        DataContext = New ModeleRechnung
    End Sub

End Class

Public Class ModeleRechnung
    Inherits Quatero.Basis.WPF.ViewModelNotifyPropertyChanged

#Region "Public Property eRechnung"
    ''' <summary>
    ''' Name: eRechnung
    ''' Typ: List(Of TestObjekt)
    ''' </summary>
    Private _eRechnung As List(Of TestObjekt)
    ''' <summary>
    ''' Getter/Setter eRechnung
    ''' Name: eRechnung
    ''' Typ: List(Of TestObjekt)
    ''' </summary>
    Public Property eRechnung() As List(Of TestObjekt)
        Set(ByVal value As List(Of TestObjekt))
            If Not Equals(_eRechnung, value) Then
                SetAndNotify(_eRechnung, value, Function() eRechnung)
            End If
        End Set
        Get
            Return _eRechnung
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Fills the list once: ID "-1" is labelled active and ID "0" inactive, both held as strings.
    ''' Assigning through the property raises change notification.
    ''' </summary>
    Public Sub New()
        Dim Liste As New List(Of TestObjekt)
        Liste.Add(New TestObjekt With {.Bezeichnung = "Aktiv", .ID = "-1"})
        Liste.Add(New TestObjekt With {.Bezeichnung = "nicht Aktiv", .ID = "0"})
        eRechnung = Liste

    End Sub

End Class
