' Extends the base ZUGFeRD attachment so it can report to an owning IProjektRegieVorgang and raise
' INotifyPropertyChanged. File names are converted with MakeDateinameAllgemein when set and with
' GetDateinameAllgemein when read. Data-change notices from the base class are passed on to the
' parent process. Validation messages are rebuilt on every read of XRechnungMeldungen.
Imports System.ComponentModel

''' <summary>
''' Erweiterung der Klasse für zusätzliche Eigenschaften für die Anbindung einer Applikation, die die Klasse verwendet
''' </summary>
Public Class clsZUGFeRD_Dateianhang
  Inherits Quatero.Basis.Datentypen.clsZUGFeRD_Dateianhang
  Implements INotifyPropertyChanged


  Private objParentVorgang As IProjektRegieVorgang


  ''' <summary>
  ''' Forwards change notices to the owning process; if no parent was passed to the constructor, the
  ''' notice is dropped.
  ''' </summary>
  Public Overrides Sub ZUGFeRDDatenChanged()
    If objParentVorgang IsNot Nothing Then
      objParentVorgang.RaiseEvent_ZUGFeRDDatenChanged()
    End If
  End Sub

  Public Overrides Property Filename As String
    Get
      Return Quatero.Basis.App.ProgPfad.GetDateinameAllgemein(MyBase.Filename)
    End Get
    Set(ByVal value As String)
      MyBase.Filename = Quatero.Basis.App.ProgPfad.MakeDateinameAllgemein(value)
    End Set
  End Property

  ''' <summary>
  ''' Reads Filename through the getter above and then converts it back with MakeDateinameAllgemein,
  ''' so the result is the general form rather than the resolved name.
  ''' </summary>
  Public Overrides Function FilenameAllgemein() As String
    Return Quatero.Basis.App.ProgPfad.MakeDateinameAllgemein(Filename)
  End Function

  Public Sub New(_ParentVorgang As IProjektRegieVorgang, S As String)
    MyBase.New(S)
    Me.objParentVorgang = _ParentVorgang
  End Sub


  ''' <summary>
  ''' PropertyChanged below is the only place this private event is raised.
  ''' </summary>
  Private Event INotifyPropertyChanged_PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

  Public Overrides Sub PropertyChanged(Name As String)
    RaiseEvent INotifyPropertyChanged_PropertyChanged(Me, New PropertyChangedEventArgs(Name))
  End Sub

  Public Sub New(_ParentVorgang As IProjektRegieVorgang, _Mimecode As String, _Filename As String, _Name As String, _TypeCode As String, _IssuerAssignedID As String, _Uebertragen As Boolean)
    MyBase.New(_Mimecode, _Filename, _Name, _TypeCode, _IssuerAssignedID, _Uebertragen)
    Me.objParentVorgang = _ParentVorgang
  End Sub

  Private objXRechnungMeldungen As List(Of clsPositionFehlerWarnung)

  ''' <summary>
  ''' Each read clears and refills the same list instance, so a list a caller already holds changes
  ''' on the next read.
  ''' </summary>
  Public ReadOnly Property XRechnungMeldungen As List(Of clsPositionFehlerWarnung)
    Get
      If objXRechnungMeldungen Is Nothing Then
        objXRechnungMeldungen = New List(Of clsPositionFehlerWarnung)
      Else
        objXRechnungMeldungen.Clear()
      End If
      AddXRechnungMeldungen(objXRechnungMeldungen)
      Return objXRechnungMeldungen
    End Get
  End Property

  ''' <summary>
  ''' Adds at most one error, and only when the ZUGFeRD conditions are unmet and the file exists; a
  ''' missing file adds nothing.
  ''' </summary>
  Public Sub AddXRechnungMeldungen(L As List(Of clsPositionFehlerWarnung))
    If ZUGFeRDBegingungenErfuellt = False Then
      If FileExists Then
        L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.UngültigerDateianhang, "Ungültiger Dateianhang: " & ZUGFeRD_Meldungen))
      End If
    End If
  End Sub

End Class
