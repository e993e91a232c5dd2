Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Data.Linq

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.KleinteilElemente")>  _
Partial Public Class KleinteilElemente
	Implements INotifyPropertyChanging
	Implements INotifyPropertyChanged

#Region "Private Fields"
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

	Private _KopfNummer As Integer

	Private _LaufendeNummer As Integer

	Private _PositionsNummer As System.Nullable(Of Integer)

	Private _ISBN As String

	Private _MatchCode As String

	Private _ArtikelNummer As System.Nullable(Of Integer)

	Private _HKZ As String

	Private _Bezeichnung As String

	Private _BestellNummer As String

	Private _Text1 As String

	Private _Text2 As String

	Private _Text3 As String

	Private _Langtext As String

	Private _Ek As System.Nullable(Of Double)

	Private _Vk1 As System.Nullable(Of Double)

	Private _Vk2 As System.Nullable(Of Double)

	Private _Multi As System.Nullable(Of Double)

	Private _Rabatt As System.Nullable(Of Double)

	Private _Stueck As System.Nullable(Of Double)

	Private _LohnMinuten As System.Nullable(Of Double)

	Private _Kennziffer As String

	Private _VonPos As System.Nullable(Of Integer)

	Private _BisPos As System.Nullable(Of Integer)

	Private _Paket As String

	Private _Kopieren As Boolean

	Private _Gedruckt As Boolean

	Private _Verarbeitet As Boolean

	Private _Mwst As String

	Private _Gebucht As Boolean

	Private _ReservierungsNummer As String

	Private _VorgangsArtikel As Boolean

	Private _MengenEinheit As String

	Private _Stueck_Lager As System.Nullable(Of Double)

	Private _Lager As System.Nullable(Of Integer)

	Private _Kostenstelle As String

	Private _Besteller As String

	Private _Bemerkung As String

	Private _Sachbearbeiter As System.Nullable(Of Integer)

	Private _Lieferant As System.Nullable(Of Integer)

	Private _BestandNachVK As System.Nullable(Of Double)

	Private _LetzterAbgleich As System.Nullable(Of Date)

	Private _LetzteBearbeitung As System.Nullable(Of Date)

	Private _LG_Buch_Übertragen As Boolean

	Private _Gutschein_Erstellt As Boolean

	Private _Bestellt As Boolean

	Private _Zeitmarke As Global.System.Data.Linq.Binary

	Private _BestellMenge As System.Nullable(Of Double)

	Private _Menge_AusLager As System.Nullable(Of Double)

	Private _FilialNr As System.Nullable(Of Integer)

	Private _MwstSatz As System.Nullable(Of Double)

	Private _KleinteilKopf As EntityRef(Of KleinteilKopf)

