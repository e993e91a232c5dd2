' Contract for one line of an order. It links the line to its order, its neighbours and its owning
' collection. It carries the line type, display and selection state, article and text fields, and
' price inputs such as list price, surcharges, multipliers, discount, quantity and wage minutes.
' Package markers, the Kennung flags and the error and warning collections complete it.
Imports Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten
Imports Quatero.Basis.Datentypen
Imports System.Collections.ObjectModel

Imports Quatero.Basis.EvrovanProjektauftrag
Imports evrovanDruckengineInterfaces
Public Interface IRegiePosition


	ReadOnly Property TextergaenzungenNichtBearbeitet() As Boolean

	''' <summary>
	''' Back reference to the order; this is how a line reaches order-wide settings such as
	''' MinutenProArbeitswert or GetMWSTSatz.
	''' </summary>
	ReadOnly Property Regieauftrag() As IProjektRegieVorgang


	ReadOnly Property PosBemerkungVorhanden() As Boolean
	Property PosBemerkung() As String


	Property IsExpanded() As Boolean

	Property IsSelected() As Boolean
	ReadOnly Property PosEingrenzungVisible() As Boolean
	''' <summary>
	''' Settable links to the neighbouring lines, so the order can be walked in both directions
	''' without going through the owning collection.
	''' </summary>
	Property NextPosition() As clsBaseProjektRegiePosition
	Property PrevPosition() As clsBaseProjektRegiePosition
	Property ParentPositionCollection() As clsBasePositionCollection


	''' <summary>
	''' A plain Integer, separate from the enum-typed Zeilentyp below.
	''' </summary>
	Property EingabeZeilentyp() As Integer

	''' <summary>
	''' Fully qualified on purpose: this is the enum from Quatero.Basis.EvrovanProjektauftrag, not
	''' the same-named AuftragPositionsarten declared in this namespace.
	''' </summary>
	Property Zeilentyp() As Global.Quatero.Basis.EvrovanProjektauftrag.AuftragPositionsarten

	Property IstVorgangsPosition() As Boolean

	Property AktAnzeigeMenge() As Double
	Property Alternativ() As Boolean

	Property Eventual() As Boolean
	Property Ignorieren() As Boolean

	Property IsBeschreibungsPos() As Boolean
	Property IsPositionMitPreis() As Boolean


	Property DruckEP() As Double
	''' <summary>
	''' Package markers; Kennung also has bits for these, PaketEnde as 1 and PaketAnfang as 4.
	''' </summary>
	Property IsPaketEnde() As Boolean

	''' <summary>
	''' Same name as IProjektPosition.PreisProLohnminute, since VB ignores case, so one class member
	''' can implement both through its Implements clause.
	''' </summary>
	Property PreisProLohnMinute() As Double

	Property IsPaketAnfang() As Boolean

	''' <summary>
	''' The Boolean summaries sit beside observable collections; a UI bound to Fehler or Warnungen
	''' sees items added or removed through the collection's change notifications.
	''' </summary>
	ReadOnly Property HatWarnungen() As Boolean
	ReadOnly Property HatFehler() As Boolean
	ReadOnly Property Fehler() As ObservableCollection(Of clsPositionFehlerWarnung)
	ReadOnly Property Warnungen() As ObservableCollection(Of clsPositionFehlerWarnung)

	ReadOnly Property HatDateilinks() As Boolean


	''' <summary>
	''' Also declared on IProjektPosition, so one member can implement both.
	''' </summary>
	Property EP() As Double


	Property PositionsNummer() As String
	Property ISBN() As String

	Property MATCHCODE() As String


	Property HKZ() As String

	Property Bezeichnung() As String
	Property BestellNummer() As String


	Property Kurz1() As String
	Property Kurz2() As String

	Property Kurz3() As String

	Property Langtext() As String


	Property Listenpreis() As Double

	''' <summary>
	''' Tells an editor whether Listenpreis may be changed; the property itself still has a setter.
	''' </summary>
	ReadOnly Property ListenpreisReadOnly() As Boolean

	Property Vk1() As Double


	Property Zuschlagspreis() As Double

	ReadOnly Property ZuschlagspreisReadOnly() As Boolean

	Property Vk2() As Double

	Property Multi() As Double
	ReadOnly Property MultiReadOnly() As Boolean


	Property MultiAufBrutto() As Double


	Property ListenZuschlag() As Double

	Property Rabatt() As Double

	Property Stueck() As Double

	Property LohnMinuten() As Double

	Property Kennziffer() As String


	Property VonPos() As Int32


	Property BisPos() As Int32

	Property Paket() As String


	''' <summary>
	''' Kept as a String, while IProjektRegieVorgang.GetMWSTSatz takes an Integer, so looking up a
	''' rate from it needs a conversion.
	''' </summary>
	Property Mwst() As String
	Property MengenEinheit() As String

	Property MultiZuschlag() As Double

	Property Langtext_Drucken() As Boolean


	Property AlternativeArtikelNr() As String


	Property ArtikelNummer() As String

	Property ZuschlGr() As String

	Property PaketMenge() As Double

	Property ArtikelZuschlagUnterdrücken() As Boolean


	''' <summary>
	''' Int32, not TypEvrovanPositionKennung; cast before testing flags, e.g. (Kennung And 4)
	''' &lt;&gt; 0 for PaketAnfang.
	''' </summary>
	Property Kennung() As Int32

	Property Para35AnteilProzent() As Double

	Property Brutto() As Double
	Property Zaehler() As Int32

End Interface
