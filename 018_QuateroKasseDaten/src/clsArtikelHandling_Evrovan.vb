' Extends the Evrovan article record with the state an article search view needs: a search term,
' an ordered quantity, a customer discount and an observable list of result rows that bound views
' follow. PropertyChanged raises the INotifyPropertyChanged event for a given property name, so
' callers signal changes by hand.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen

Public Class clsArtikelHandling_Evrovan
    Inherits ArtikelSatz_Evrovan
    Implements System.ComponentModel.INotifyPropertyChanged
    Property KundenRabatt As Double = 0
    'Für Rabattverrechnung notwendig!

    Private objColGefundeneArtikel As New ObjectModel.ObservableCollection(Of clsDaten_Artikel_Suche_Row_Anzeige)
    ''' <summary>
    ''' Returns the same collection instance every time, so views bound to it see the Clear done by
    ''' SuchErgebnisLöschen.
    ''' </summary>
    ReadOnly Property Rows() As ObjectModel.ObservableCollection(Of clsDaten_Artikel_Suche_Row_Anzeige)
        Get
            Return objColGefundeneArtikel
        End Get
    End Property
    Property BestellteMenge As Double
    Property SuchBegriff As String = ""
    Private Sub BestellteMengeLesen()

    End Sub
    Private Sub LagerBestandLesen()

    End Sub
    Private Sub Propertysbesetzen()

    End Sub
    Sub ArtikelSuchFensterÖffnen()

    End Sub
    Sub SuchErgebnisLöschen()
        objColGefundeneArtikel.Clear()
    End Sub

    Sub Get_ArtikelPreis(ByRef VK As Double, ByRef NettoVK As Double, ByRef MwstSatz As Double, MwstKz As Vorgabewerte.eMwsSatz)

    End Sub
    Private Event CallPropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
    Private Sub Init()
    End Sub

    Sub New()
        MyBase.New()
        HKZ = ""
        Init()
    End Sub
    Sub New(SuchBegriff As String)
        MyBase.New()
        HKZ = ""
        Me.SuchBegriff = SuchBegriff
        Init()
    End Sub
    ''' <summary>
    ''' The order number also serves as the search term, and HKZ is taken as given rather than reset
    ''' to empty.
    ''' </summary>
    Sub New(HKZ As String, BestellNr As String)
        MyBase.New()
        Me.HKZ = HKZ
        Me.SuchBegriff = BestellNr
        Me.BestellNr = BestellNr
        Init()
    End Sub

End Class
