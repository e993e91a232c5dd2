' Defines serializable containers for XML messages about master-data files, orders, order history,
' attachments, line items, articles and wait hints. Each class is a plain set of private fields
' and public properties with no logic, so every value comes back exactly as it was set and nothing
' is checked. Most result containers hold a ResponseStruct with a status code and message beside
' their payload. List containers wrap an array of item objects, and binary content travels as
' base64 in buf. PositionsTyp and ArtikelTyp use a different XML namespace from the rest, so
' renaming a property or namespace changes the XML that is produced and accepted.
Namespace NotebookAbgleich
#Region "------ Stammdaten"
	''' <summary>
	''' Datei Info
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
	Partial Public Class StammdatenItem
		''' <summary>
		''' Date is a value type, so an item whose date was never set holds Date.MinValue (year 1,
		''' January 1) rather than Nothing, and the serializer still writes that value as an
		''' element.
		''' </summary>
		Private datumField As Date

		''' <summary>
		''' Its type is declared outside this file; the property only stores and returns it, so any
		''' check on allowed kinds has to happen elsewhere.
		''' </summary>
		Private stammdatenTypField As StammdatenTyp

		''' <summary>
		''' Per the remarks, ZIP means buf-style content is compressed and UNZIP means plain CSV;
		''' this class only carries the flag and never packs or unpacks anything itself.
		''' </summary>
		Private packTypField As PackTyp

		Private bezeichnungField As String

		''' <summary>
		''' The remarks give two sources for the name depending on context; whichever the sender
		''' chose is stored verbatim, with no path or extension check here.
		''' </summary>
		Private dateinameField As String

		''' <summary>
		''' Held as Integer, so a size above Integer.MaxValue (2,147,483,647 bytes, about 2 GB)
		''' cannot be expressed; a size of 0 is also what an unset item reports.
		''' </summary>
		Private groesseField As Integer


		''' <summary>
		''' Datum der Anlage oder letzten Änderung der Datei
		''' </summary>
		Public Property Datum() As Date
			Get
				Return Me.datumField
			End Get
			Set(value As Date)
				Me.datumField = value
			End Set
		End Property

		''' <summary>
		''' Die Art der Stammdaten-Datei
		''' </summary>
		''' <remarks>
		''' Artikeldatei
		''' Allgemeine Mitteilungen
		''' </remarks>
		Public Property StammdatenTyp() As StammdatenTyp
			Get
				Return Me.stammdatenTypField
			End Get
			Set(value As StammdatenTyp)
				Me.stammdatenTypField = value
			End Set
		End Property

		''' <summary>
		''' Der Packtyp der Datei
		''' </summary>
		''' <remarks>
		''' ZIP = Daten sind zip-komprimiert
		'''       Wenn es eine CSV-Datei ist werden die Daten gleichzeitig im CSV-Format übertragen
		''' UNZIP = Daten im CSV-Format
		''' </remarks>
		Public Property PackTyp() As PackTyp
			Get
				Return Me.packTypField
			End Get
			Set(value As PackTyp)
				Me.packTypField = value
			End Set
		End Property

		''' <summary>
		''' Textuelle Beschreibung der Datei
		''' </summary>
		''' <remarks>für Artikeldatei z.B. Artikeldatei vom 10.10.2010 08:05:00</remarks>
		Public Property Bezeichnung() As String
			Get
				Return Me.bezeichnungField
			End Get
			Set(value As String)
				Me.bezeichnungField = value
			End Set
		End Property

		''' <summary>
		''' Name der Datei in CDC/Stammdaten
		''' </summary>
		''' <remarks>
		''' z.B. Mindmupf.zip
		''' bei Shopextern die Bezeichnung oder falls nicht vorhanden der Name im SAVE Pfad
		''' </remarks>
		Public Property Dateiname() As String
			Get
				Return Me.dateinameField
			End Get
			Set(value As String)
				Me.dateinameField = value
			End Set
		End Property

		''' <summary>
		''' Größe der Datei in Bytes
		''' </summary>
		Public Property Groesse() As Integer
			Get
				Return Me.groesseField
			End Get
			Set(value As Integer)
				Me.groesseField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Liste der Stammdatendateien
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
	Partial Public Class StammdatenListeStruct

		''' <summary>
		''' Response and item list are independent properties, so a reply can carry an error code
		''' together with a partly filled or empty list; read Response.Code before trusting Item.
		''' </summary>
		Private responseField As ResponseStruct

		''' <summary>
		''' The array can be Nothing after reading a reply that had no list element, because no
		''' property substitutes an empty array. Since array items are marked not nullable, Nothing
		''' entries in the array are left out when writing instead of appearing as nil elements.
		''' </summary>
		Private itemField() As StammdatenItem

		''' <summary>
		''' Die Response der Funktion
		''' </summary>
		Public Property Response() As ResponseStruct
			Get
				Return Me.responseField
			End Get
			Set(value As ResponseStruct)
				Me.responseField = value
			End Set
		End Property

		''' <summary>
		''' Eine Datei
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> _
		Public Property Item() As StammdatenItem()
			Get
				Return Me.itemField
			End Get
			Set(value As StammdatenItem())
				Me.itemField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Struktur für eine Stammdatendatei mit Inhalt
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
	Partial Public Class DateiStruct

		''' <summary>
		''' Holds the same descriptive fields as StammdatenItem plus Response and buf, but the two
		''' classes share no base type, so adding or renaming a field in one leaves the other
		''' unchanged and both must be edited together to stay in step.
		''' </summary>
		Private responseField As ResponseStruct

		Private datumField As Date

		Private stammdatenTypField As StammdatenTyp

		Private packTypField As PackTyp

		Private bezeichnungField As String

		Private dateinameField As String

		''' <summary>
		''' Stored separately from buf and never computed from it, so Groesse and buf.Length can
		''' disagree; code that needs the actual number of bytes received should take it from the
		''' array.
		''' </summary>
		Private groesseField As Integer

		''' <summary>
		''' Base64 turns every 3 bytes into 4 characters, so the XML payload is about a third larger
		''' than the file; a 300-byte file becomes 400 characters, and a 1 MB file about 1.33 MB of
		''' text.
		''' </summary>
		Private bufField() As Byte

		''' <summary>
		''' Carries the status of the call that produced this file; when it reports an error, the
		''' other fields and buf may be unset.
		''' </summary>
		Public Property Response() As ResponseStruct
			Get
				Return Me.responseField
			End Get
			Set(value As ResponseStruct)
				Me.responseField = value
			End Set
		End Property

		''' <summary>
		''' Datum der Anlage oder letzten Änderung der Datei
		''' </summary>
		Public Property Datum() As Date
			Get
				Return Me.datumField
			End Get
			Set(value As Date)
				Me.datumField = value
			End Set
		End Property

		''' <summary>
		''' Die Art der Stammdaten-Datei
		''' </summary>
		''' <remarks>
		''' Artikeldatei
		''' Allgemeine Mitteilungen
		''' </remarks>
		Public Property StammdatenTyp() As StammdatenTyp
			Get
				Return Me.stammdatenTypField
			End Get
			Set(value As StammdatenTyp)
				Me.stammdatenTypField = value
			End Set
		End Property
		''' <summary>
		''' Der Packtyp der Datei
		''' </summary>
		''' <remarks>
		''' ZIP = Daten sind zip-komprimiert
		'''       Wenn es eine CSV-Datei ist werden die Daten gleichzeitig im CSV-Format übertragen
		''' UNZIP = Daten im CSV-Format
		''' </remarks>
		Public Property PackTyp() As PackTyp
			Get
				Return Me.packTypField
			End Get
			Set(value As PackTyp)
				Me.packTypField = value
			End Set
		End Property

		''' <summary>
		''' Textuelle Beschreibung der Datei
		''' </summary>
		''' <remarks>für Artikeldatei z.B. Artikeldatei vom 10.10.2010 08:05:00</remarks>
		Public Property Bezeichnung() As String
			Get
				Return Me.bezeichnungField
			End Get
			Set(value As String)
				Me.bezeichnungField = value
			End Set
		End Property

		''' <summary>
		''' Name der Datei in CDC/Stammdaten
		''' </summary>
		''' <remarks>
		''' z.B. Mindmupf.zip
		''' bei Shopextern die Bezeichnung oder falls nicht vorhanden der Name im SAVE Pfad
		''' </remarks>
		Public Property Dateiname() As String
			Get
				Return Me.dateinameField
			End Get
			Set(value As String)
				Me.dateinameField = value
			End Set
		End Property

		''' <summary>
		''' Größe der Datei in Bytes
		''' </summary>
		Public Property Groesse() As Integer
			Get
				Return Me.groesseField
			End Get
			Set(value As Integer)
				Me.groesseField = value
			End Set
		End Property

		''' <summary>
		''' Falls X = Nein enthält der Buffer die Datei als Binärstrom
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> _
		Public Property buf() As Byte()
			Get
				Return Me.bufField
			End Get
			Set(value As Byte())
				Me.bufField = value
			End Set
		End Property
	End Class
#End Region

#Region "------- Vorgang History"
	''' <summary>
	''' Eine Zeile der Auftragshistorie
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
	Partial Public Class AuftragsHistoryItemStruct

		''' <summary>
		''' Date plus time of day are both kept; as a value type an unset entry reads Date.MinValue,
		''' which callers sorting the history should expect.
		''' </summary>
		Private datumField As Date

		''' <summary>
		''' A plain Integer with no lookup here; 0 is both the default and a possible real number,
		''' so an unset value cannot be told apart from employee 0.
		''' </summary>
		Private mitarbeiterNrField As Integer

		''' <summary>
		''' Held as a bare Integer rather than a named type, so any number passes through unchecked;
		''' its meaning is not defined in this class.
		''' </summary>
		Private typField As Integer

		''' <summary>
		''' Free text meant for display, written and read back exactly as stored.
		''' </summary>
		Private aktionField As String

		''' <summary>
		''' Datum und Zeit der Aktion
		''' </summary>
		Public Property Datum() As Date
			Get
				Return Me.datumField
			End Get
			Set(value As Date)
				Me.datumField = value
			End Set
		End Property

		''' <summary>
		''' Mitarbeiternummer der Aktion
		''' </summary>
		Public Property MitarbeiterNr() As Integer
			Get
				Return Me.mitarbeiterNrField
			End Get
			Set(value As Integer)
				Me.mitarbeiterNrField = value
			End Set
		End Property

		Public Property Typ() As Integer
			Get
				Return Me.typField
			End Get
			Set(value As Integer)
				Me.typField = value
			End Set
		End Property

		''' <summary>
		''' Beschreibung der Aktion mit Namen etc.
		''' </summary>
		Public Property Aktion() As String
			Get
				Return Me.aktionField
			End Get
			Set(value As String)
				Me.aktionField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Historie eines Auftrags
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
	Partial Public Class AuftragsHistoryStruct
		''' <summary>
		''' Response and item list are independent, so an error reply may still carry an array, or
		''' none; check Response.Code first.
		''' </summary>
		Private responseField As ResponseStruct

		''' <summary>
		''' Can be Nothing when the reply has no entries element; Nothing entries inside the array
		''' are skipped when writing because items are marked not nullable.
		''' </summary>
		Private itemField() As AuftragsHistoryItemStruct

		''' <summary>
		''' Die Response der Funktion
		''' </summary>
		Public Property Response() As ResponseStruct
			Get
				Return Me.responseField
			End Get
			Set(value As ResponseStruct)
				Me.responseField = value
			End Set
		End Property

		''' <summary>
		''' Eine History-Zeile
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> _
		Public Property Item() As AuftragsHistoryItemStruct()
			Get
				Return Me.itemField
			End Get
			Set(value As AuftragsHistoryItemStruct())
				Me.itemField = value
			End Set
		End Property
	End Class
#End Region

#Region "------ Auftrag"
	''' <summary>
	''' 'Bezeichnung: Antwort auf SendeAuftrag
	''' Beschreibung: Wenn Response.Code=0 epn wird die vergebene AuftragsGUID zurückgegeben
	'''	Status: gültig ab:V1.0.4.3
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
	Partial Public Class SendeAuftragResponseStruct

		''' <summary>
		''' Per the class summary, a filled AuftragsGUID goes together with Response.Code = 0, so
		''' check the code before using the GUID.
		''' </summary>
		Private responseField As ResponseStruct

		''' <summary>
		''' Kept as a String and not as a Guid, so no format check happens; an empty value is the
		''' documented result when the order was not created.
		''' </summary>
		Private auftragsGUIDField As String

		''' <summary>
		''' Die Response der Funktion
		''' </summary>
		Public Property Response() As ResponseStruct
			Get
				Return Me.responseField
			End Get
			Set(value As ResponseStruct)
				Me.responseField = value
			End Set
		End Property

		''' <summary>
		''' Die Auftragsguid des Vorgangs,wenn erfolgreich angelegt oder leer
		''' </summary>
		''' <remarks>
		''' Die Auftragsguid des Vorgangs,wenn erfolgreich angelegt oder leer
		'''	</remarks>
		Public Property AuftragsGUID() As String
			Get
				Return Me.auftragsGUIDField
			End Get
			Set(value As String)
				Me.auftragsGUIDField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Ein Auftrag mit Warenkorb
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
	Partial Public Class AuftragsStruct

		''' <summary>
		''' Combines the call status with the order payload in one object, so a single reply both
		''' reports success and delivers the basket.
		''' </summary>
		Private responseField As ResponseStruct

		''' <summary>
		''' A String with no format check; it is the key by which other containers here
		''' (AuftragsItemStruct, AttachmentStruct, AttachmentItem) refer to the same order.
		''' </summary>
		Private auftragsGUIDField As String

		''' <summary>
		''' A second identifier kept apart from AuftragsGUID; the two are stored independently and
		''' nothing here relates one to the other.
		''' </summary>
		Private xmlGUIDField As String

		''' <summary>
		''' Integer default is 0, so an unset running number looks like number 0.
		''' </summary>
		Private laufendeNrField As Integer

		Private datumField As Date

		''' <summary>
		''' Held as a raw XmlNode, so the basket is carried as literal XML without a typed schema;
		''' its content is neither parsed nor checked here, and callers must navigate the node
		''' themselves.
		''' </summary>
		Private evrovanWarenkorbField As System.Xml.XmlNode

		''' <summary>
		''' Its type is declared outside this file; the same status appears on AuftragsItemStruct,
		''' AttachmentStruct and AttachmentItem, each holding its own copy.
		''' </summary>
		Private attachmentStatusField As AttachmentStatusTyp

		''' <summary>
		''' Die Response der Funktion
		''' </summary>
		Public Property Response() As ResponseStruct
			Get
				Return Me.responseField
			End Get
			Set(value As ResponseStruct)
				Me.responseField = value
			End Set
		End Property

		''' <summary>
		''' Die Auftragsguid des Vorgangs,wenn erfolgreich angelegt oder leer
		''' </summary>
		''' <remarks>
		''' Die Auftragsguid des Vorgangs,wenn erfolgreich angelegt oder leer
		'''	</remarks>
		Public Property AuftragsGUID() As String
			Get
				Return Me.auftragsGUIDField
			End Get
			Set(value As String)
				Me.auftragsGUIDField = value
			End Set
		End Property

		''' <summary>
		''' No summary exists; it stores the same kind of value as AuftragsItemStruct.xmlGUID, and
		''' callers who need the two to match must copy it themselves.
		''' </summary>
		Public Property xmlGUID() As String
			Get
				Return Me.xmlGUIDField
			End Get
			Set(value As String)
				Me.xmlGUIDField = value
			End Set
		End Property

		Public Property LaufendeNr() As Integer
			Get
				Return Me.laufendeNrField
			End Get
			Set(value As Integer)
				Me.laufendeNrField = value
			End Set
		End Property

		Public Property Datum() As Date
			Get
				Return Me.datumField
			End Get
			Set(value As Date)
				Me.datumField = value
			End Set
		End Property

		''' <summary>
		''' Writing the property replaces the reference; the node is not cloned here, so later edits
		''' to the same node object are seen through this property.
		''' </summary>
		Public Property EvrovanWarenkorb() As System.Xml.XmlNode
			Get
				Return Me.evrovanWarenkorbField
			End Get
			Set(value As System.Xml.XmlNode)
				Me.evrovanWarenkorbField = value
			End Set
		End Property

		''' <summary>
		''' Der Attachment-Status dieses Auftrags
		''' </summary>
		Public Property AttachmentStatus() As AttachmentStatusTyp
			Get
				Return Me.attachmentStatusField
			End Get
			Set(value As AttachmentStatusTyp)
				Me.attachmentStatusField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Stammdaten des Auftrags 
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
	Partial Public Class AuftragsItemStruct

		''' <summary>
		''' String key of the order; an AuftragsItemStruct carries the summary row while
		''' AuftragsStruct carries the basket for the same GUID.
		''' </summary>
		Private auftragsGUIDField As String

		Private anlageDatumField As Date

		''' <summary>
		''' Integer with default 0, so an order built without this value reads as belonging to
		''' number 0.
		''' </summary>
		Private fuerMitarbeiterNrField As Integer

		''' <summary>
		''' Kept as a String, so leading zeros or letters in the process number survive unchanged.
		''' </summary>
		Private vorgangsNrField As String

		Private bezeichnungField As String

		Private anlagenBezeichnungField As String

		''' <summary>
		''' Separate from AnlageDatum; nothing here keeps LetzteAenderung on or after the creation
		''' date.
		''' </summary>
		Private letzteAenderungField As Date

		''' <summary>
		''' The only nullable date in the file, so an order without a planned appointment can carry
		''' no value instead of Date.MinValue.
		''' </summary>
		Private geplanterTerminField As System.Nullable(Of Date)

		Private statusField As StatusTyp

		Private attachmentStatusField As AttachmentStatusTyp

		Private typField As AuftragsTyp

		Private suchnameField As String

		Private strasseField As String

		Private ortField As String

		Private telefonField As String

		Private mobilField As String

		Private xmlGUIDField As String

		''' <summary>
		''' Die AuftragsGUID
		''' </summary>
		Public Property AuftragsGUID() As String
			Get
				Return Me.auftragsGUIDField
			End Get
			Set(value As String)
				Me.auftragsGUIDField = value
			End Set
		End Property

		''' <summary>
		''' Anlagedatum des Auftrags
		''' </summary>
		Public Property AnlageDatum() As Date
			Get
				Return Me.anlageDatumField
			End Get
			Set(value As Date)
				Me.anlageDatumField = value
			End Set
		End Property

		Public Property FuerMitarbeiterNr() As Integer
			Get
				Return Me.fuerMitarbeiterNrField
			End Get
			Set(value As Integer)
				Me.fuerMitarbeiterNrField = value
			End Set
		End Property

		''' <summary>
		''' Vorgangsnummer des Auftrags
		''' </summary>
		Public Property VorgangsNr() As String
			Get
				Return Me.vorgangsNrField
			End Get
			Set(value As String)
				Me.vorgangsNrField = value
			End Set
		End Property

		Public Property Bezeichnung() As String
			Get
				Return Me.bezeichnungField
			End Get
			Set(value As String)
				Me.bezeichnungField = value
			End Set
		End Property

		Public Property AnlagenBezeichnung() As String
			Get
				Return Me.anlagenBezeichnungField
			End Get
			Set(value As String)
				Me.anlagenBezeichnungField = value
			End Set
		End Property

		Public Property LetzteAenderung() As Date
			Get
				Return Me.letzteAenderungField
			End Get
			Set(value As Date)
				Me.letzteAenderungField = value
			End Set
		End Property

		''' <summary>
		''' With IsNullable True, Nothing is written as an empty element marked xsi:nil rather than
		''' left out, so the element is present in every serialized order.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
		Public Property geplanterTermin() As System.Nullable(Of Date)
			Get
				Return Me.geplanterTerminField
			End Get
			Set(value As System.Nullable(Of Date))
				Me.geplanterTerminField = value
			End Set
		End Property

		''' <summary>
		''' Its type is declared outside this file; the value is stored and returned without any
		''' transition rules between states.
		''' </summary>
		Public Property Status() As StatusTyp
			Get
				Return Me.statusField
			End Get
			Set(value As StatusTyp)
				Me.statusField = value
			End Set
		End Property

		''' <summary>
		''' Der Attachment-Status dieses Auftrags
		''' </summary>
		Public Property AttachmentStatus() As AttachmentStatusTyp
			Get
				Return Me.attachmentStatusField
			End Get
			Set(value As AttachmentStatusTyp)
				Me.attachmentStatusField = value
			End Set
		End Property

		''' <summary>
		''' Auftragstyp 
		''' </summary>
		Public Property Typ() As AuftragsTyp
			Get
				Return Me.typField
			End Get
			Set(value As AuftragsTyp)
				Me.typField = value
			End Set
		End Property

		''' <summary>
		''' Suchname, Strasse, Ort, Telefon and Mobil are plain strings stored as given; none is
		''' trimmed, validated or formatted here.
		''' </summary>
		Public Property Suchname() As String
			Get
				Return Me.suchnameField
			End Get
			Set(value As String)
				Me.suchnameField = value
			End Set
		End Property

		Public Property Strasse() As String
			Get
				Return Me.strasseField
			End Get
			Set(value As String)
				Me.strasseField = value
			End Set
		End Property

		Public Property Ort() As String
			Get
				Return Me.ortField
			End Get
			Set(value As String)
				Me.ortField = value
			End Set
		End Property

		Public Property Telefon() As String
			Get
				Return Me.telefonField
			End Get
			Set(value As String)
				Me.telefonField = value
			End Set
		End Property

		Public Property Mobil() As String
			Get
				Return Me.mobilField
			End Get
			Set(value As String)
				Me.mobilField = value
			End Set
		End Property

		''' <summary>
		''' Mirrors the field of the same name on AuftragsStruct; both are plain strings with no
		''' link between them.
		''' </summary>
		Public Property xmlGUID() As String
			Get
				Return Me.xmlGUIDField
			End Get
			Set(value As String)
				Me.xmlGUIDField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Liste der Aufträge 
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
	Partial Public Class AuftragsListeStruct

		''' <summary>
		''' Response and order list are independent, so read Response.Code before trusting Item.
		''' </summary>
		Private responseField As ResponseStruct

		''' <summary>
		''' Can be Nothing when no list was received; Nothing entries in the array are omitted on
		''' writing because items are marked not nullable.
		''' </summary>
		Private itemField() As AuftragsItemStruct

		''' <summary>
		''' Die Response der Funktion
		''' </summary>
		Public Property Response() As ResponseStruct
			Get
				Return Me.responseField
			End Get
			Set(value As ResponseStruct)
				Me.responseField = value
			End Set
		End Property

		''' <summary>
		''' Ein Auftrag
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> _
		Public Property Item() As AuftragsItemStruct()
			Get
				Return Me.itemField
			End Get
			Set(value As AuftragsItemStruct())
				Me.itemField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Response der Funktion SendeAttachment
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
	Partial Public Class SendeAttachmentResponseStruct

		''' <summary>
		''' Per its type summary this is the reply of the attachment-sending call; Response tells
		''' whether AttachmentGUID is meaningful.
		''' </summary>
		Private responseField As ResponseStruct

		''' <summary>
		''' String key of the stored attachment; it is the value that AttachmentItem.AttachmentGUID
		''' later carries in attachment lists.
		''' </summary>
		Private attachmentGUIDField As String

		''' <summary>
		''' Die Response der Funktion
		''' </summary>
		Public Property Response() As ResponseStruct
			Get
				Return Me.responseField
			End Get
			Set(value As ResponseStruct)
				Me.responseField = value
			End Set
		End Property

		''' <summary>
		''' Die AttachmentGUID des gespeicherten Attachments
		''' </summary>
		Public Property AttachmentGUID() As String
			Get
				Return Me.attachmentGUIDField
			End Get
			Set(value As String)
				Me.attachmentGUIDField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Struktur für ein Attachment mit Inhalt
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
	Partial Public Class AttachmentStruct

		''' <summary>
		''' Carries the attachment content in buf but no AttachmentGUID, while AttachmentItem
		''' carries the GUID but no content; code that needs both combines the two objects.
		''' </summary>
		Private responseField As ResponseStruct

		Private datumField As Date

		Private auftragsGUIDField As String

		Private attachmentTypField As AttachmentTyp

		Private attachmentStatusField As AttachmentStatusTyp

		''' <summary>
		''' Although the summary uses the X marker, the value is a Boolean and is written as true or
		''' false in the XML; False is also the default when unset.
		''' </summary>
		Private eMailField As Boolean

		Private bezeichnungField As String

		Private dateinameField As String

		''' <summary>
		''' Held as Integer and not computed from buf, so it may differ from buf.Length and cannot
		''' express sizes above about 2 GB.
		''' </summary>
		Private groesseField As Integer

		''' <summary>
		''' Sent as base64, so a 3-byte block becomes 4 characters; a 600-byte attachment grows to
		''' 800 characters in the message.
		''' </summary>
		Private bufField() As Byte

		''' <summary>
		''' Die Response der Funktion
		''' </summary>
		Public Property Response() As ResponseStruct
			Get
				Return Me.responseField
			End Get
			Set(value As ResponseStruct)
				Me.responseField = value
			End Set
		End Property

		''' <summary>
		''' Datum des Attachments
		''' </summary>
		Public Property Datum() As Date
			Get
				Return Me.datumField
			End Get
			Set(value As Date)
				Me.datumField = value
			End Set
		End Property

		''' <summary>
		''' Die AuftragsGUID
		''' </summary>
		Public Property AuftragsGUID() As String
			Get
				Return Me.auftragsGUIDField
			End Get
			Set(value As String)
				Me.auftragsGUIDField = value
			End Set
		End Property

		''' <summary>
		''' Der Attachment Typ
		''' </summary>
		Public Property AttachmentTyp() As AttachmentTyp
			Get
				Return Me.attachmentTypField
			End Get
			Set(value As AttachmentTyp)
				Me.attachmentTypField = value
			End Set
		End Property

		''' <summary>
		''' Der Attachment Status
		''' </summary>
		Public Property AttachmentStatus() As AttachmentStatusTyp
			Get
				Return Me.attachmentStatusField
			End Get
			Set(value As AttachmentStatusTyp)
				Me.attachmentStatusField = value
			End Set
		End Property

		''' <summary>
		''' X=Das Attachment ist eine Emailnachricht
		''' </summary>
		Public Property eMail() As Boolean
			Get
				Return Me.eMailField
			End Get
			Set(value As Boolean)
				Me.eMailField = value
			End Set
		End Property

		''' <summary>
		''' Bezeichnung and Dateiname are independent strings; neither is derived from the other or
		''' checked for path characters here.
		''' </summary>
		Public Property Bezeichnung() As String
			Get
				Return Me.bezeichnungField
			End Get
			Set(value As String)
				Me.bezeichnungField = value
			End Set
		End Property

		Public Property Dateiname() As String
			Get
				Return Me.dateinameField
			End Get
			Set(value As String)
				Me.dateinameField = value
			End Set
		End Property

		Public Property Groesse() As Integer
			Get
				Return Me.groesseField
			End Get
			Set(value As Integer)
				Me.groesseField = value
			End Set
		End Property

		''' <summary>
		''' Die Datei als Binärstrom
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> _
		Public Property buf() As Byte()
			Get
				Return Me.bufField
			End Get
			Set(value As Byte())
				Me.bufField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Attachment Info
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
	Partial Public Class AttachmentItem

		''' <summary>
		''' String key of the attachment; together with AuftragsGUID it ties the list entry to both
		''' the attachment and its order.
		''' </summary>
		Private attachmentGUIDField As String

		Private datumField As Date

		Private auftragsGUIDField As String

		Private attachmentTypField As AttachmentTyp

		Private attachmentStatusField As AttachmentStatusTyp

		''' <summary>
		''' Boolean written as true or false; an entry built without setting it reports False.
		''' </summary>
		Private eMailField As Boolean

		''' <summary>
		''' Per the summary, the name in the archive; it is stored verbatim and may differ from
		''' Bezeichnung.
		''' </summary>
		Private dateinameField As String

		Private bezeichnungField As String

		''' <summary>
		''' Describes the stored file only; AttachmentItem has no buf, so the size is the sole hint
		''' of how large the content fetched separately will be.
		''' </summary>
		Private groesseField As Integer

		''' <summary>
		''' Die AttachmentGUID
		''' </summary>
		Public Property AttachmentGUID() As String
			Get
				Return Me.attachmentGUIDField
			End Get
			Set(value As String)
				Me.attachmentGUIDField = value
			End Set
		End Property

		''' <summary>
		''' Datum des Attachments
		''' </summary>
		Public Property Datum() As Date
			Get
				Return Me.datumField
			End Get
			Set(value As Date)
				Me.datumField = value
			End Set
		End Property

		''' <summary>
		''' Die AuftragsGUID
		''' </summary>
		Public Property AuftragsGUID() As String
			Get
				Return Me.auftragsGUIDField
			End Get
			Set(value As String)
				Me.auftragsGUIDField = value
			End Set
		End Property

		''' <summary>
		''' Der Attachment Typ
		''' </summary>
		''' <remarks>V1.0.3.4</remarks>
		Public Property AttachmentTyp() As AttachmentTyp
			Get
				Return Me.attachmentTypField
			End Get
			Set(value As AttachmentTyp)
				Me.attachmentTypField = value
			End Set
		End Property

		''' <summary>
		''' Der Attachment Status
		''' </summary>
		''' <remarks>V1.0.3.4</remarks>
		Public Property AttachmentStatus() As AttachmentStatusTyp
			Get
				Return Me.attachmentStatusField
			End Get
			Set(value As AttachmentStatusTyp)
				Me.attachmentStatusField = value
			End Set
		End Property

		''' <summary>
		''' X=Das Attachment ist eine Emailnachricht
		''' </summary>
		''' <remarks>V1.0.3.4</remarks>
		Public Property eMail() As Boolean
			Get
				Return Me.eMailField
			End Get
			Set(value As Boolean)
				Me.eMailField = value
			End Set
		End Property

		''' <summary>
		''' Dateiname im Archiv 
		''' </summary>
		Public Property Dateiname() As String
			Get
				Return Me.dateinameField
			End Get
			Set(value As String)
				Me.dateinameField = value
			End Set
		End Property

		Public Property Bezeichnung() As String
			Get
				Return Me.bezeichnungField
			End Get
			Set(value As String)
				Me.bezeichnungField = value
			End Set
		End Property

		Public Property Groesse() As Integer
			Get
				Return Me.groesseField
			End Get
			Set(value As Integer)
				Me.groesseField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Liste der Anlagen eines Auftrags
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
	Partial Public Class AttachmentListeStruct

		''' <summary>
		''' Response and attachment list are independent; an error reply may still carry an array,
		''' or Nothing.
		''' </summary>
		Private responseField As ResponseStruct

		''' <summary>
		''' Can be Nothing for an order without attachments in the reply; Nothing entries are
		''' skipped on writing because array items are marked not nullable.
		''' </summary>
		Private itemField() As AttachmentItem

		''' <summary>
		''' Die Response der Funktion
		''' </summary>
		Public Property Response() As ResponseStruct
			Get
				Return Me.responseField
			End Get
			Set(value As ResponseStruct)
				Me.responseField = value
			End Set
		End Property

		''' <summary>
		''' Eine Anlage
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> _
		Public Property Item() As AttachmentItem()
			Get
				Return Me.itemField
			End Get
			Set(value As AttachmentItem())
				Me.itemField = value
			End Set
		End Property
	End Class
#End Region

#Region "------ Positionen"
	''' <summary>
	''' Positionsstruktur
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.vendor.example/EvrovanPad/")> Partial Public Class PositionsTyp
		''' <summary>
		''' Positionsnummer im Beleg
		''' </summary>
		Private laufendeNrField As String

		''' <summary>
		''' Referenznummer aus Hausinterner Belegerstellung
		''' </summary>
		Private referenzNrField As String

		''' <summary>
		''' Menge
		''' </summary>
		Private mengeField As Decimal

		''' <summary>
		''' Artikelinformationen
		''' </summary>
		Private artikelField As ArtikelTyp

		''' <summary>
		''' XmlSerializer builds instances through a public parameterless constructor when reading;
		''' this one only calls the base constructor and sets no defaults, so every field starts at
		''' its type default.
		''' </summary>
		Public Sub New()
			MyBase.New()
		End Sub

		''' <summary>
		''' Mapped to the XML integer type while held as a String, which keeps long digit sequences
		''' exact instead of limiting them to a fixed-size number type.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
		Public Property laufendeNr() As String
			Get
				Return Me.laufendeNrField
			End Get
			Set(ByVal value As String)
				Me.laufendeNrField = value
			End Set
		End Property

		''' <summary>
		''' Same mapping as laufendeNr: declared as an XML integer but stored as text.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
		Public Property ReferenzNr() As String
			Get
				Return Me.referenzNrField
			End Get
			Set(ByVal value As String)
				Me.referenzNrField = value
			End Set
		End Property

		''' <summary>
		''' Decimal keeps fractional quantities exact, e.g. 2.5 stays 2.5 and 0.1 + 0.2 gives
		''' exactly 0.3; an unset quantity reads 0.
		''' </summary>
		Public Property Menge() As Decimal
			Get
				Return Me.mengeField
			End Get
			Set(ByVal value As Decimal)
				Me.mengeField = value
			End Set
		End Property

		''' <summary>
		''' Reference to the article data; it is Nothing until set, so code reading
		''' Artikel.ArtikelNr must check for Nothing first.
		''' </summary>
		Public Property Artikel() As ArtikelTyp
			Get
				Return Me.artikelField
			End Get
			Set(ByVal value As ArtikelTyp)
				Me.artikelField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Liste der Positionen
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
	Partial Public Class PositionenStruct
		''' <summary>
		''' Die Response der Funktion
		''' </summary>
		Private responseField As ResponseStruct

		''' <summary>
		''' Das Positionsarray
		''' </summary>
		Private positionField() As PositionsTyp

		''' <summary>
		''' Status of the call that produced the positions; read it before relying on Position.
		''' </summary>
		Public Property Response() As ResponseStruct
			Get
				Return Me.responseField
			End Get
			Set(ByVal value As ResponseStruct)
				Me.responseField = value
			End Set
		End Property

		''' <summary>
		''' Unlike the Item lists in this file, this array has no array-item attribute, so its
		''' elements use the serializer's default naming; the array itself can be Nothing when no
		''' positions arrive.
		''' </summary>
		Public Property Position() As PositionsTyp()
			Get
				Return Me.positionField
			End Get
			Set(ByVal value As PositionsTyp())
				Me.positionField = value
			End Set
		End Property
	End Class
#End Region

#Region "----- Bestellinfo"
	''' <summary>
	''' Die Struktur eines Artikels
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.vendor.example/EvrovanPad/")> _
Partial Public Class ArtikelTyp

		''' <summary>
		''' Die Hauptwarengruppenklasse
		''' </summary>
		Private hKZField As String

		''' <summary>
		''' Die Artikelnummer
		''' </summary>
		Private artikelNrField As String

		''' <summary>
		''' Die Evrovan-Artikel-Id
		''' </summary>
		Private artikelIDField As String

		''' <summary>
		''' Die Bestellnummer (oder die Verlagsnummer)
		''' </summary>
		Private bestellNrField As String

		''' <summary>
		''' Kurztext 1
		''' </summary>
		Private kurzText1Field As String

		''' <summary>
		''' Kurztext 2
		''' </summary>
		Private kurzText2Field As String

		''' <summary>
		''' Kurztext 3
		''' </summary>
		Private kurzText3Field As String

		''' <summary>
		''' Langtext
		''' </summary>
		Private langtextField As String

		''' <summary>
		''' Verkaufpreis
		''' </summary>
		Private verkaufspreisField As Decimal

		''' <summary>
		''' XmlSerializer treats a Boolean named after a member plus Specified as that member's
		''' presence flag: when False, Verkaufspreis is not written, and when reading it is set True
		''' only if the element was present. XmlIgnore keeps the flag itself out of the XML.
		''' Example: Verkaufspreis = 0 with the flag False means no price element, whereas with the
		''' flag True an element with 0 is sent.
		''' </summary>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public Property VerkaufspreisSpecified() As Boolean
			Get
				Return Me.verkaufspreisFieldSpecified
			End Get
			Set(value As Boolean)
				Me.verkaufspreisFieldSpecified = value
			End Set
		End Property
		''' <summary>
		''' Backing flag of VerkaufspreisSpecified; it defaults to False, so a new article sends no
		''' price until the flag is set.
		''' </summary>
		Private verkaufspreisFieldSpecified As Boolean

		''' <summary>
		''' MWSt
		''' </summary>
		Private mwStField As Decimal


		''' <summary>
		''' Presence flag for MwSt under the same Specified convention: False omits the VAT element
		''' when writing, and after reading True means the element was present.
		''' </summary>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public Property MwStSpecified() As Boolean
			Get
				Return Me.mwStFieldSpecified
			End Get
			Set(value As Boolean)
				Me.mwStFieldSpecified = value
			End Set
		End Property
		''' <summary>
		''' Backing flag of MwStSpecified; False by default, so a VAT value set alone is not
		''' transmitted.
		''' </summary>
		Private mwStFieldSpecified As Boolean

		''' <summary>
		''' Mengeneinheit
		''' </summary>
		Private mengenEinheitField As String

		''' <summary>
		''' Art
		''' </summary>
		Private artikelArtField As ArtikelArtTyp

		''' <summary>
		''' Presence flag for ArtikelArt under the Specified convention, letting a value-typed
		''' member be left out of the XML entirely.
		''' </summary>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public Property ArtikelArtSpecified() As Boolean
			Get
				Return Me.artikelArtFieldSpecified
			End Get
			Set(value As Boolean)
				Me.artikelArtFieldSpecified = value
			End Set
		End Property
		''' <summary>
		''' Backing flag of ArtikelArtSpecified; defaults to False, so ArtikelArt is omitted unless
		''' a caller sets the flag.
		''' </summary>
		Private artikelArtFieldSpecified As Boolean

		''' <summary>
		''' HKZ through MengenEinheit are plain strings with no Specified flag, so the serializer
		''' handles them by Nothing versus a value.
		''' </summary>
		Public Property HKZ() As String
			Get
				Return Me.hKZField
			End Get
			Set(ByVal value As String)
				Me.hKZField = value
			End Set
		End Property

		Public Property ArtikelNr() As String
			Get
				Return Me.artikelNrField
			End Get
			Set(ByVal value As String)
				Me.artikelNrField = value
			End Set
		End Property

		''' <summary>
		''' Stored separately from ArtikelNr and BestellNr; none of the three is derived from
		''' another.
		''' </summary>
		Public Property ArtikelID() As String
			Get
				Return Me.artikelIDField
			End Get
			Set(ByVal value As String)
				Me.artikelIDField = value
			End Set
		End Property

		Public Property BestellNr() As String
			Get
				Return Me.bestellNrField
			End Get
			Set(ByVal value As String)
				Me.bestellNrField = value
			End Set
		End Property

		Public Property KurzText1() As String
			Get
				Return Me.kurzText1Field
			End Get
			Set(ByVal value As String)
				Me.kurzText1Field = value
			End Set
		End Property

		Public Property KurzText2() As String
			Get
				Return Me.kurzText2Field
			End Get
			Set(ByVal value As String)
				Me.kurzText2Field = value
			End Set
		End Property

		Public Property KurzText3() As String
			Get
				Return Me.kurzText3Field
			End Get
			Set(ByVal value As String)
				Me.kurzText3Field = value
			End Set
		End Property

		Public Property Langtext() As String
			Get
				Return Me.langtextField
			End Get
			Set(ByVal value As String)
				Me.langtextField = value
			End Set
		End Property

		''' <summary>
		''' The setter does not touch VerkaufspreisSpecified, so assigning a price without also
		''' setting that flag to True leaves the price out of the serialized article.
		''' </summary>
		Public Property Verkaufspreis() As Decimal
			Get
				Return Me.verkaufspreisField
			End Get
			Set(ByVal value As Decimal)
				Me.verkaufspreisField = value
			End Set
		End Property

		''' <summary>
		''' Like Verkaufspreis, the value is only written when MwStSpecified is True; the setter
		''' never sets that flag.
		''' </summary>
		Public Property MwSt() As Decimal
			Get
				Return Me.mwStField
			End Get
			Set(ByVal value As Decimal)
				Me.mwStField = value
			End Set
		End Property

		Public Property MengenEinheit() As String
			Get
				Return Me.mengenEinheitField
			End Get
			Set(ByVal value As String)
				Me.mengenEinheitField = value
			End Set
		End Property

		''' <summary>
		''' Only written when ArtikelArtSpecified is True; an unset value still holds its type's
		''' default and that default is sent if the flag is turned on.
		''' </summary>
		Public Property ArtikelArt() As ArtikelArtTyp
			Get
				Return Me.artikelArtField
			End Get
			Set(ByVal value As ArtikelArtTyp)
				Me.artikelArtField = value
			End Set
		End Property
	End Class
#End Region


	''' <summary>
	''' Die einfache Response für alle Funktionen global
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
	Partial Public Class ResponseStruct
		''' <summary>
		''' Integer default is 0, and the SendeAuftragResponseStruct summary treats Code 0 as
		''' success, so a ResponseStruct built without setting Code reads as a successful result.
		''' </summary>
		Private codeField As Integer
		''' <summary>
		''' Der Status des letzten Nachrichtentransfers
		''' </summary>
		Private meldungField As String
		''' <summary>
		''' Shared status code embedded in nearly every result container here; callers check it
		''' before using the payload next to it.
		''' </summary>
		Public Property Code() As Integer
			Get
				Return Me.codeField
			End Get
			Set(ByVal value As Integer)
				Me.codeField = value
			End Set
		End Property
		''' <summary>
		''' Free text stored as given; it may be Nothing when the sender set only a code.
		''' </summary>
		Public Property Meldung() As String
			Get
				Return Me.meldungField
			End Get
			Set(ByVal value As String)
				Me.meldungField = value
			End Set
		End Property
	End Class

#Region "-------- Response"
	''' <summary>
	''' Struktur Antwort auf Warteanfrage
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
	Partial Public Class WaitResponseStruct

		''' <summary>
		''' Status of the wait request; when it reports an error, Wartezeit and MaxAnz may be unset
		''' and read 0.
		''' </summary>
		Private responseField As ResponseStruct

		''' <summary>
		''' Seconds to wait before the next request; an unset value reads 0, which a polling loop
		''' would treat as no wait at all.
		''' </summary>
		Private wartezeitField As Integer

		''' <summary>
		''' Integer default is 0, so an unset value reads the same as no messages waiting.
		''' </summary>
		Private maxAnzField As Integer

		''' <summary>
		''' Die Response der Funktion
		''' </summary>
		Public Property Response() As ResponseStruct
			Get
				Return Me.responseField
			End Get
			Set(value As ResponseStruct)
				Me.responseField = value
			End Set
		End Property

		''' <summary>
		''' Wartezeit (Empfehlung) in Sekunden, die vor der nächsten Anfrage gewartet werden sollte
		''' </summary>
		Public Property Wartezeit() As Integer
			Get
				Return Me.wartezeitField
			End Get
			Set(value As Integer)
				Me.wartezeitField = value
			End Set
		End Property

		''' <summary>
		''' Maximalanzahl von Nachrichten, die zur Zeit auf die Abholung warten
		''' </summary>
		Public Property MaxAnz() As Integer
			Get
				Return Me.maxAnzField
			End Get
			Set(value As Integer)
				Me.maxAnzField = value
			End Set
		End Property
	End Class
#End Region

End Namespace
