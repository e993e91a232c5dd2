' Defines a bindable order process and a collection of open processes. clsUiArtikelBestellVorgang
' forwards the base PropertyChanged calls to the interface event and exposes the delivery date as
' a string for a text box. On first read it replaces its position collection with a
' clsUiArtikelBestellPosCollection, so positions are created through the UI factory.
' clsUiArtikelBestellVorgangCollection loads the open processes through a table adapter when it is
' constructed and wraps each row.
Option Explicit On
Option Infer Off

Imports System.ComponentModel
Imports Quatero.Basis
Imports LiBraS.Artikel.Datenzugriff

Public Class clsUiArtikelBestellVorgang
  Inherits clsArtikelBestellVorgang
  Implements INotifyPropertyChanged

  Private objBestellpositionen As clsUiArtikelBestellPosCollection

  Public Sub New(ByVal R As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow)
    MyBase.New(R)
  End Sub

  Public Overrides Sub PropertyChanged(ByVal Name As String)
    RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
  End Sub

  Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

  '  Schnittstelle für Eingabe via WPF-Datepicker
  Public Property EingabeLieferscheinDatum() As String
    Get
      Return CType(MyBase.LieferDatum, String)
    End Get
    Set(ByVal value As String)
      '  Hier nur TextBox anstatt DataTextPicker, um Anzeige aus XML etc zu übernehmen...
    End Set
  End Property

  Public Overrides Property Bestellpositionen() As clsArtikelBestellPosCollection
    Get
      Debug.Print("Get Bestellpositionen " & MyBase.VorgangNr)
      ' On the first read, the UI collection is created and passed through this class's own
      ' setter, so the base stores it and Bestellpositionen change notification fires. Later reads
      ' return the base value. Once the field is set, a collection assigned afterwards is not
      ' replaced again.
      If objBestellpositionen Is Nothing Then
        objBestellpositionen = New clsUiArtikelBestellPosCollection(Me)
        Me.Bestellpositionen = objBestellpositionen
      End If
      Return MyBase.Bestellpositionen
    End Get
    Set(ByVal value As clsArtikelBestellPosCollection)

      MyBase.Bestellpositionen = value
      PropertyChanged("Bestellpositionen")
    End Set
  End Property

  Public ReadOnly Property ReservierungenVorhanden() As Boolean
    Get
      Return True
    End Get
  End Property

  Public ReadOnly Property MindestwertDefiniert() As Boolean
    Get
      Return True
    End Get
  End Property

End Class

Public Class clsUiArtikelBestellVorgangCollection
  Inherits ObjectModel.ObservableCollection(Of clsUiArtikelBestellVorgang)

  Private Connection As SqlClient.SqlConnection

  Public Sub New(ByVal con As SqlClient.SqlConnection)
    ' MyClass.New runs the parameterless constructor first, so the open processes are loaded
    ' before Connection is assigned. con is never passed to the adapter.
    MyClass.New()
    Connection = con
  End Sub

  Public Sub New()

    Dim objTableAdapter As New tblArtikel_LieferantBestellungenTableAdapters.Artikel_LieferantBestellungenTableAdapter
    Dim objDataTable As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenDataTable
    Dim objDataRow As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow

    objDataTable = objTableAdapter.GetDataOffeneBestVorgaenge(0)

    ' Wraps each returned row in the order the query delivers it. Add raises CollectionChanged for
    ' bound lists.
    For Each objDataRow In objDataTable.Rows
      Add(New clsUiArtikelBestellVorgang(objDataRow))
    Next

  End Sub

  Public ReadOnly Property BestNachStatus() As DataView
    Get
      Return Nothing
    End Get
  End Property

End Class
