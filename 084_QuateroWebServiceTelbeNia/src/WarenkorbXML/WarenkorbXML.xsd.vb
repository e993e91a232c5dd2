' Maps one Warenkorb XML document onto an object and back. The document carries header values,
' three address blocks, Termin, Evrovan and KundenDienst blocks, Arbeitszeit entries, binary
' Signatur and PDF data, and a list of Position items. Serialize produces a string through one
' shared XmlSerializer, SaveToFile writes that string to disk, and LoadFromFile reads a file's
' text and passes it to Deserialize(String). The Boolean overloads wrap the throwing ones and
' report failure through ByRef parameters. Many value-typed properties have a companion Specified
' flag that decides whether their element appears at all, and elements follow each property's
' Order.
Imports System
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Text
Imports System.ComponentModel

Namespace WarenkorbXML
	
	''' <summary>
	''' AnonymousType means no named schema type stands behind the root; only the root element name
	''' and namespace matter, and a root in any other namespace makes Deserialize throw.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.vendor.example/Warenkorb/"),  _
	 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.vendor.example/Warenkorb/", IsNullable:=false)>  _
	Public Class Warenkorb
		
		Private versionField As Decimal
		
		Private evrovanKdNrField As String
		
		Private sessionIDField As String
		
		Private datumField As Date
		
		Private rueckgabeKennzeichenField As RueckgabeKennzeichenTyp
		
		Private auftragsKennzeichenField As AuftragsTyp
		
		''' <summary>
		''' Each Specified field pairs with the value field before it. The value is written only
		''' while its flag is True, and reading the element sets the flag. Fields without such a
		''' flag, such as Version, are written even when they hold their default value.
		''' </summary>
		Private auftragsKennzeichenFieldSpecified As Boolean
		
		Private rechnungsKennzeichenField As RechnungsTyp
		
		Private rechnungsKennzeichenFieldSpecified As Boolean
		
		Private angebotsnummerField As String
		
		Private bestellnummerField As String
		
		Private auftragsbestaetigungsnummerField As String
		
		Private auftragsGUIDField As String
		
		Private mobilAngelegtField As Boolean
		
		Private mobilAngelegtFieldSpecified As Boolean
		
		Private lieferwocheField As String
		
		Private lieferjahrField As String
		
		Private lieferdatumField As String
		
		Private versandartField As VersandartTyp
		
		Private waehrungField As String
		
		Private mWStProzentField As Double
		
		Private mWStProzentFieldSpecified As Boolean
		
		Private skontoField As Double
		
		Private skontoFieldSpecified As Boolean
		
		Private zusatzTextField As String
		
		Private zusatzText1Field As String
		
		Private zusatzText2Field As String
		
		Private kommissionField As String
		
		Private anlagenBezeichnungField As String
		
		Private lieferantField As AdressenTyp
		
		Private kundeField As AdressenTyp
		
		Private lieferAdresseField As AdressenTyp
		
		Private terminField As TerminTyp
		
		Private ustg13bField As Boolean
		
		Private ustg13bFieldSpecified As Boolean
		
		Private estg35aField As estg35aTyp
		
		Private estg35aFieldSpecified As Boolean
		
		Private zahlungszielField As Date
		
		Private zahlungszielFieldSpecified As Boolean
		
		Private barcodeField As String
		
		Private gewaehrleistungField As Boolean
		
		Private gewaehrleistungFieldSpecified As Boolean
		
		Private mieterverschuldenField As Boolean
		
		Private mieterverschuldenFieldSpecified As Boolean
		
		Private versicherungsfallField As Boolean
		
		Private versicherungsfallFieldSpecified As Boolean
		
		Private sachbearbeiterField As String
		
		Private erteiltDurchField As String
		
		Private auftragsQuelleField As AuftragsQuellTyp
		
		Private auftragsQuelleFieldSpecified As Boolean
		
		Private auftragsStatusField As StatusTyp
		
		Private auftragsStatusFieldSpecified As Boolean
		
		Private arbeitszeitField As List(Of ArbeitszeitStruct)
		
		Private evrovanField As EvrovanTyp
		
		Private kundenDienstField As KundenDienstTyp
		
		Private signaturField() As Byte
		
		Private unterzeichnerField As String
		
		Private pDFField() As Byte
		
		Private eMailSendenField As Boolean
		
		Private eMailSendenFieldSpecified As Boolean
		
		Private eMailTextField As String
		
		Private eMailBetreffField As String
		
		Private eMailCCField As String
		
		Private historieTextField As String
		
		Private messwerteTextField As String
		
		Private ausstattungTextField As String
		
		Private positionField As List(Of WarenkorbPosition)
		
		Private monteurNummerField As String
		
		''' <summary>
		''' All nested objects and lists start non-null. Deserialization runs this constructor
		''' first, so an element missing from the input leaves an empty object here rather than
		''' Nothing. Serializing a fresh instance writes empty Lieferant, Kunde, LieferAdresse,
		''' Termin, Evrovan and KundenDienst elements.
		''' </summary>
		Public Sub New()
			MyBase.New
			Me.positionField = New List(Of WarenkorbPosition)
			Me.kundenDienstField = New KundenDienstTyp
			Me.evrovanField = New EvrovanTyp
			Me.arbeitszeitField = New List(Of ArbeitszeitStruct)
			Me.terminField = New TerminTyp
			Me.lieferAdresseField = New AdressenTyp
			Me.kundeField = New AdressenTyp
			Me.lieferantField = New AdressenTyp
		End Sub
		
		''' <summary>
		''' Once any member carries an Order, XmlSerializer requires one on every serialized member,
		''' so a new property needs an Order too. Elements are written in ascending Order.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
		Public Property Version() As Decimal
			Get
				Return Me.versionField
			End Get
			Set
				Me.versionField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="integer", Order:=1)>  _
		Public Property EvrovanKdNr() As String
			Get
				Return Me.evrovanKdNrField
			End Get
			Set
				Me.evrovanKdNrField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
		Public Property SessionID() As String
			Get
				Return Me.sessionIDField
			End Get
			Set
				Me.sessionIDField = value
			End Set
		End Property
		
		''' <summary>
		''' DataType date writes only the calendar date, so any time of day in Datum is dropped, and
		''' a reread value has midnight as its time.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=3)>  _
		Public Property Datum() As Date
			Get
				Return Me.datumField
			End Get
			Set
				Me.datumField = value
			End Set
		End Property
		
		''' <summary>
		''' Unlike AuftragsKennzeichen, this property has no Specified companion, so its presence in
		''' the output does not hang on a flag; Versandart is handled the same way.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
		Public Property RueckgabeKennzeichen() As RueckgabeKennzeichenTyp
			Get
				Return Me.rueckgabeKennzeichenField
			End Get
			Set
				Me.rueckgabeKennzeichenField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
		Public Property AuftragsKennzeichen() As AuftragsTyp
			Get
				Return Me.auftragsKennzeichenField
			End Get
			Set
				Me.auftragsKennzeichenField = value
			End Set
		End Property
		
		''' <summary>
		''' Example: assigning an AuftragsKennzeichen value alone writes nothing, and the element
		''' appears only once this is True. A document lacking the element leaves this False and
		''' AuftragsKennzeichen at its type's default.
		''' </summary>
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property AuftragsKennzeichenSpecified() As Boolean
			Get
				Return Me.auftragsKennzeichenFieldSpecified
			End Get
			Set
				Me.auftragsKennzeichenFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
		Public Property RechnungsKennzeichen() As RechnungsTyp
			Get
				Return Me.rechnungsKennzeichenField
			End Get
			Set
				Me.rechnungsKennzeichenField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property RechnungsKennzeichenSpecified() As Boolean
			Get
				Return Me.rechnungsKennzeichenFieldSpecified
			End Get
			Set
				Me.rechnungsKennzeichenFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
		Public Property Angebotsnummer() As String
			Get
				Return Me.angebotsnummerField
			End Get
			Set
				Me.angebotsnummerField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
		Public Property Bestellnummer() As String
			Get
				Return Me.bestellnummerField
			End Get
			Set
				Me.bestellnummerField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
		Public Property Auftragsbestaetigungsnummer() As String
			Get
				Return Me.auftragsbestaetigungsnummerField
			End Get
			Set
				Me.auftragsbestaetigungsnummerField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
		Public Property AuftragsGUID() As String
			Get
				Return Me.auftragsGUIDField
			End Get
			Set
				Me.auftragsGUIDField = value
			End Set
		End Property
		
		''' <summary>
		''' Same Specified rule: a True value with mobilAngelegtSpecified still False is lost on
		''' serialization and read back as False.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
		Public Property mobilAngelegt() As Boolean
			Get
				Return Me.mobilAngelegtField
			End Get
			Set
				Me.mobilAngelegtField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property mobilAngelegtSpecified() As Boolean
			Get
				Return Me.mobilAngelegtFieldSpecified
			End Get
			Set
				Me.mobilAngelegtFieldSpecified = value
			End Set
		End Property
		
		''' <summary>
		''' Week and year are xs:integer carried as text, like EvrovanKdNr.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="integer", Order:=12)>  _
		Public Property Lieferwoche() As String
			Get
				Return Me.lieferwocheField
			End Get
			Set
				Me.lieferwocheField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="integer", Order:=13)>  _
		Public Property Lieferjahr() As String
			Get
				Return Me.lieferjahrField
			End Get
			Set
				Me.lieferjahrField = value
			End Set
		End Property
		
		''' <summary>
		''' Unlike Datum, this is plain text with no date type, so the stored string is written
		''' unchanged.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
		Public Property Lieferdatum() As String
			Get
				Return Me.lieferdatumField
			End Get
			Set
				Me.lieferdatumField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
		Public Property Versandart() As VersandartTyp
			Get
				Return Me.versandartField
			End Get
			Set
				Me.versandartField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
		Public Property Waehrung() As String
			Get
				Return Me.waehrungField
			End Get
			Set
				Me.waehrungField = value
			End Set
		End Property
		
		''' <summary>
		''' Example: MWStProzent = 7.5 with MWStProzentSpecified = False serializes without an
		''' MWStProzent element, and Deserialize then yields 0 with the flag False. Skonto behaves
		''' the same way.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
		Public Property MWStProzent() As Double
			Get
				Return Me.mWStProzentField
			End Get
			Set
				Me.mWStProzentField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property MWStProzentSpecified() As Boolean
			Get
				Return Me.mWStProzentFieldSpecified
			End Get
			Set
				Me.mWStProzentFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
		Public Property Skonto() As Double
			Get
				Return Me.skontoField
			End Get
			Set
				Me.skontoField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property SkontoSpecified() As Boolean
			Get
				Return Me.skontoFieldSpecified
			End Get
			Set
				Me.skontoFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
		Public Property ZusatzText() As String
			Get
				Return Me.zusatzTextField
			End Get
			Set
				Me.zusatzTextField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
		Public Property ZusatzText1() As String
			Get
				Return Me.zusatzText1Field
			End Get
			Set
				Me.zusatzText1Field = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=21)>  _
		Public Property ZusatzText2() As String
			Get
				Return Me.zusatzText2Field
			End Get
			Set
				Me.zusatzText2Field = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=22)>  _
		Public Property Kommission() As String
			Get
				Return Me.kommissionField
			End Get
			Set
				Me.kommissionField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=23)>  _
		Public Property AnlagenBezeichnung() As String
			Get
				Return Me.anlagenBezeichnungField
			End Get
			Set
				Me.anlagenBezeichnungField = value
			End Set
		End Property
		
		''' <summary>
		''' Assigning Nothing is the way to leave this element out, since the constructor's empty
		''' object is otherwise written. Kunde, LieferAdresse and Termin work the same way.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(Order:=24)>  _
		Public Property Lieferant() As AdressenTyp
			Get
				Return Me.lieferantField
			End Get
			Set
				Me.lieferantField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=25)>  _
		Public Property Kunde() As AdressenTyp
			Get
				Return Me.kundeField
			End Get
			Set
				Me.kundeField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=26)>  _
		Public Property LieferAdresse() As AdressenTyp
			Get
				Return Me.lieferAdresseField
			End Get
			Set
				Me.lieferAdresseField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=27)>  _
		Public Property Termin() As TerminTyp
			Get
				Return Me.terminField
			End Get
			Set
				Me.terminField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=28)>  _
		Public Property ustg13b() As Boolean
			Get
				Return Me.ustg13bField
			End Get
			Set
				Me.ustg13bField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property ustg13bSpecified() As Boolean
			Get
				Return Me.ustg13bFieldSpecified
			End Get
			Set
				Me.ustg13bFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=29)>  _
		Public Property estg35a() As estg35aTyp
			Get
				Return Me.estg35aField
			End Get
			Set
				Me.estg35aField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property estg35aSpecified() As Boolean
			Get
				Return Me.estg35aFieldSpecified
			End Get
			Set
				Me.estg35aFieldSpecified = value
			End Set
		End Property
		
		''' <summary>
		''' Like Datum, only the date part is written, but this element appears only while
		''' ZahlungszielSpecified is True.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="date", Order:=30)>  _
		Public Property Zahlungsziel() As Date
			Get
				Return Me.zahlungszielField
			End Get
			Set
				Me.zahlungszielField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property ZahlungszielSpecified() As Boolean
			Get
				Return Me.zahlungszielFieldSpecified
			End Get
			Set
				Me.zahlungszielFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=31)>  _
		Public Property Barcode() As String
			Get
				Return Me.barcodeField
			End Get
			Set
				Me.barcodeField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=32)>  _
		Public Property Gewaehrleistung() As Boolean
			Get
				Return Me.gewaehrleistungField
			End Get
			Set
				Me.gewaehrleistungField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property GewaehrleistungSpecified() As Boolean
			Get
				Return Me.gewaehrleistungFieldSpecified
			End Get
			Set
				Me.gewaehrleistungFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=33)>  _
		Public Property Mieterverschulden() As Boolean
			Get
				Return Me.mieterverschuldenField
			End Get
			Set
				Me.mieterverschuldenField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property MieterverschuldenSpecified() As Boolean
			Get
				Return Me.mieterverschuldenFieldSpecified
			End Get
			Set
				Me.mieterverschuldenFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=34)>  _
		Public Property Versicherungsfall() As Boolean
			Get
				Return Me.versicherungsfallField
			End Get
			Set
				Me.versicherungsfallField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property VersicherungsfallSpecified() As Boolean
			Get
				Return Me.versicherungsfallFieldSpecified
			End Get
			Set
				Me.versicherungsfallFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=35)>  _
		Public Property Sachbearbeiter() As String
			Get
				Return Me.sachbearbeiterField
			End Get
			Set
				Me.sachbearbeiterField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=36)>  _
		Public Property erteiltDurch() As String
			Get
				Return Me.erteiltDurchField
			End Get
			Set
				Me.erteiltDurchField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=37)>  _
		Public Property AuftragsQuelle() As AuftragsQuellTyp
			Get
				Return Me.auftragsQuelleField
			End Get
			Set
				Me.auftragsQuelleField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property AuftragsQuelleSpecified() As Boolean
			Get
				Return Me.auftragsQuelleFieldSpecified
			End Get
			Set
				Me.auftragsQuelleFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=38)>  _
		Public Property AuftragsStatus() As StatusTyp
			Get
				Return Me.auftragsStatusField
			End Get
			Set
				Me.auftragsStatusField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property AuftragsStatusSpecified() As Boolean
			Get
				Return Me.auftragsStatusFieldSpecified
			End Get
			Set
				Me.auftragsStatusFieldSpecified = value
			End Set
		End Property
		
		''' <summary>
		''' Each entry is written as its own Arbeitszeit element directly under the root, with no
		''' wrapper. An empty list writes none, and on reading each Arbeitszeit element becomes one
		''' entry in document order.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("Arbeitszeit", Order:=39)>  _
		Public Property Arbeitszeit() As List(Of ArbeitszeitStruct)
			Get
				Return Me.arbeitszeitField
			End Get
			Set
				Me.arbeitszeitField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=40)>  _
		Public Property Evrovan() As EvrovanTyp
			Get
				Return Me.evrovanField
			End Get
			Set
				Me.evrovanField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=41)>  _
		Public Property KundenDienst() As KundenDienstTyp
			Get
				Return Me.kundenDienstField
			End Get
			Set
				Me.kundenDienstField = value
			End Set
		End Property
		
		''' <summary>
		''' The bytes are written as base64 text and decoded back on reading. A Nothing array writes
		''' no element, and an absent element leaves the property Nothing.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Order:=42)>  _
		Public Property Signatur() As Byte()
			Get
				Return Me.signaturField
			End Get
			Set
				Me.signaturField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=43)>  _
		Public Property Unterzeichner() As String
			Get
				Return Me.unterzeichnerField
			End Get
			Set
				Me.unterzeichnerField = value
			End Set
		End Property
		
		''' <summary>
		''' Same base64 handling as Signatur. Because the whole document is built as one string in
		''' memory, every 3 bytes of PDF add 4 characters to the serialized text.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Order:=44)>  _
		Public Property PDF() As Byte()
			Get
				Return Me.pDFField
			End Get
			Set
				Me.pDFField = value
			End Set
		End Property
		
		''' <summary>
		''' Follows the Specified rule, so eMailSenden appears in the output only after
		''' eMailSendenSpecified is set to True.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(Order:=45)>  _
		Public Property eMailSenden() As Boolean
			Get
				Return Me.eMailSendenField
			End Get
			Set
				Me.eMailSendenField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property eMailSendenSpecified() As Boolean
			Get
				Return Me.eMailSendenFieldSpecified
			End Get
			Set
				Me.eMailSendenFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=46)>  _
		Public Property eMailText() As String
			Get
				Return Me.eMailTextField
			End Get
			Set
				Me.eMailTextField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=47)>  _
		Public Property eMailBetreff() As String
			Get
				Return Me.eMailBetreffField
			End Get
			Set
				Me.eMailBetreffField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=48)>  _
		Public Property eMailCC() As String
			Get
				Return Me.eMailCCField
			End Get
			Set
				Me.eMailCCField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=49)>  _
		Public Property HistorieText() As String
			Get
				Return Me.historieTextField
			End Get
			Set
				Me.historieTextField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=50)>  _
		Public Property MesswerteText() As String
			Get
				Return Me.messwerteTextField
			End Get
			Set
				Me.messwerteTextField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=51)>  _
		Public Property AusstattungText() As String
			Get
				Return Me.ausstattungTextField
			End Get
			Set
				Me.ausstattungTextField = value
			End Set
		End Property
		
		''' <summary>
		''' Each WarenkorbPosition is written as a Position element, after every other element
		''' except MonteurNummer, matching Order 52. An empty list writes none.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("Position", Order:=52)>  _
		Public Property Position() As List(Of WarenkorbPosition)
			Get
				Return Me.positionField
			End Get
			Set
				Me.positionField = value
			End Set
		End Property
		
		''' <summary>
		''' Carried as text typed xs:integer, like EvrovanKdNr.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="integer", Order:=53)>  _
		Public Property MonteurNummer() As String
			Get
				Return Me.monteurNummerField
			End Get
			Set
				Me.monteurNummerField = value
			End Set
		End Property
		
		''' <summary>
		''' Built on first access and kept in the shared field below, so Serialize and every
		''' Deserialize path pay the cost of creating an XmlSerializer for Warenkorb only once.
		''' </summary>
		Private Shared ReadOnly Property Serializer() As XmlSerializer
			Get
				If (sSerializer Is Nothing) Then
					sSerializer = New XmlSerializer(GetType(Warenkorb))
				End If
				Return sSerializer
			End Get
		End Property
		
		Private Shared sSerializer As XmlSerializer
		
		'''<summary>
		'''Serializes current Warenkorb object into an XML document
		'''</summary>
		'''<returns>string XML value</returns>
		Public Overridable Function Serialize(ByVal encoding As Encoding) As String
			' The document is written to a memory stream in the chosen encoding and then decoded
			' back into a string, so the returned text carries an XML declaration naming that
			' encoding.
			Dim sReader As StreamReader = Nothing
			Dim sSerial As MemoryStream = Nothing
			Try
				sSerial = New MemoryStream
				Dim sXS As XmlWriterSettings = New XmlWriterSettings
				sXS.Encoding = encoding
				Dim sXW As XmlWriter = XmlWriter.Create(sSerial, sXS)
				Serializer.Serialize(sXW, Me)
				' Serialization leaves the position at the end; without this rewind ReadToEnd
				' would return an empty string.
				sSerial.Seek(0, SeekOrigin.Begin)
				sReader = New StreamReader(sSerial)
				Return sReader.ReadToEnd
			Finally
				If (sReader IsNot Nothing) Then
					sReader.Dispose
				End If
				If (sSerial IsNot Nothing) Then
					sSerial.Dispose
				End If
			End Try
		End Function
		
		'''<summary>
		'''Serializes current Warenkorb object into an XML document
		'''</summary>
		'''<returns>string XML value</returns>
		Public Overridable Function Serialize() As String
			' UTF-8 is the default, so the declaration in the returned text names UTF-8.
			Return Me.Serialize(Encoding.UTF8)
		End Function
		
		'''<summary>
		'''Deserializes XML markup into an Warenkorb object
		'''</summary>
		'''<param name="xml">string XML markup to deserialize</param>
		'''<param name="obj">Output Warenkorb object</param>
		'''<param name="exception">output Exception value if deserialize failed</param>
		'''<returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
		Public Shared Function Deserialize(ByVal xml As String, ByRef obj As Warenkorb, ByRef exception As Exception) As Boolean
			' Both outputs are reset before the attempt. On failure obj is Nothing and exception
			' holds the error; on success exception is Nothing.
			exception = Nothing
			obj = Nothing
			Try
				obj = Warenkorb.Deserialize(xml)
				Return true
			Catch ex As Exception
				exception = ex
				Return false
			End Try
		End Function
		
		'''<summary>
		'''Deserializes XML markup into an Warenkorb object
		'''</summary>
		'''<param name="xml">string XML markup to deserialize</param>
		'''<param name="obj">Output Warenkorb object</param>
		'''<returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
		Public Shared Function Deserialize(ByVal xml As String, ByRef obj As Warenkorb) As Boolean
			' The exception is discarded here; callers that need the reason must use the
			' three-argument overload.
			Dim ignoredException As Exception = Nothing
			Return Warenkorb.Deserialize(xml, obj, ignoredException)
		End Function
		
		Public Shared Function Deserialize(ByVal xml As String) As Warenkorb
			Dim sReader As StringReader = Nothing
			Try
				sReader = New StringReader(xml)
				' Throws on malformed XML, on a root element outside the Warenkorb namespace, or
				' on content that cannot be converted, such as non-date text in Datum. The
				' StringReader is still disposed in each case.
				Return CType(Serializer.Deserialize(XmlReader.Create(sReader)),Warenkorb)
			Finally
				If (sReader IsNot Nothing) Then
					sReader.Dispose
				End If
			End Try
		End Function
		
		'''<summary>
		'''Serializes current Warenkorb object into file
		'''</summary>
		'''<param name="fileName">full path of outupt xml file</param>
		'''<param name="exception">output Exception value if failed</param>
		'''<returns>true if can serialize and save into file; otherwise, false</returns>
		Public Overridable Function SaveToFile(ByVal fileName As String, ByVal encoding As Encoding, ByRef exception As Exception) As Boolean
			exception = Nothing
			Try
				' Any exception from serializing or from file access, such as a missing directory
				' or a locked file, is caught and returned instead of thrown.
				Me.SaveToFile(fileName, encoding)
				Return true
			Catch ex As Exception
				exception = ex
				Return false
			End Try
		End Function
		
		Public Overridable Function SaveToFile(ByVal fileName As String, ByRef exception As Exception) As Boolean
			Return Me.SaveToFile(fileName, Encoding.UTF8, exception)
		End Function
		
		Public Overridable Sub SaveToFile(ByVal fileName As String)
			Me.SaveToFile(fileName, Encoding.UTF8)
		End Sub
		
		Public Overridable Sub SaveToFile(ByVal fileName As String, ByVal encoding As Encoding)
			Dim writer As StreamWriter = Nothing
			Try
				' The whole document is serialized before the file is opened, so a serialization
				' error never truncates an existing file. Otherwise the append flag False replaces
				' the contents, and WriteLine adds a trailing line break.
				Dim xmlString As String = Me.Serialize(encoding)
				writer = New StreamWriter(fileName, false, Encoding.UTF8)
				writer.WriteLine(xmlString)
				writer.Close
			Finally
				If (writer IsNot Nothing) Then
					writer.Dispose
				End If
			End Try
		End Sub
		
		'''<summary>
		'''load Warenkorb object from file
		'''</summary>
		'''<param name="fileName">full path of source xml file</param>
		'''<param name="exception">output Exception value if failed</param>
		'''<returns>true if can load from file and deserialize successfully; otherwise, false</returns>
		Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As Encoding, ByRef obj As Warenkorb, ByRef exception As Exception) As Boolean
			exception = Nothing
			obj = Nothing
			Try
				' Same reset-then-try pattern as Deserialize: obj stays Nothing when the file is
				' missing, unreadable or holds XML that cannot be deserialized.
				obj = Warenkorb.LoadFromFile(fileName, encoding)
				Return true
			Catch ex As Exception
				exception = ex
				Return false
			End Try
		End Function
		
		Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As Warenkorb, ByRef exception As Exception) As Boolean
			Return Warenkorb.LoadFromFile(fileName, Encoding.UTF8, obj, exception)
		End Function
		
		Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As Warenkorb) As Boolean
			Dim ignoredException As Exception = Nothing
			Return Warenkorb.LoadFromFile(fileName, obj, ignoredException)
		End Function
		
		Public Shared Function LoadFromFile(ByVal fileName As String) As Warenkorb
			Return Warenkorb.LoadFromFile(fileName, Encoding.UTF8)
		End Function
		
		Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As Encoding) As Warenkorb
			Dim fs As System.IO.FileStream = Nothing
			Dim sr As System.IO.StreamReader = Nothing
			Try
				' FileMode.Open throws FileNotFoundException when the file does not exist. Read
				' access with this constructor lets other readers open the file at the same time.
				fs = New System.IO.FileStream(fileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
				' The given encoding applies only when the file has no byte order mark; a mark in
				' the file takes precedence.
				sr = New System.IO.StreamReader(fs, encoding)
				Dim xmlString As String = sr.ReadToEnd
				sr.Close
				' Both streams are closed before parsing starts, so the file is released while the
				' text is still being deserialized.
				fs.Close
				Return Warenkorb.Deserialize(xmlString)
			Finally
				If (fs IsNot Nothing) Then
					fs.Dispose
				End If
				If (sr IsNot Nothing) Then
					sr.Dispose
				End If
			End Try
		End Function
		
	End Class
	
End Namespace
