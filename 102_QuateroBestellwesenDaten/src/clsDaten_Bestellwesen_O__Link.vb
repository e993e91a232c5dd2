' Wraps rows of the Bestellwesen_OÜ_Link table for data binding. The definition class maps each
' column to a property, passing values through the NZ helpers and raising PropertyChanged on every
' set. The row class adds saving through an adapter handed to its constructor. The list class
' holds KopfNummer, LaufendeNummer and an observable collection of row wrappers. Every column
' property reads and writes through Row, so Row must be assigned before any of them is used.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports Quatero.Basis.Datentypen

#Region "Link-Artikel-Anlage-OÜ"
Public Class clsDaten_Bestellwesen_OÜ_Link_Definition
	Implements System.ComponentModel.INotifyPropertyChanged
	Private m_Row As Bestellwesen_OÜ_Link.Bestellwesen_OÜ_LinkRow

	''' <summary>
	''' Setting Row announces only "Row", not the individual column properties.
	''' </summary>
	Public Property Row() As Bestellwesen_OÜ_Link.Bestellwesen_OÜ_LinkRow
		Get
			Row = m_Row
		End Get
		Set(ByVal value As Bestellwesen_OÜ_Link.Bestellwesen_OÜ_LinkRow)
			m_Row = value
			PropertyChanged("Row")
		End Set
	End Property

#Region "Properties"

	Public Property SatzID As Integer
		Get
			' Reads directly from Row, so a Row of Nothing raises a NullReferenceException here.
			SatzID = UtilInt.NZ(Row.SatzID, 0)
		End Get
		Set(ByVal value As Integer)
			Row.SatzID = UtilInt.NZ(value, 0)
			PropertyChanged("SatzID")
		End Set
	End Property

	Public Property KopfNummer() As String
		Get
			KopfNummer = UtilString.NZ(Row.KopfNummer, "")
		End Get
		Set(ByVal Value As String)
			Row.KopfNummer = UtilString.NZ(Value, "")
			' An empty property name tells WPF bindings that all properties have changed.
			PropertyChanged("")
		End Set
	End Property

	''' <summary>
	''' LaufendeNummer in der jeweiligen Bestellung
	''' </summary>
	Public Property LaufendeNummer() As Integer
		Get
			LaufendeNummer = UtilInt.NZ(Row.LaufendeNummer, 0)
		End Get
		Set(ByVal Value As Integer)
			Row.LaufendeNummer = UtilInt.NZ(Value, 0)
			PropertyChanged("LaufendeNummer")
		End Set
	End Property

	Public Property Art() As String
		Get
			Art = UtilString.NZ(Row.Art, "")
		End Get
		Set(ByVal Value As String)
			Row.Art = UtilString.NZ(Value, "")
			PropertyChanged("Art")
		End Set
	End Property

	Public Property ProjektNr As String
		Get
			ProjektNr = UtilString.NZ(Row.ProjektNr, "")
		End Get
		Set(value As String)
			Row.ProjektNr = UtilString.NZ(value, "")
			PropertyChanged("ProjektNr")
		End Set
	End Property

	Public Property LfdNr() As Integer
		Get
			LfdNr = UtilInt.NZ(Row.LfdNr, 0)
		End Get
		Set(ByVal Value As Integer)
			Row.LfdNr = UtilInt.NZ(Value, 0)
			PropertyChanged("LfdNr")
		End Set
	End Property

#End Region

#Region "INotifyPropertyChanged"
	Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

	Public Sub PropertyChanged(ByVal Name As String)
		RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
	End Sub

#End Region

	Public Sub New(ByVal R As Bestellwesen_OÜ_Link.Bestellwesen_OÜ_LinkRow)
		Row = R
	End Sub

End Class

Public Class clsDaten_Bestellwesen_OÜ_Link_Row
	Inherits clsDaten_Bestellwesen_OÜ_Link_Definition

	''' <summary>
	''' Re-entry guard: a nested call made while Update is running returns at once.
	''' </summary>
	Private BeimSpeichern As Boolean = False

	Private objOÜLinkTableAdapter As Bestellwesen_OÜ_LinkTableAdapters.Bestellwesen_OÜ_LinkTableAdapter

	Public Sub Speichern()
		If BeimSpeichern = True Then Exit Sub
		BeimSpeichern = True
		' Writes only this wrapper's row, through the adapter passed to the constructor.
		objOÜLinkTableAdapter.Update(Me.Row)
		BeimSpeichern = False
	End Sub

	Public Sub New(ByVal R As Bestellwesen_OÜ_Link.Bestellwesen_OÜ_LinkRow, ByVal objOÜLinkTableAdapter As Bestellwesen_OÜ_LinkTableAdapters.Bestellwesen_OÜ_LinkTableAdapter)
		MyBase.New(R)
		' The base constructor has already set Row, so this assignment raises
		' PropertyChanged("Row") a second time.
		Me.Row = R
		Me.objOÜLinkTableAdapter = objOÜLinkTableAdapter
	End Sub
	Public Sub New()
		' Leaves both Row and the adapter as Nothing, so the column properties fail until Row is
		' assigned.
		Me.New(Nothing, Nothing)
	End Sub
End Class

Public Class clsDaten_Bestellwesen_OÜ_Link
	Public Property KopfNummer As Integer
	''' <summary>
	''' LaufendeNummer in der jeweiligen Bestellung
	''' </summary>
	Public Property LaufendeNummer As Integer

	''' <summary>
	''' Public field that callers set. It is not created here.
	''' </summary>
	Public objTableAdapter As Bestellwesen_OÜ_LinkTableAdapters.Bestellwesen_OÜ_LinkTableAdapter

	Public Event CollectionChanged As System.Collections.Specialized.NotifyCollectionChangedEventHandler

	Private objCol As ObservableCollection(Of clsDaten_Bestellwesen_OÜ_Link_Row)
	Private dt As Bestellwesen_OÜ_Link.Bestellwesen_OÜ_LinkDataTable
	ReadOnly Property Rows As ObservableCollection(Of clsDaten_Bestellwesen_OÜ_Link_Row)
		Get
			Return objCol
		End Get
	End Property

	Private Property HandlerGesetzt As Boolean
	Private BeimSpeichern As Boolean

	Public Sub New()
		objCol = New ObservableCollection(Of clsDaten_Bestellwesen_OÜ_Link_Row)
	End Sub

	Public Sub New(ByVal KopfNummer As String)
		objCol = New ObservableCollection(Of clsDaten_Bestellwesen_OÜ_Link_Row)
	End Sub

	Public Sub New(ByVal KopfNummer As String, ByVal LaufendeNummer As Integer)
		objCol = New ObservableCollection(Of clsDaten_Bestellwesen_OÜ_Link_Row)
		' KopfNummer arrives as a String and is converted into the Integer property, so it must
		' hold a numeric value.
		Me.KopfNummer = KopfNummer
		Me.LaufendeNummer = LaufendeNummer
	End Sub


End Class
#End Region