#End Region

	Public Sub New()
		MyBase.New
		Me._KleinteilKopf = New EntityRef(Of KleinteilKopf)()
	End Sub

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_KopfNummer", DbType:="Int NOT NULL", IsPrimaryKey:=true, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property KopfNummer() As Integer
		Get
			Return Me._KopfNummer
		End Get
		Set
			If ((Me._KopfNummer = value)  _
						= False) Then
				If Me._KleinteilKopf.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._KopfNummer = value
				Me.SendPropertyChanged("KopfNummer")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LaufendeNummer", DbType:="Int NOT NULL", IsPrimaryKey:=true, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property LaufendeNummer() As Integer
		Get
			Return Me._LaufendeNummer
		End Get
		Set
			If ((Me._LaufendeNummer = value)  _
						= False) Then
				Me.SendPropertyChanging
				Me._LaufendeNummer = value
				Me.SendPropertyChanged("LaufendeNummer")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PositionsNummer", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property PositionsNummer() As System.Nullable(Of Integer)
		Get
			Return Me._PositionsNummer
		End Get
		Set
			If (Me._PositionsNummer.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PositionsNummer = value
				Me.SendPropertyChanged("PositionsNummer")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ISBN", DbType:="VarChar(20)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property ISBN() As String
		Get
			Return Me._ISBN
		End Get
		Set
			If (String.Equals(Me._ISBN, value) = false) Then
				Me.SendPropertyChanging
				Me._ISBN = value
				Me.SendPropertyChanged("ISBN")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MatchCode", DbType:="VarChar(70)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property MatchCode() As String
		Get
			Return Me._MatchCode
		End Get
		Set
			If (String.Equals(Me._MatchCode, value) = false) Then
				Me.SendPropertyChanging
				Me._MatchCode = value
				Me.SendPropertyChanged("MatchCode")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ArtikelNummer", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property ArtikelNummer() As System.Nullable(Of Integer)
		Get
			Return Me._ArtikelNummer
		End Get
		Set
			If (Me._ArtikelNummer.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ArtikelNummer = value
				Me.SendPropertyChanged("ArtikelNummer")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_HKZ", DbType:="NVarChar(4)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property HKZ() As String
		Get
			Return Me._HKZ
		End Get
		Set
			If (String.Equals(Me._HKZ, value) = false) Then
				Me.SendPropertyChanging
				Me._HKZ = value
				Me.SendPropertyChanged("HKZ")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Bezeichnung", DbType:="NText", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Bezeichnung() As String
		Get
			Return Me._Bezeichnung
		End Get
		Set
			If (String.Equals(Me._Bezeichnung, value) = false) Then
				Me.SendPropertyChanging
				Me._Bezeichnung = value
				Me.SendPropertyChanged("Bezeichnung")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BestellNummer", DbType:="NVarChar(15)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property BestellNummer() As String
		Get
			Return Me._BestellNummer
		End Get
		Set
			If (String.Equals(Me._BestellNummer, value) = false) Then
				Me.SendPropertyChanging
				Me._BestellNummer = value
				Me.SendPropertyChanged("BestellNummer")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Text1", DbType:="NVarChar(40)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Text1() As String
		Get
			Return Me._Text1
		End Get
		Set
			If (String.Equals(Me._Text1, value) = false) Then
				Me.SendPropertyChanging
				Me._Text1 = value
				Me.SendPropertyChanged("Text1")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Text2", DbType:="NVarChar(40)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Text2() As String
		Get
			Return Me._Text2
		End Get
		Set
			If (String.Equals(Me._Text2, value) = false) Then
				Me.SendPropertyChanging
				Me._Text2 = value
				Me.SendPropertyChanged("Text2")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Text3", DbType:="NVarChar(40)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Text3() As String
		Get
			Return Me._Text3
		End Get
		Set
			If (String.Equals(Me._Text3, value) = false) Then
				Me.SendPropertyChanging
				Me._Text3 = value
				Me.SendPropertyChanged("Text3")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Langtext", DbType:="NText", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Langtext() As String
		Get
			Return Me._Langtext
		End Get
		Set
			If (String.Equals(Me._Langtext, value) = false) Then
				Me.SendPropertyChanging
				Me._Langtext = value
				Me.SendPropertyChanged("Langtext")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Ek", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Ek() As System.Nullable(Of Double)
		Get
			Return Me._Ek
		End Get
		Set
			If (Me._Ek.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Ek = value
				Me.SendPropertyChanged("Ek")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Vk1", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Vk1() As System.Nullable(Of Double)
		Get
			Return Me._Vk1
		End Get
		Set
			If (Me._Vk1.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Vk1 = value
				Me.SendPropertyChanged("Vk1")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Vk2", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Vk2() As System.Nullable(Of Double)
		Get
			Return Me._Vk2
		End Get
		Set
			If (Me._Vk2.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Vk2 = value
				Me.SendPropertyChanged("Vk2")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Multi", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Multi() As System.Nullable(Of Double)
		Get
			Return Me._Multi
		End Get
		Set
			If (Me._Multi.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Multi = value
				Me.SendPropertyChanged("Multi")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Rabatt", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Rabatt() As System.Nullable(Of Double)
		Get
			Return Me._Rabatt
		End Get
		Set
			If (Me._Rabatt.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Rabatt = value
				Me.SendPropertyChanged("Rabatt")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Stueck", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Stueck() As System.Nullable(Of Double)
		Get
			Return Me._Stueck
		End Get
		Set
			If (Me._Stueck.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Stueck = value
				Me.SendPropertyChanged("Stueck")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LohnMinuten", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property LohnMinuten() As System.Nullable(Of Double)
		Get
			Return Me._LohnMinuten
		End Get
		Set
			If (Me._LohnMinuten.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._LohnMinuten = value
				Me.SendPropertyChanged("LohnMinuten")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Kennziffer", DbType:="NVarChar(2)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Kennziffer() As String
		Get
			Return Me._Kennziffer
		End Get
		Set
			If (String.Equals(Me._Kennziffer, value) = false) Then
				Me.SendPropertyChanging
				Me._Kennziffer = value
				Me.SendPropertyChanged("Kennziffer")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VonPos", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property VonPos() As System.Nullable(Of Integer)
		Get
			Return Me._VonPos
		End Get
		Set
			If (Me._VonPos.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._VonPos = value
				Me.SendPropertyChanged("VonPos")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BisPos", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property BisPos() As System.Nullable(Of Integer)
		Get
			Return Me._BisPos
		End Get
		Set
			If (Me._BisPos.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._BisPos = value
				Me.SendPropertyChanged("BisPos")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Paket", DbType:="NVarChar(1)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Paket() As String
		Get
			Return Me._Paket
		End Get
		Set
			If (String.Equals(Me._Paket, value) = false) Then
				Me.SendPropertyChanging
				Me._Paket = value
				Me.SendPropertyChanged("Paket")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Kopieren", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Kopieren() As Boolean
		Get
			Return Me._Kopieren
		End Get
		Set
			If ((Me._Kopieren = value)  _
						= False) Then
				Me.SendPropertyChanging
				Me._Kopieren = value
				Me.SendPropertyChanged("Kopieren")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Gedruckt", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Gedruckt() As Boolean
		Get
			Return Me._Gedruckt
		End Get
		Set
			If ((Me._Gedruckt = value)  _
						= False) Then
				Me.SendPropertyChanging
				Me._Gedruckt = value
				Me.SendPropertyChanged("Gedruckt")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Verarbeitet", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Verarbeitet() As Boolean
		Get
			Return Me._Verarbeitet
		End Get
		Set
			If ((Me._Verarbeitet = value)  _
						= False) Then
				Me.SendPropertyChanging
				Me._Verarbeitet = value
				Me.SendPropertyChanged("Verarbeitet")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Mwst", DbType:="NVarChar(1)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Mwst() As String
		Get
			Return Me._Mwst
		End Get
		Set
			If (String.Equals(Me._Mwst, value) = false) Then
				Me.SendPropertyChanging
				Me._Mwst = value
				Me.SendPropertyChanged("Mwst")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Gebucht", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Gebucht() As Boolean
		Get
			Return Me._Gebucht
		End Get
		Set
			If ((Me._Gebucht = value)  _
						= False) Then
				Me.SendPropertyChanging
				Me._Gebucht = value
				Me.SendPropertyChanged("Gebucht")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReservierungsNummer", DbType:="NVarChar(12)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property ReservierungsNummer() As String
		Get
			Return Me._ReservierungsNummer
		End Get
		Set
			If (String.Equals(Me._ReservierungsNummer, value) = false) Then
				Me.SendPropertyChanging
				Me._ReservierungsNummer = value
				Me.SendPropertyChanged("ReservierungsNummer")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VorgangsArtikel", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property VorgangsArtikel() As Boolean
		Get
			Return Me._VorgangsArtikel
		End Get
		Set
			If ((Me._VorgangsArtikel = value)  _
						= False) Then
				Me.SendPropertyChanging
				Me._VorgangsArtikel = value
				Me.SendPropertyChanged("VorgangsArtikel")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MengenEinheit", DbType:="NVarChar(10)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property MengenEinheit() As String
		Get
			Return Me._MengenEinheit
		End Get
		Set
			If (String.Equals(Me._MengenEinheit, value) = false) Then
				Me.SendPropertyChanging
				Me._MengenEinheit = value
				Me.SendPropertyChanged("MengenEinheit")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="[Stueck Lager]", Storage:="_Stueck_Lager", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Stueck_Lager() As System.Nullable(Of Double)
		Get
			Return Me._Stueck_Lager
		End Get
		Set
			If (Me._Stueck_Lager.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Stueck_Lager = value
				Me.SendPropertyChanged("Stueck_Lager")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Lager", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Lager() As System.Nullable(Of Integer)
		Get
			Return Me._Lager
		End Get
		Set
			If (Me._Lager.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Lager = value
				Me.SendPropertyChanged("Lager")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Kostenstelle", DbType:="NVarChar(30)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Kostenstelle() As String
		Get
			Return Me._Kostenstelle
		End Get
		Set
			If (String.Equals(Me._Kostenstelle, value) = false) Then
				Me.SendPropertyChanging
				Me._Kostenstelle = value
				Me.SendPropertyChanged("Kostenstelle")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Besteller", DbType:="NVarChar(30)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Besteller() As String
		Get
			Return Me._Besteller
		End Get
		Set
			If (String.Equals(Me._Besteller, value) = false) Then
				Me.SendPropertyChanging
				Me._Besteller = value
				Me.SendPropertyChanged("Besteller")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Bemerkung", DbType:="NVarChar(30)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Bemerkung() As String
		Get
			Return Me._Bemerkung
		End Get
		Set
			If (String.Equals(Me._Bemerkung, value) = false) Then
				Me.SendPropertyChanging
				Me._Bemerkung = value
				Me.SendPropertyChanged("Bemerkung")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Sachbearbeiter", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Sachbearbeiter() As System.Nullable(Of Integer)
		Get
			Return Me._Sachbearbeiter
		End Get
		Set
			If (Me._Sachbearbeiter.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Sachbearbeiter = value
				Me.SendPropertyChanged("Sachbearbeiter")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Lieferant", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Lieferant() As System.Nullable(Of Integer)
		Get
			Return Me._Lieferant
		End Get
		Set
			If (Me._Lieferant.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Lieferant = value
				Me.SendPropertyChanged("Lieferant")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BestandNachVK", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property BestandNachVK() As System.Nullable(Of Double)
		Get
			Return Me._BestandNachVK
		End Get
		Set
			If (Me._BestandNachVK.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._BestandNachVK = value
				Me.SendPropertyChanged("BestandNachVK")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LetzterAbgleich", DbType:="DateTime", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property LetzterAbgleich() As System.Nullable(Of Date)
		Get
			Return Me._LetzterAbgleich
		End Get
		Set
			If (Me._LetzterAbgleich.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._LetzterAbgleich = value
				Me.SendPropertyChanged("LetzterAbgleich")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LetzteBearbeitung", DbType:="DateTime", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property LetzteBearbeitung() As System.Nullable(Of Date)
		Get
			Return Me._LetzteBearbeitung
		End Get
		Set
			If (Me._LetzteBearbeitung.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._LetzteBearbeitung = value
				Me.SendPropertyChanged("LetzteBearbeitung")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LG_Buch_Übertragen", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property LG_Buch_Übertragen() As Boolean
		Get
			Return Me._LG_Buch_Übertragen
		End Get
		Set
			If ((Me._LG_Buch_Übertragen = value)  _
						= False) Then
				Me.SendPropertyChanging
				Me._LG_Buch_Übertragen = value
				Me.SendPropertyChanged("LG_Buch_Übertragen")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Gutschein_Erstellt", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Gutschein_Erstellt() As Boolean
		Get
			Return Me._Gutschein_Erstellt
		End Get
		Set
			If ((Me._Gutschein_Erstellt = value)  _
						= False) Then
				Me.SendPropertyChanging
				Me._Gutschein_Erstellt = value
				Me.SendPropertyChanged("Gutschein_Erstellt")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Bestellt", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Bestellt() As Boolean
		Get
			Return Me._Bestellt
		End Get
		Set
			If ((Me._Bestellt = value)  _
						= False) Then
				Me.SendPropertyChanging
				Me._Bestellt = value
				Me.SendPropertyChanged("Bestellt")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Zeitmarke", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Zeitmarke() As Global.System.Data.Linq.Binary
		Get
			Return Me._Zeitmarke
		End Get
		Set
			If (Object.Equals(Me._Zeitmarke, value) = false) Then
				Me.SendPropertyChanging
				Me._Zeitmarke = value
				Me.SendPropertyChanged("Zeitmarke")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BestellMenge", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property BestellMenge() As System.Nullable(Of Double)
		Get
			Return Me._BestellMenge
		End Get
		Set
			If (Me._BestellMenge.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._BestellMenge = value
				Me.SendPropertyChanged("BestellMenge")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Menge_AusLager", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property Menge_AusLager() As System.Nullable(Of Double)
		Get
			Return Me._Menge_AusLager
		End Get
		Set
			If (Me._Menge_AusLager.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Menge_AusLager = value
				Me.SendPropertyChanged("Menge_AusLager")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FilialNr", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property FilialNr() As System.Nullable(Of Integer)
		Get
			Return Me._FilialNr
		End Get
		Set
			If (Me._FilialNr.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._FilialNr = value
				Me.SendPropertyChanged("FilialNr")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MwstSatz", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
	Public Property MwstSatz() As System.Nullable(Of Double)
		Get
			Return Me._MwstSatz
		End Get
		Set
			If (Me._MwstSatz.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._MwstSatz = value
				Me.SendPropertyChanged("MwstSatz")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="KleinteilKopf_KleinteilElemente", Storage:="_KleinteilKopf", ThisKey:="KopfNummer", OtherKey:="Nummer", IsForeignKey:=true)>  _
	Public Property KleinteilKopf() As KleinteilKopf
		Get
			Return Me._KleinteilKopf.Entity
		End Get
		Set
			Dim previousValue As KleinteilKopf = Me._KleinteilKopf.Entity
			If ((Object.Equals(previousValue, value)  _
						= false)  _
						OrElse (Me._KleinteilKopf.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If (Not (previousValue) Is Nothing) Then
					Me._KleinteilKopf.Entity = Nothing
					previousValue.KleinteilElemente.Remove(Me)
				End If
				Me._KleinteilKopf.Entity = value
				If (Not (value) Is Nothing) Then
					value.KleinteilElemente.Add(Me)
					Me._KopfNummer = value.Nummer
				Else
					Me._KopfNummer = CType(Nothing,Integer)
				End If
				Me.SendPropertyChanged("KleinteilKopf")
			End If
		End Set
	End Property

	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

	Protected Overridable Sub SendPropertyChanging()
		If (Not (Me.PropertyChangingEvent) Is Nothing) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub

	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If (Not (Me.PropertyChangedEvent) Is Nothing) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class
