' Holds the captions for a form and a group box together with a list of string options the user
' can tick, and converts between those ticks and an Integer bit field. The constructor marks
' option i as chosen when bit i of DefaultWerte is set. GewählteOptionen builds the same kind of
' bit field from the current ticks, so ticks left unchanged give back the default value.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Public Class clsWaehleOptionenModel
  Implements INotifyPropertyChanged

  Private strFormCaption As String
  Public ReadOnly Property FormCaption As String
    Get
      Return strFormCaption
    End Get
  End Property

  Private strGroupBoxCaption As String
  Public ReadOnly Property GroupBoxCaption As String
    Get
      Return strGroupBoxCaption
    End Get
  End Property


  Private objOptionenList As New ObservableCollection(Of clsWaehlbarerDatensatz(Of String))

  Public ReadOnly Property OptionenList As ObservableCollection(Of clsWaehlbarerDatensatz(Of String))
    Get
      Return objOptionenList
    End Get
  End Property

  'Häuft die ausgewählten Einträge zu einem Bitfeld auf
  Public Function GewählteOptionen() As Integer
    Dim intErg As Integer = 0
    Dim iBit As Integer = 0

    For Each Opt As clsWaehlbarerDatensatz(Of String) In OptionenList
      ' Option i adds 2^i, so ticks on the first and third of three options give 1 + 4 = 5.
      If Opt.Gewaehlt Then intErg += 2 ^ iBit
      iBit += 1
    Next

    Return intErg
  End Function

#Region " INotifyPropertyChanged "
  Private Event CallPropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
  Private Sub PropertyChanged(ByVal Name As String)
    RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
  End Sub
#End Region

#Region " Construction / Destruction "
  Public Sub New(ByVal FormCaption As String, ByVal GroupBoxCaption As String, ByVal DefaultWerte As Integer, ByVal Optionen() As String)
    Dim WDs As clsWaehlbarerDatensatz(Of String)
    Dim iBit As Integer = 0
    Me.strFormCaption = FormCaption
    strGroupBoxCaption = GroupBoxCaption
    For Each Option1 As String In Optionen
      WDs = New clsWaehlbarerDatensatz(Of String)(Option1)
      ' Bit iBit is masked out of DefaultWerte and compared with itself. With DefaultWerte 5,
      ' options 0 and 2 come out chosen and option 1 does not.
      WDs.Gewaehlt = ((2 ^ iBit And DefaultWerte) = 2 ^ iBit)
      OptionenList.Add(WDs)
      iBit += 1
    Next
  End Sub

  Public Sub New()
    ' DefaultWerte 1 preselects only the first of the three sample options.
    MyClass.New("Entwurf", "Group Caption", 1, {"Option 1", "Option 2", "Option 3"})
  End Sub
#End Region

End Class
