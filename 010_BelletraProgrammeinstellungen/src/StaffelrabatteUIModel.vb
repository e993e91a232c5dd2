' Describes one row of a quantity-discount table for the editable grid framework. Each property
' carries the column it maps to, whether it is the key and whether null is allowed. Each setter
' raises a change notification only when the value actually changes.
Imports Quatero.Basis.WPF
Public Class StaffelrabatteUIModel
	Inherits EvrovanUIModelBase

	Public Sub New()
		MyBase.New()
	End Sub


	Private _ID As Integer
	''' <summary>
	''' ID is the only key column and must not be null; the other three columns accept null.
	''' </summary>
	<EvrovanUIModel(DataField:="ID", PrimaryKey:=True, NullAllowed:=False)>
	Public Property ID As Integer
		Get
			Return _ID
		End Get
		Set(ByVal value As Integer)
			If Not Equals(_ID, value) Then
				SetAndNotify(_ID, value, Function() Me.ID)
			End If
		End Set
	End Property

	Private _AbMenge As String
	<EvrovanUIModel(DataField:="AbMenge", NullAllowed:=True)>
	Public Property AbMenge As String
		Get
			Return _AbMenge
		End Get
		Set(ByVal value As String)
			If Not Equals(_AbMenge, value) Then
				SetAndNotify(_AbMenge, value, Function() Me.AbMenge)
			End If
		End Set
	End Property

	Private _Rabatt As Double
	<EvrovanUIModel(DataField:="Rabatt", NullAllowed:=True)>
	Public Property Rabatt As Double
		Get
			Return _Rabatt
		End Get
		Set(ByVal value As Double)
			If Not Equals(_Rabatt, value) Then
				SetAndNotify(_Rabatt, value, Function() Me.Rabatt)
			End If
		End Set
	End Property

	Private _RundungAuf As Integer
	<EvrovanUIModel(DataField:="RundungAuf", NullAllowed:=True)>
	Public Property RundungAuf As Integer
		Get
			Return _RundungAuf
		End Get
		Set(ByVal value As Integer)
			If Not Equals(_RundungAuf, value) Then
				SetAndNotify(_RundungAuf, value, Function() Me.RundungAuf)
			End If
		End Set
	End Property

End Class
