' Holds one country entry as a bindable UI model: a key of at most four characters mapped to the
' data field LKZ, and a name of at most 100 characters. Neither value may be null or empty. Each
' setter calls SetAndNotify only when the value really changes.
Imports Quatero.Basis.WPF

Public Class LänderBezeichnungUIModel
  Inherits EvrovanUIModelBase

#Region "Konstruktor"
  Public Sub New()
  End Sub
#End Region

#Region "Properties"
  Private _Kennzeichen As String
  <EvrovanUIModelAttribute(DataField:="LKZ", PrimaryKey:=True, UniqueField:=True, NullAllowed:=False, EmptyStringAllowed:=False, MaxStringLength:=4)> _
  Public Property Kennzeichen() As String
    Get
      Return (_Kennzeichen)
    End Get
    Set(ByVal value As String)
      ' Object.Equals accepts Nothing on either side, so setting Nothing again raises no
      ' notification.
      If Not Object.Equals(_Kennzeichen, value) Then SetAndNotify(_Kennzeichen, value, Function() Me.Kennzeichen)
    End Set
  End Property

  Private _Bezeichnung As String
  <EvrovanUIModelAttribute(NullAllowed:=False, EmptyStringAllowed:=False, MaxStringLength:=100)> _
  Public Property Bezeichnung() As String
    Get
      Return (_Bezeichnung)
    End Get
    Set(ByVal value As String)
      If Not Object.Equals(_Bezeichnung, value) Then SetAndNotify(_Bezeichnung, value, Function() Me.Bezeichnung)
    End Set
  End Property
#End Region 'Properties

End Class
