' Holds one article record as auto-implemented properties nested in the partial class Sätze. It
' has no constructor, validation or logic, so any member left unset keeps its language default:
' Nothing for strings, zero for numbers, False for booleans and DateTime.MinValue for dates.
Partial Public Class Sätze

#Region "Artikelsatz Definition"
	Partial Public Class ArtikelSatzDefinition
		Public Property ArtikelID As Long
		Public Property HKZ As String
		Public Property BestellNr As String
		Public Property ArtikelNummer As String
		Public Property Text1 As String
		Public Property Text2 As String
		Public Property Text3 As String
		Public Property Matchcode As String
		''' <summary>
		''' Prices use Decimal so amounts stay exact to the cent, while minute and weight values
		''' such as LohnMinuten and CU_Gewicht use Double.
		''' </summary>
		Public Property Brutto As Decimal
		Public Property Netto As Decimal
		Public Property Werkspreis As Decimal
		Public Property LohnMinuten As Double
		Public Property MengenEinheit As String
		Public Property Mwst As String
		''' <summary>
		''' Nothing here limits the value to the three listed codes, so callers must handle any
		''' other Short themselves.
		''' </summary>
		Public Property PreisPer As Short ' 0=Zehntausend, 1=Tausend, 2=Hundert
		Public Property EKMulti As Decimal
		Public Property VKMulti As Decimal
		''' <summary>
		''' The value is stored as text, so callers must parse it before doing arithmetic. On the
		''' scale noted here, "15000" would stand for a factor of 1.5.
		''' </summary>
		Public Property Verarbeit1 As String 'ist eigentlich faktor mal zehntausend. also im Normalfall 10000
		Public Property Verarbeit2 As String
		Public Property RabattGr As String
		Public Property HauptWarenGruppe As String
		Public Property UnterWarenGruppe As String
		Public Property EK As Decimal
		Public Property EKFest As Boolean
		Public Property VKListeFest As Boolean
		Public Property VKZuschlagFest As Boolean
		''' <summary>
		''' An unset date reads as DateTime.MinValue and cannot be told apart from a date explicitly
		''' set to that value.
		''' </summary>
		Public Property AnlageDatum As DateTime
		Public Property AenderungsDatum As DateTime
		Public Property PreisAenderungsDatum As DateTime
		Public Property BewegungsDatum As DateTime
		Public Property TextKz As Short
		Public Property LangTextSchluessel As String 'SatzNummer in Md50553
		Public Property AlternativeArtikelNr As String
		Public Property KatalogSeite As String
		Public Property CU As String
		Public Property CU_Kz As Short
		Public Property CU_Gewicht As Double
		Public Property EuroArtikelNr As String
		Public Property AnbindungsNr As String
		Public Property KostenArt As Short
		Public Property VerpackungsMenge As Short
		Public Property RevKürzel As String
		Public Property ReferenzNummer As String

		Public Property EigenerTextVorhanden As Boolean 'Hat der Artikel einen eigenen Text in Md48818?
		Public Property Verkauft As Double
		Public Property SuchWortSatzNummer As Integer
		Public Property DurchSchnittsPreis As Decimal

		Public Property Kennung As Integer

		Public Property LetztEKDatum As DateTime

		Public Property Bestellen_BeiHkz As String
		Public Property LohnminutenEigen As Double
		Public Property LangTextDisabled As Boolean
		Public Property LetzterEk As Decimal
		Public Property HerstellerNr As String
		Public Property ZuschlGr As String
		Public Property LangTextImmerDrucken As Boolean
		''' <summary>
		''' This flag is not tied to Verkauft, so each must be set separately.
		''' </summary>
		Public Property WurdeVerkauft As Boolean
		Public Property EigeneLohnminuten As Double
		Public Property LetzterBrutto As Decimal
		Public Property LetzterNetto As Decimal
		Public Property LetzterWerks As Decimal
		Public Property LetztePreispflege As Decimal
		Public Property LetzterEKMulti As Decimal
		Public Property Kostenstelle As String
		Public Property RegieZuschlagsMultiFest As Decimal
		Public Property AuftragZuschlagsMultiFest As Decimal

		Public Property ArtikelMemo As String 'Kommt aus der Memo-Tabelle!
		Public Property Para35Anteil As Double
		''' <summary>
		''' This flag is independent of LöschDatum, so setting one does not change the other.
		''' </summary>
		Public Property Gelöscht As Boolean
		Public Property LöschDatum As DateTime


		Public Property KZ As Integer


	End Class
#End Region

End Class
