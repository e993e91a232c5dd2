' Defines the XML-serializable message types for a SOAP service, along with the argument classes
' that its asynchronous calls complete with. Requests are built from plain property bags: a
' LoginStruct with a Version, a Zertifikat and a KdGruppe/KdNr pair; search items that pair a
' SuchTyp with a SuchString; and record types such as ArtikelStruct, AngebotsStruct and
' GesuchsStruct. Every reply type holds a ResponseStruct with Code and Meldung, and most also hold
' an array of nested item records. Each CompletedEventArgs class keeps the untyped results array
' passed to its Friend constructor and exposes element 0 through a typed Result property, which
' throws first if the call failed or was cancelled. None of the classes validate their values, and
' every setter stores exactly what it is given.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SOAP
    
    ''' <summary>
    ''' Record of a Version number, a Zertifikat string and a KdGruppe/KdNr pair. XmlSerializer
    ''' writes each public read/write property as a child element named exactly like the property,
    ''' within the XML type and namespace set by XmlType. Serializable also allows runtime binary
    ''' serialization of the private fields. DebuggerStepThrough makes the debugger step over these
    ''' trivial accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dorderel.de/WebService/")>  _
    Public Class LoginStruct
        
        ''' <summary>
        ''' Integer fields default to 0, and no matching Specified flag exists, so the serializer
        ''' always writes them. An unset Version therefore goes out as 0 instead of being omitted.
        ''' </summary>
        Private versionField As Integer
        
        ''' <summary>
        ''' A Zertifikat of Nothing is left out of the XML entirely, while an empty string is
        ''' written as an empty element, so the receiver can tell the two cases apart.
        ''' </summary>
        Private zertifikatField As String
        
        Private kdGruppeField As Integer
        
        ''' <summary>
        ''' This element is named KdNr here but KdNummer in GesuchsStruct, AnbieterStruct,
        ''' ArtikelStruct and AngebotsStruct. The XML element names differ to match, so renaming
        ''' either side to unify them changes the message format.
        ''' </summary>
        Private kdNrField As Integer
        
        ''' <summary>
        ''' The accessors only store and return the backing field and do no range checks, so a
        ''' negative value is serialized exactly as given.
        ''' </summary>
        Public Property Version() As Integer
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
        
        Public Property Zertifikat() As String
            Get
                Return Me.zertifikatField
            End Get
            Set
                Me.zertifikatField = value
            End Set
        End Property
        
        Public Property KdGruppe() As Integer
            Get
                Return Me.kdGruppeField
            End Get
            Set
                Me.kdGruppeField = value
            End Set
        End Property
        
        Public Property KdNr() As Integer
            Get
                Return Me.kdNrField
            End Get
            Set
                Me.kdNrField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One result of a Gesuch search, pairing a GesuchsStruct with an AnbieterStruct. Either
    ''' reference can be Nothing after deserialization if its element was missing, so check Gesuch
    ''' and Anbieter before dereferencing them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dorderel.de/WebService/")>  _
    Public Class GesuchsSuchResponseItemStruct
        Inherits Object
        
        Private gesuchField As GesuchsStruct
        
        Private anbieterField As AnbieterStruct
        
        ''' <summary>
        ''' The setter stores the reference rather than a copy, so later changes to that
        ''' GesuchsStruct instance show through this property and are serialized with it.
        ''' </summary>
        Public Property Gesuch() As GesuchsStruct
            Get
                Return Me.gesuchField
            End Get
            Set
                Me.gesuchField = value
            End Set
        End Property
        
        Public Property Anbieter() As AnbieterStruct
            Get
                Return Me.anbieterField
            End Get
            Set
                Me.anbieterField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Gesuch record holding identifiers (GesuchssGUID as text, plus KdGruppe and KdNummer), then
    ''' descriptive strings, then the AnzeigeDauer, Menge, MaxPreis and Beschreibung values.
    ''' XmlSerializer emits elements in the order the properties are declared here, so reordering
    ''' them changes the element order in the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dorderel.de/WebService/")>  _
    Public Class GesuchsStruct
        Inherits Object
        
        ''' <summary>
        ''' The GUID is carried as a plain string. Nothing here parses or checks its format, so any
        ''' text, including an empty string, is accepted and sent.
        ''' </summary>
        Private gesuchssGUIDField As String
        
        Private kdGruppeField As Integer
        
        Private kdNummerField As Integer
        
        ''' <summary>
        ''' ISBN is kept as text, so hyphens and a trailing X character pass through unchanged. No
        ''' checksum is computed or verified.
        ''' </summary>
        Private iSBNField As String
        
        Private titelField As String
        
        Private autorField As String
        
        Private verlagField As String
        
        ''' <summary>
        ''' AnzeigeDauer is a Date and is always serialized. If it is never set it holds
        ''' Date.MinValue, which is still written as an xs:dateTime value rather than omitted.
        ''' </summary>
        Private anzeigeDauerField As Date
        
        ''' <summary>
        ''' Menge is Decimal rather than Integer, so fractional amounts pass through. The serializer
        ''' formats decimals with invariant culture, so 2.5D becomes the text 2.5 whatever the
        ''' machine's culture is.
        ''' </summary>
        Private mengeField As Decimal
        
        ''' <summary>
        ''' MaxPreis defaults to 0 when unset and is then sent as 0. No separate flag exists to mark
        ''' it as absent.
        ''' </summary>
        Private maxPreisField As Decimal
        
        Private beschreibungField As String
        
        ''' <summary>
        ''' The XML element name follows this property's spelling exactly, double s included, and
        ''' XML name matching is case-sensitive.
        ''' </summary>
        Public Property GesuchssGUID() As String
            Get
                Return Me.gesuchssGUIDField
            End Get
            Set
                Me.gesuchssGUIDField = value
            End Set
        End Property
        
        Public Property KdGruppe() As Integer
            Get
                Return Me.kdGruppeField
            End Get
            Set
                Me.kdGruppeField = value
            End Set
        End Property
        
        Public Property KdNummer() As Integer
            Get
                Return Me.kdNummerField
            End Get
            Set
                Me.kdNummerField = value
            End Set
        End Property
        
        Public Property ISBN() As String
            Get
                Return Me.iSBNField
            End Get
            Set
                Me.iSBNField = value
            End Set
        End Property
        
        Public Property Titel() As String
            Get
                Return Me.titelField
            End Get
            Set
                Me.titelField = value
            End Set
        End Property
        
        Public Property Autor() As String
            Get
                Return Me.autorField
            End Get
            Set
                Me.autorField = value
            End Set
        End Property
        
        Public Property Verlag() As String
            Get
                Return Me.verlagField
            End Get
            Set
                Me.verlagField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When a Date is serialized, its Kind changes the text: a Local value carries the
        ''' machine's UTC offset, a Utc value ends in Z, and an Unspecified value has no offset.
        ''' </summary>
        Public Property AnzeigeDauer() As Date
            Get
                Return Me.anzeigeDauerField
            End Get
            Set
                Me.anzeigeDauerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal values keep their scale when serialized, so 3.00D is written as 3.00 rather than
        ''' 3.
        ''' </summary>
        Public Property Menge() As Decimal
            Get
                Return Me.mengeField
            End Get
            Set
                Me.mengeField = value
            End Set
        End Property
        
        Public Property MaxPreis() As Decimal
            Get
                Return Me.maxPreisField
            End Get
            Set
                Me.maxPreisField = value
            End Set
        End Property
        
        Public Property Beschreibung() As String
            Get
                Return Me.beschreibungField
            End Get
            Set
                Me.beschreibungField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Anbieter record holding an AnbieterGUID and a KdGruppe/KdNummer pair, followed by string
    ''' properties from Name1 through eMail. Both search-result item types include it, so changing
    ''' it alters the results of both Gesuch and Angebot searches.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dorderel.de/WebService/")>  _
    Public Class AnbieterStruct
        Inherits Object
        
        Private anbieterGUIDField As String
        
        Private kdGruppeField As Integer
        
        Private kdNummerField As Integer
        
        ''' <summary>
        ''' Name1, Name2 and Name3 are independent strings. Any that is Nothing is left out of the
        ''' XML, and nothing combines them.
        ''' </summary>
        Private name1Field As String
        
        Private name2Field As String
        
        Private name3Field As String
        
        Private strasseField As String
        
        ''' <summary>
        ''' PLZ is a String, so a value such as 0123 keeps its leading zero, which an Integer would
        ''' lose.
        ''' </summary>
        Private pLZField As String
        
        Private ortField As String
        
        Private landField As String
        
        Private telefonField As String
        
        Private eMailField As String
        
        Public Property AnbieterGUID() As String
            Get
                Return Me.anbieterGUIDField
            End Get
            Set
                Me.anbieterGUIDField = value
            End Set
        End Property
        
        Public Property KdGruppe() As Integer
            Get
                Return Me.kdGruppeField
            End Get
            Set
                Me.kdGruppeField = value
            End Set
        End Property
        
        Public Property KdNummer() As Integer
            Get
                Return Me.kdNummerField
            End Get
            Set
                Me.kdNummerField = value
            End Set
        End Property
        
        Public Property Name1() As String
            Get
                Return Me.name1Field
            End Get
            Set
                Me.name1Field = value
            End Set
        End Property
        
        Public Property Name2() As String
            Get
                Return Me.name2Field
            End Get
            Set
                Me.name2Field = value
            End Set
        End Property
        
        Public Property Name3() As String
            Get
                Return Me.name3Field
            End Get
            Set
                Me.name3Field = value
            End Set
        End Property
        
        Public Property Strasse() As String
            Get
                Return Me.strasseField
            End Get
            Set
                Me.strasseField = value
            End Set
        End Property
        
        Public Property PLZ() As String
            Get
                Return Me.pLZField
            End Get
            Set
                Me.pLZField = value
            End Set
        End Property
        
        Public Property Ort() As String
            Get
                Return Me.ortField
            End Get
            Set
                Me.ortField = value
            End Set
        End Property
        
        Public Property Land() As String
            Get
                Return Me.landField
            End Get
            Set
                Me.landField = value
            End Set
        End Property
        
        Public Property Telefon() As String
            Get
                Return Me.telefonField
            End Get
            Set
                Me.telefonField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The lowercase first letter carries into the element name eMail. Visual Basic treats
        ''' names case-insensitively but XML does not, so changing only the casing here still
        ''' changes the message.
        ''' </summary>
        Public Property eMail() As String
            Get
                Return Me.eMailField
            End Get
            Set
                Me.eMailField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply to a Gesuch search, holding a Response status and an Item array of results. Nothing
    ''' here ties the two together, so Item can be Nothing or empty whatever Code says; check both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dorderel.de/WebService/")>  _
    Public Class GesuchsSuchResponseStruct
        Inherits Object
        
        Private responseField As ResponseStruct
        
        ''' <summary>
        ''' Item is a fixed array rather than a list. After deserialization its length equals the
        ''' number of item elements received, so adding an entry means building a new array.
        ''' </summary>
        Private itemField() As GesuchsSuchResponseItemStruct
        
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArrayItem makes Item a wrapper element with one child per entry, each named after its
        ''' element type. Because IsNullable is False, Nothing entries are skipped instead of
        ''' written as nil, so the receiver can see fewer entries than the array length. If the
        ''' wrapper is missing on input, Item stays Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Item() As GesuchsSuchResponseItemStruct()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Status record present in every reply type in this namespace. It is either a Response member
    ''' or, for AddAnbieter, LoescheAngebot, LoescheGesuch, Kaufe and Verkaufe, the entire result.
    ''' The class gives no meaning to particular Code values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dorderel.de/WebService/")>  _
    Public Class ResponseStruct
        Inherits Object
        
        ''' <summary>
        ''' Code defaults to 0, so a reply with no Code element reads the same as one that sent 0.
        ''' </summary>
        Private codeField As Integer
        
        ''' <summary>
        ''' Meldung is Nothing when its element is missing, so string operations on it need a null
        ''' check.
        ''' </summary>
        Private meldungField As String
        
        Public Property Code() As Integer
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        Public Property Meldung() As String
            Get
                Return Me.meldungField
            End Get
            Set
                Me.meldungField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Criterion for Gesuch searches, pairing a SuchTyp value with a SuchString. No trimming, case
    ''' folding or length check happens here, so the string is sent exactly as set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dorderel.de/WebService/")>  _
    Public Class GesuchsSuchItemStruct
        Inherits Object
        
        Private suchTypField As GesuchsSuchEnum
        
        Private suchStringField As String
        
        ''' <summary>
        ''' SuchTyp is declared as GesuchsSuchEnum, so it cannot accept an AngebotsSuchEnum value
        ''' without an explicit conversion.
        ''' </summary>
        Public Property SuchTyp() As GesuchsSuchEnum
            Get
                Return Me.suchTypField
            End Get
            Set
                Me.suchTypField = value
            End Set
        End Property
        
        Public Property SuchString() As String
            Get
                Return Me.suchStringField
            End Get
            Set
                Me.suchStringField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One result of an Angebot search, bundling three separate records: an ArtikelStruct, an
    ''' AngebotsStruct and an AnbieterStruct. Each is its own reference, and any of them can be
    ''' Nothing after deserialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dorderel.de/WebService/")>  _
    Public Class AngebotsSuchResponseItemStruct
        Inherits Object
        
        Private artikelField As ArtikelStruct
        
        Private angebotField As AngebotsStruct
        
        Private anbieterField As AnbieterStruct
        
        Public Property Artikel() As ArtikelStruct
            Get
                Return Me.artikelField
            End Get
            Set
                Me.artikelField = value
            End Set
        End Property
        
        Public Property Angebot() As AngebotsStruct
            Get
                Return Me.angebotField
            End Get
            Set
                Me.angebotField = value
            End Set
        End Property
        
        Public Property Anbieter() As AnbieterStruct
            Get
                Return Me.anbieterField
            End Get
            Set
                Me.anbieterField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Artikel record holding two text identifiers (ArtikelGUID and ArtikelNummer), a
    ''' KdGruppe/KdNummer pair, descriptive strings, a Decimal Preis, a MwStArt value and an
    ''' optional nested BildStruct. It is used both in search results and inside AddAngebotsStruct,
    ''' so changes here affect both shapes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dorderel.de/WebService/")>  _
    Public Class ArtikelStruct
        Inherits Object
        
        Private artikelGUIDField As String
        
        Private artikelNummerField As String
        
        Private kdGruppeField As Integer
        
        Private kdNummerField As Integer
        
        ''' <summary>
        ''' A Boolean defaults to False and is always written, so an unset viaAngebot reaches the
        ''' other side as an explicit False. The lowercase first letter also sets the element name.
        ''' </summary>
        Private viaAngebotField As Boolean
        
        Private iSBNField As String
        
        Private titelField As String
        
        Private verlagField As String
        
        Private ausgabeField As String
        
        Private autorField As String
        
        ''' <summary>
        ''' Erscheinungsjahr is text rather than a number, so nothing parses it and non-numeric
        ''' values pass through unchanged.
        ''' </summary>
        Private erscheinungsjahrField As String
        
        ''' <summary>
        ''' Preis is written in invariant form: 19.9D becomes 19.9 and 1000D becomes 1000, never
        ''' with a thousands separator or a comma as the decimal mark.
        ''' </summary>
        Private preisField As Decimal
        
        Private mwStArtField As TypMWSTArt
        
        Private zusatztextField As String
        
        Private einbandField As String
        
        ''' <summary>
        ''' Bild is a reference and can be Nothing. In that case the whole Bild element is omitted,
        ''' so readers must check it before reaching BildTyp, buf or URL.
        ''' </summary>
        Private bildField As BildStruct
        
        Public Property ArtikelGUID() As String
            Get
                Return Me.artikelGUIDField
            End Get
            Set
                Me.artikelGUIDField = value
            End Set
        End Property
        
        Public Property ArtikelNummer() As String
            Get
                Return Me.artikelNummerField
            End Get
            Set
                Me.artikelNummerField = value
            End Set
        End Property
        
        Public Property KdGruppe() As Integer
            Get
                Return Me.kdGruppeField
            End Get
            Set
                Me.kdGruppeField = value
            End Set
        End Property
        
        Public Property KdNummer() As Integer
            Get
                Return Me.kdNummerField
            End Get
            Set
                Me.kdNummerField = value
            End Set
        End Property
        
        Public Property viaAngebot() As Boolean
            Get
                Return Me.viaAngebotField
            End Get
            Set
                Me.viaAngebotField = value
            End Set
        End Property
        
        Public Property ISBN() As String
            Get
                Return Me.iSBNField
            End Get
            Set
                Me.iSBNField = value
            End Set
        End Property
        
        Public Property Titel() As String
            Get
                Return Me.titelField
            End Get
            Set
                Me.titelField = value
            End Set
        End Property
        
        Public Property Verlag() As String
            Get
                Return Me.verlagField
            End Get
            Set
                Me.verlagField = value
            End Set
        End Property
        
        Public Property Ausgabe() As String
            Get
                Return Me.ausgabeField
            End Get
            Set
                Me.ausgabeField = value
            End Set
        End Property
        
        Public Property Autor() As String
            Get
                Return Me.autorField
            End Get
            Set
                Me.autorField = value
            End Set
        End Property
        
        Public Property Erscheinungsjahr() As String
            Get
                Return Me.erscheinungsjahrField
            End Get
            Set
                Me.erscheinungsjahrField = value
            End Set
        End Property
        
        Public Property Preis() As Decimal
            Get
                Return Me.preisField
            End Get
            Set
                Me.preisField = value
            End Set
        End Property
        
        Public Property MwStArt() As TypMWSTArt
            Get
                Return Me.mwStArtField
            End Get
            Set
                Me.mwStArtField = value
            End Set
        End Property
        
        Public Property Zusatztext() As String
            Get
                Return Me.zusatztextField
            End Get
            Set
                Me.zusatztextField = value
            End Set
        End Property
        
        Public Property Einband() As String
            Get
                Return Me.einbandField
            End Get
            Set
                Me.einbandField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The setter stores the BildStruct reference, so one instance shared by two ArtikelStruct
        ''' objects is serialized separately under each of them.
        ''' </summary>
        Public Property Bild() As BildStruct
            Get
                Return Me.bildField
            End Get
            Set
                Me.bildField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds a BildTyp value, an inline byte buffer and a URL string side by side. The class does
    ''' not require either buf or URL, and both may be set at once.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dorderel.de/WebService/")>  _
    Public Class BildStruct
        Inherits Object
        
        Private bildTypField As BildTyp
        
        ''' <summary>
        ''' bufField keeps the array reference passed to the setter, so changing that array
        ''' afterwards changes what is serialized.
        ''' </summary>
        Private bufField() As Byte
        
        Private uRLField As String
        
        Public Property BildTyp() As BildTyp
            Get
                Return Me.bildTypField
            End Get
            Set
                Me.bildTypField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType base64Binary writes the bytes as Base64 text. Every 3 bytes become 4
        ''' characters, so a 3000-byte buffer becomes 4000 characters of XML, and a length not
        ''' divisible by 3 is padded with = signs. A Nothing buffer omits the element, while a
        ''' zero-length array writes an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property buf() As Byte()
            Get
                Return Me.bufField
            End Get
            Set
                Me.bufField = value
            End Set
        End Property
        
        Public Property URL() As String
            Get
                Return Me.uRLField
            End Get
            Set
                Me.uRLField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Angebot record holding an AngebotsGUID, a KdGruppe/KdNummer pair, a Menge, three Decimal
    ''' amounts, and the strings Besonderheiten and Lieferzeit. Every Decimal member is always
    ''' serialized and is 0 when unset.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dorderel.de/WebService/")>  _
    Public Class AngebotsStruct
        Inherits Object
        
        Private angebotsGUIDField As String
        
        Private kdGruppeField As Integer
        
        Private kdNummerField As Integer
        
        Private mengeField As Decimal
        
        Private preisField As Decimal
        
        ''' <summary>
        ''' Versandkosten and VersandkostenAusland are independent values. Nothing here derives one
        ''' from the other or adds either to Preis.
        ''' </summary>
        Private versandkostenField As Decimal
        
        Private versandkostenAuslandField As Decimal
        
        Private besonderheitenField As String
        
        ''' <summary>
        ''' Lieferzeit is a String rather than a number or a Date, so any text is accepted and none
        ''' is interpreted.
        ''' </summary>
        Private lieferzeitField As String
        
        Public Property AngebotsGUID() As String
            Get
                Return Me.angebotsGUIDField
            End Get
            Set
                Me.angebotsGUIDField = value
            End Set
        End Property
        
        Public Property KdGruppe() As Integer
            Get
                Return Me.kdGruppeField
            End Get
            Set
                Me.kdGruppeField = value
            End Set
        End Property
        
        Public Property KdNummer() As Integer
            Get
                Return Me.kdNummerField
            End Get
            Set
                Me.kdNummerField = value
            End Set
        End Property
        
        Public Property Menge() As Decimal
            Get
                Return Me.mengeField
            End Get
            Set
                Me.mengeField = value
            End Set
        End Property
        
        Public Property Preis() As Decimal
            Get
                Return Me.preisField
            End Get
            Set
                Me.preisField = value
            End Set
        End Property
        
        Public Property Versandkosten() As Decimal
            Get
                Return Me.versandkostenField
            End Get
            Set
                Me.versandkostenField = value
            End Set
        End Property
        
        Public Property VersandkostenAusland() As Decimal
            Get
                Return Me.versandkostenAuslandField
            End Get
            Set
                Me.versandkostenAuslandField = value
            End Set
        End Property
        
        Public Property Besonderheiten() As String
            Get
                Return Me.besonderheitenField
            End Get
            Set
                Me.besonderheitenField = value
            End Set
        End Property
        
        Public Property Lieferzeit() As String
            Get
                Return Me.lieferzeitField
            End Get
            Set
                Me.lieferzeitField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply to an Angebot search, holding a Response status and an Item array of
    ''' AngebotsSuchResponseItemStruct. Its layout matches GesuchsSuchResponseStruct.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dorderel.de/WebService/")>  _
    Public Class AngebotsSuchResponseStruct
        Inherits Object
        
        Private responseField As ResponseStruct
        
        Private itemField() As AngebotsSuchResponseItemStruct
        
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same wrapper-and-child array layout as the Gesuch search reply. Child elements
        ''' are named after AngebotsSuchResponseItemStruct, and Nothing entries are not written.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Item() As AngebotsSuchResponseItemStruct()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Criterion for Angebot searches, pairing an AngebotsSuchEnum value with a SuchString. It
    ''' differs from GesuchsSuchItemStruct only in the type of SuchTyp, so the two classes cannot be
    ''' swapped.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dorderel.de/WebService/")>  _
    Public Class AngebotsSuchItemStruct
        Inherits Object
        
        Private suchTypField As AngebotsSuchEnum
        
        Private suchStringField As String
        
        Public Property SuchTyp() As AngebotsSuchEnum
            Get
                Return Me.suchTypField
            End Get
            Set
                Me.suchTypField = value
            End Set
        End Property
        
        Public Property SuchString() As String
            Get
                Return Me.suchStringField
            End Get
            Set
                Me.suchStringField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Item type holding only a GesuchssGUID string, the same identifier as
    ''' GesuchsStruct.GesuchssGUID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dorderel.de/WebService/")>  _
    Public Class AddGesucheResponseItemStruct
        Inherits Object
        
        Private gesuchssGUIDField As String
        
        Public Property GesuchssGUID() As String
            Get
                Return Me.gesuchssGUIDField
            End Get
            Set
                Me.gesuchssGUIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Type returned by AddGesuchCompletedEventArgs.Result, holding a status plus an array of
    ''' GesuchssGUID items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dorderel.de/WebService/")>  _
    Public Class AddGesucheResponseStruct
        Inherits Object
        
        Private responseField As ResponseStruct
        
        Private itemField() As AddGesucheResponseItemStruct
        
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property name is lowercase item, so the wrapper element is item, while the search
        ''' replies use Item. XML matching is case-sensitive, so these are different elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property item() As AddGesucheResponseItemStruct()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Item type holding only an AngebotsGUID string, the same identifier as
    ''' AngebotsStruct.AngebotsGUID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dorderel.de/WebService/")>  _
    Public Class AddAngebotResponseItemStruct
        Inherits Object
        
        Private angebotsGUIDField As String
        
        Public Property AngebotsGUID() As String
            Get
                Return Me.angebotsGUIDField
            End Get
            Set
                Me.angebotsGUIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Type returned by AddAngebotCompletedEventArgs.Result, holding a status plus an array of
    ''' AngebotsGUID items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dorderel.de/WebService/")>  _
    Public Class AddAngebotResponseStruct
        Inherits Object
        
        Private responseField As ResponseStruct
        
        Private itemField() As AddAngebotResponseItemStruct
        
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Again a lowercase item: the wrapper element takes that name, and Nothing entries are
        ''' skipped when writing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property item() As AddAngebotResponseItemStruct()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pairs an ArtikelStruct with an AngebotsStruct in one object. Unlike
    ''' AngebotsSuchResponseItemStruct, it has no Anbieter member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dorderel.de/WebService/")>  _
    Public Class AddAngebotsStruct
        Inherits Object
        
        Private artikelField As ArtikelStruct
        
        Private angebotField As AngebotsStruct
        
        Public Property Artikel() As ArtikelStruct
            Get
                Return Me.artikelField
            End Get
            Set
                Me.artikelField = value
            End Set
        End Property
        
        Public Property Angebot() As AngebotsStruct
            Get
                Return Me.angebotField
            End Get
            Set
                Me.angebotField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Item type holding only an ArtikelGUID string, the same identifier as
    ''' ArtikelStruct.ArtikelGUID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dorderel.de/WebService/")>  _
    Public Class AddArtikelResponseItemStruct
        Inherits Object
        
        Private artikelGUIDField As String
        
        Public Property ArtikelGUID() As String
            Get
                Return Me.artikelGUIDField
            End Get
            Set
                Me.artikelGUIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Type returned by AddArtikelCompletedEventArgs.Result, holding a status plus an array of
    ''' ArtikelGUID items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dorderel.de/WebService/")>  _
    Public Class AddArtikelResponseStruct
        Inherits Object
        
        Private responseField As ResponseStruct
        
        Private itemField() As AddArtikelResponseItemStruct
        
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A lowercase item, as in the other Add reply types, so it serializes under a different
        ''' element name than the search replies' Item.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property item() As AddArtikelResponseItemStruct()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the asynchronous AddArtikel call. It inherits Error, Cancelled and
    ''' UserState from AsyncCompletedEventArgs and adds only a typed view of the first result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddArtikelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Untyped return values of the call. Only index 0 is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor is Friend, so only code in the same assembly can create these objects.
        ''' The array reference is stored as given, with no copy and no length check.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor records exception, cancelled and userState. These back Error,
            ' Cancelled and UserState and control RaiseExceptionIfNecessary.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AddArtikelResponseStruct
            Get
                ' This throws before any indexing. If Error is set it raises a
                ' TargetInvocationException wrapping that error, and if Cancelled is True it
                ' raises an InvalidOperationException, so test Error and Cancelled before reading
                ' Result.
                Me.RaiseExceptionIfNecessary
                ' CType returns Nothing when results(0) is Nothing and throws InvalidCastException
                ' for any other type. A Nothing or empty results array fails here with
                ' NullReferenceException or IndexOutOfRangeException.
                Return CType(Me.results(0),AddArtikelResponseStruct)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for AddAngebot. It follows the same pattern as AddArtikelCompletedEventArgs,
    ''' with Result typed as AddAngebotResponseStruct.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddAngebotCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is kept by reference, so if its creator changes element 0 after
            ' construction, Result returns the new value.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AddAngebotResponseStruct
            Get
                ' Reading Result after a failed or cancelled call throws instead of returning
                ' Nothing.
                Me.RaiseExceptionIfNecessary
                ' Only the first element of results is used, and any extra elements are ignored.
                Return CType(Me.results(0),AddAngebotResponseStruct)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data whose Result is an AddGesucheResponseStruct. The class name says Gesuch
    ''' while the reply type says Gesuche, so searching for one spelling will not find the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddGesuchCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AddGesucheResponseStruct
            Get
                ' The same guard as the other Result getters: a stored exception or cancellation
                ' is raised here.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AddGesucheResponseStruct)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Here Result is a bare ResponseStruct, so the call reports only Code and Meldung with no item
    ''' array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddAnbieterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ResponseStruct
            Get
                Me.RaiseExceptionIfNecessary
                ' A results(0) of Nothing gives Nothing, so check Result before reading Code or
                ' Meldung.
                Return CType(Me.results(0),ResponseStruct)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result is the full AngebotsSuchResponseStruct. Reach the items through Result.Item after
    ''' checking Result.Response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AngebotsSucheCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AngebotsSuchResponseStruct
            Get
                Me.RaiseExceptionIfNecessary
                ' If results(0) is Nothing, Result is Nothing, so check Result itself before
                ' reading Item.
                Return CType(Me.results(0),AngebotsSuchResponseStruct)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for a Gesuch search. It mirrors AngebotsSucheCompletedEventArgs, with Result
    ''' typed as GesuchsSuchResponseStruct.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GesuchsSucheCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GesuchsSuchResponseStruct
            Get
                Me.RaiseExceptionIfNecessary
                ' The Item array inside the returned reply can be Nothing or empty, independent of
                ' whether this cast succeeds.
                Return CType(Me.results(0),GesuchsSuchResponseStruct)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for LoescheAngebot, whose Result is a bare ResponseStruct with no item
    ''' array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LoescheAngebotCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ResponseStruct
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ResponseStruct)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for LoescheGesuch. Its shape matches LoescheAngebotCompletedEventArgs, and
    ''' only the class name differs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LoescheGesuchCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ResponseStruct
            Get
                ' Reading Result after a cancelled call raises InvalidOperationException here,
                ' before results is touched.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ResponseStruct)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for Kaufe, whose Result is a bare ResponseStruct.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class KaufeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' UserState returns whatever object was passed as userState, which lets a handler tell
            ' apart several calls running at once.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ResponseStruct
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ResponseStruct)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for Verkaufe. Like Kaufe, LoescheAngebot, LoescheGesuch and AddAnbieter, its
    ''' Result is only a ResponseStruct.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class VerkaufeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ResponseStruct
            Get
                Me.RaiseExceptionIfNecessary
                ' Two handlers reading Result on the same instance get the same ResponseStruct
                ' reference, so changes one makes are seen by the other.
                Return CType(Me.results(0),ResponseStruct)
            End Get
        End Property
    End Class
End Namespace
