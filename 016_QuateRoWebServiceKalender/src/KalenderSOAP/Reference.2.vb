' Defines the XML-serializable data types exchanged with a calendar SOAP service, and the
' event-argument types that return the results of asynchronous calls. The data classes are plain
' property bags. XmlSerializer writes each public read/write property as a child element named
' exactly after the property, in the namespace set by XmlTypeAttribute, so property names and
' their casing form the wire contract. Most response types pair a ResponseStruct status, made of
' Code and Meldung, with a payload such as a count, a timestamp, or an array of appointments or
' calendars. Each CompletedEventArgs class keeps the raw results array from a finished call. Its
' Result property first rethrows any recorded error or cancellation, then returns the first
' element cast to the expected type.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace KalenderSOAP
    
    ''' <summary>
    ''' Holds five values that are sent together: a numeric version, a certificate string, a
    ''' customer number, and refresh-token and session strings. GeneratedCodeAttribute marks the
    ''' class as tool output. DebuggerStepThroughAttribute makes the debugger step over these
    ''' accessors instead of stopping in them. DesignerCategoryAttribute("code") makes the IDE open
    ''' the class in the code view rather than a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1086.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calendar-vendor.example/KalenderAPI/")>  _
    Public Class LoginStruct
        Inherits Object
        
        ''' <summary>
        ''' Double defaults to 0, and XmlSerializer always writes value-type properties. An unset
        ''' Version therefore still goes out as an element with value 0 rather than being left out.
        ''' </summary>
        Private versionField As Double
        
        ''' <summary>
        ''' A string field left as Nothing is omitted from the serialized XML, so a missing
        ''' Zertifikat is absent on the wire rather than sent as an empty element.
        ''' </summary>
        Private zertifikatField As String
        
        ''' <summary>
        ''' This element name keeps the underscore, unlike EvrovanKdNr in the two customer result
        ''' types. They are separate wire names and must stay spelled as they are. An unset value is
        ''' sent as 0.
        ''' </summary>
        Private evrovan_KdNrField As Integer
        
        ''' <summary>
        ''' Follows the same rule as Zertifikat: if it stays Nothing, the element is simply not
        ''' written.
        ''' </summary>
        Private refreshTokenField As String
        
        ''' <summary>
        ''' Has the same property name and type as SessionID in GetAuthUrlResponseStruct, so a value
        ''' read from that response can be assigned here directly.
        ''' </summary>
        Private sessionIDField As String
        
        '''<remarks/>
        Public Property Version() As Double
            Get
                Return Me.versionField
            End Get
            Set
                ' Setters here and in every class below store the value as given, with no
                ' validation, trimming or range check; any such check has to happen before
                ' assignment.
                Me.versionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Zertifikat() As String
            Get
                Return Me.zertifikatField
            End Get
            Set
                Me.zertifikatField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Evrovan_KdNr() As Integer
            Get
                Return Me.evrovan_KdNrField
            End Get
            Set
                ' No XmlElementAttribute overrides the element name, so renaming this property
                ' would change the XML element and break the match with the service.
                Me.evrovan_KdNrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RefreshToken() As String
            Get
                Return Me.refreshTokenField
            End Get
            Set
                Me.refreshTokenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SessionID() As String
            Get
                Return Me.sessionIDField
            End Get
            Set
                Me.sessionIDField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1086.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calendar-vendor.example/KalenderAPI/")>  _
    Public Class KalenderUserUpdateResponseStruct
        Inherits Object
        
        ''' <summary>
        ''' This type and KalenderUserAnlegenResponseStruct name the property response in lowercase,
        ''' while the other response types use Response. XML element names are case-sensitive, so a
        ''' casing that does not match the incoming XML leaves this field Nothing after
        ''' deserialization.
        ''' </summary>
        Private responseField As ResponseStruct
        
        ''' <summary>
        ''' An Integer that defaults to 0, so after deserialization a real 0 cannot be told apart
        ''' from a missing element.
        ''' </summary>
        Private evrovanKdNrField As Integer
        
        ''' <summary>
        ''' Defaults to False, so a response that lacks this element reads as though the customer
        ''' exists.
        ''' </summary>
        Private customerDoesNotExistField As Boolean
        
        '''<remarks/>
        Public Property response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EvrovanKdNr() As Integer
            Get
                ' Getters return the stored field directly, with no lazy creation; an unset
                ' reference property reads as Nothing.
                Return Me.evrovanKdNrField
            End Get
            Set
                Me.evrovanKdNrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CustomerDoesNotExist() As Boolean
            Get
                Return Me.customerDoesNotExistField
            End Get
            Set
                Me.customerDoesNotExistField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1086.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calendar-vendor.example/KalenderAPI/")>  _
    Public Class ResponseStruct
        Inherits Object
        
        ''' <summary>
        ''' Code is a bare Integer status. Nothing in these types attaches meaning to particular
        ''' values, so callers must interpret it themselves. A missing element reads as 0.
        ''' </summary>
        Private codeField As Integer
        
        ''' <summary>
        ''' The text that accompanies Code; it is Nothing when the response carries no such element.
        ''' </summary>
        Private meldungField As String
        
        '''<remarks/>
        Public Property Code() As Integer
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Meldung() As String
            Get
                Return Me.meldungField
            End Get
            Set
                Me.meldungField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1086.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calendar-vendor.example/KalenderAPI/")>  _
    Public Class KalenderUserAnlegenResponseStruct
        Inherits Object
        
        ''' <summary>
        ''' Matches KalenderUserUpdateResponseStruct field for field, including the lowercase
        ''' response property. The only difference is that its flag is CustomerAlreadyExists instead
        ''' of CustomerDoesNotExist.
        ''' </summary>
        Private responseField As ResponseStruct
        
        Private evrovanKdNrField As Integer
        
        ''' <summary>
        ''' Defaults to False when the element is absent, which reads the same as "customer was
        ''' newly created".
        ''' </summary>
        Private customerAlreadyExistsField As Boolean
        
        '''<remarks/>
        Public Property response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EvrovanKdNr() As Integer
            Get
                Return Me.evrovanKdNrField
            End Get
            Set
                Me.evrovanKdNrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CustomerAlreadyExists() As Boolean
            Get
                Return Me.customerAlreadyExistsField
            End Get
            Set
                Me.customerAlreadyExistsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1086.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calendar-vendor.example/KalenderAPI/")>  _
    Public Class GetAnzahlKalenderResponseStruct
        Inherits Object
        
        ''' <summary>
        ''' Uses Response with a capital R, unlike the two customer response types; each spelling
        ''' has to stay as it is.
        ''' </summary>
        Private responseField As ResponseStruct
        
        ''' <summary>
        ''' A count of type Integer. It reads 0 both when the service reports zero and when the
        ''' element is missing, so check Response as well before trusting it.
        ''' </summary>
        Private anzField As Integer
        
        '''<remarks/>
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Anz() As Integer
            Get
                Return Me.anzField
            End Get
            Set
                Me.anzField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1086.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calendar-vendor.example/KalenderAPI/")>  _
    Public Class TerminLöschStruct
        Inherits Object
        
        ''' <summary>
        ''' Identifies one appointment by the pair KalenderID and EventID. XmlTypeAttribute sets no
        ''' TypeName, so the class name, including the letter ö, becomes the XML type name and must
        ''' stay as written.
        ''' </summary>
        Private kalenderIDField As String
        
        ''' <summary>
        ''' A string that is omitted from the XML when Nothing, which would leave the pair
        ''' incomplete on the wire.
        ''' </summary>
        Private eventIDField As String
        
        '''<remarks/>
        Public Property KalenderID() As String
            Get
                Return Me.kalenderIDField
            End Get
            Set
                Me.kalenderIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EventID() As String
            Get
                Return Me.eventIDField
            End Get
            Set
                Me.eventIDField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1086.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calendar-vendor.example/KalenderAPI/")>  _
    Public Class TermineLesenResponseStruct
        Inherits Object
        
        ''' <summary>
        ''' Response reports the call status and Item carries the appointments. Either one may be
        ''' Nothing when its element is missing from the incoming XML.
        ''' </summary>
        Private responseField As ResponseStruct
        
        ''' <summary>
        ''' An array of TerminStruct. XmlSerializer reads and writes it as an Item wrapper element
        ''' with one child per entry, and each child is named TerminStruct because
        ''' XmlArrayItemAttribute gives no element name.
        ''' </summary>
        Private itemField() As TerminStruct
        
        '''<remarks/>
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Item() As TerminStruct()
            Get
                ' Because of IsNullable:=false on the item attribute, Nothing entries are skipped
                ' during serialization instead of being written as nil elements. For example, an
                ' array of three with one Nothing entry produces two child elements.
                Return Me.itemField
            End Get
            Set
                ' Stores the array reference itself, so later changes to that array's elements are
                ' visible through Item.
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1086.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calendar-vendor.example/KalenderAPI/")>  _
    Public Class TerminStruct
        Inherits Object
        
        ''' <summary>
        ''' One appointment with all of its data. XmlSerializer writes each DateTime here as an
        ''' xs:dateTime string in round-trip form. A Local value gets an offset, a Utc value gets a
        ''' Z suffix, and an Unspecified value gets neither.
        ''' </summary>
        Private kalenderIDField As String
        
        ''' <summary>
        ''' An unset DateTime is DateTime.MinValue. Value types are always serialized, so it is sent
        ''' as the year-1 date rather than omitted.
        ''' </summary>
        Private startField As DateTime
        
        ''' <summary>
        ''' Nothing in this type compares Ende with Start. An Ende earlier than Start serializes
        ''' unchanged.
        ''' </summary>
        Private endeField As DateTime
        
        ''' <summary>
        ''' The lowercase name ganzTaegig is the element name. No code here ties it to Start or
        ''' Ende, which keep their time parts even when the flag is True.
        ''' </summary>
        Private ganzTaegigField As Boolean
        
        Private beschreibungField As String
        
        Private ortField As String
        
        Private nameField As String
        
        Private telefonNrField As String
        
        ''' <summary>
        ''' Key, EventID and Updated also appear in TerminReturnStruct with the same names and
        ''' types. A returned entry's values can therefore be copied back into a TerminStruct
        ''' property by property.
        ''' </summary>
        Private keyField As String
        
        Private eventIDField As String
        
        ''' <summary>
        ''' Follows the same DateTime rules as Start: it defaults to MinValue, and its Kind decides
        ''' the suffix written.
        ''' </summary>
        Private updatedField As DateTime
        
        ''' <summary>
        ''' The lowercase name geloescht is the element name. As a Boolean, it reads False both for
        ''' an explicit False and for a missing element.
        ''' </summary>
        Private geloeschtField As Boolean
        
        Private erinnerungField As Boolean
        
        ''' <summary>
        ''' MinutenVorher is always sent, even when Erinnerung is False, because both are value
        ''' types. No check links the two fields or limits the range, so a negative number
        ''' serializes as it is.
        ''' </summary>
        Private minutenVorherField As Integer
        
        '''<remarks/>
        Public Property KalenderID() As String
            Get
                Return Me.kalenderIDField
            End Get
            Set
                Me.kalenderIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Start() As DateTime
            Get
                Return Me.startField
            End Get
            Set
                Me.startField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Ende() As DateTime
            Get
                Return Me.endeField
            End Get
            Set
                Me.endeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ganzTaegig() As Boolean
            Get
                Return Me.ganzTaegigField
            End Get
            Set
                Me.ganzTaegigField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Beschreibung() As String
            Get
                Return Me.beschreibungField
            End Get
            Set
                Me.beschreibungField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Ort() As String
            Get
                Return Me.ortField
            End Get
            Set
                Me.ortField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TelefonNr() As String
            Get
                Return Me.telefonNrField
            End Get
            Set
                Me.telefonNrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EventID() As String
            Get
                Return Me.eventIDField
            End Get
            Set
                Me.eventIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Updated() As DateTime
            Get
                Return Me.updatedField
            End Get
            Set
                Me.updatedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property geloescht() As Boolean
            Get
                Return Me.geloeschtField
            End Get
            Set
                Me.geloeschtField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Erinnerung() As Boolean
            Get
                Return Me.erinnerungField
            End Get
            Set
                Me.erinnerungField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MinutenVorher() As Integer
            Get
                Return Me.minutenVorherField
            End Get
            Set
                Me.minutenVorherField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1086.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calendar-vendor.example/KalenderAPI/")>  _
    Public Class TerminReturnStruct
        Inherits Object
        
        ''' <summary>
        ''' The per-entry result inside StapelEintragenResponseStruct. It carries only the
        ''' identifying Key and EventID and the Updated timestamp, not the appointment content.
        ''' </summary>
        Private keyField As String
        
        Private eventIDField As String
        
        ''' <summary>
        ''' Follows the same DateTime rules as TerminStruct.Updated; it reads MinValue when the
        ''' element is absent.
        ''' </summary>
        Private updatedField As DateTime
        
        '''<remarks/>
        Public Property Key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EventID() As String
            Get
                Return Me.eventIDField
            End Get
            Set
                Me.eventIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Updated() As DateTime
            Get
                Return Me.updatedField
            End Get
            Set
                Me.updatedField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1086.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calendar-vendor.example/KalenderAPI/")>  _
    Public Class StapelEintragenResponseStruct
        Inherits Object
        
        ''' <summary>
        ''' One status for the whole batch. Per-entry results come back in Item, and each entry can
        ''' be matched to the TerminStruct that was sent through the Key field that both types
        ''' share.
        ''' </summary>
        Private responseField As ResponseStruct
        
        ''' <summary>
        ''' Serialized like TermineLesenResponseStruct.Item: an Item wrapper, children named
        ''' TerminReturnStruct, and Nothing entries skipped.
        ''' </summary>
        Private itemField() As TerminReturnStruct
        
        '''<remarks/>
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Item() As TerminReturnStruct()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1086.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calendar-vendor.example/KalenderAPI/")>  _
    Public Class KalenderStruct
        Inherits Object
        
        ''' <summary>
        ''' Describes one calendar by three strings. Each one is omitted from the XML when Nothing
        ''' and reads Nothing when absent.
        ''' </summary>
        Private kalenderIDField As String
        
        Private nameField As String
        
        Private beschreibungField As String
        
        '''<remarks/>
        Public Property KalenderID() As String
            Get
                Return Me.kalenderIDField
            End Get
            Set
                Me.kalenderIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Beschreibung() As String
            Get
                Return Me.beschreibungField
            End Get
            Set
                Me.beschreibungField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1086.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calendar-vendor.example/KalenderAPI/")>  _
    Public Class KalenderListeResponseStruct
        Inherits Object
        
        ''' <summary>
        ''' The status for the list call. It may be Nothing when the element is missing, so check it
        ''' before reading Code.
        ''' </summary>
        Private responseField As ResponseStruct
        
        ''' <summary>
        ''' An array of KalenderStruct, written as an Item wrapper with children named
        ''' KalenderStruct. If the wrapper is absent, the property stays Nothing rather than
        ''' becoming an empty array.
        ''' </summary>
        Private itemField() As KalenderStruct
        
        '''<remarks/>
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Item() As KalenderStruct()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1086.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calendar-vendor.example/KalenderAPI/")>  _
    Public Class GetServerDateTimeResponseStruct
        Inherits Object
        
        ''' <summary>
        ''' The status for the time request. ServerDateTime below is only meaningful when this
        ''' reports success.
        ''' </summary>
        Private responseField As ResponseStruct
        
        ''' <summary>
        ''' On reading, the text decides Kind: a trailing Z gives Utc, an offset is converted to
        ''' local time with Kind Local, and no suffix gives Unspecified. Check Kind before comparing
        ''' it with a local clock.
        ''' </summary>
        Private serverDateTimeField As DateTime
        
        '''<remarks/>
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServerDateTime() As DateTime
            Get
                Return Me.serverDateTimeField
            End Get
            Set
                Me.serverDateTimeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1086.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calendar-vendor.example/KalenderAPI/")>  _
    Public Class GetAuthUrlResponseStruct
        Inherits Object
        
        ''' <summary>
        ''' Status of the request that produced SessionID and URL.
        ''' </summary>
        Private responseField As ResponseStruct
        
        Private sessionIDField As String
        
        ''' <summary>
        ''' The backing field is named uRLField, but only the property name URL is used as the XML
        ''' element name. The string is not parsed here, so a malformed value fails only when a
        ''' caller uses it.
        ''' </summary>
        Private uRLField As String
        
        '''<remarks/>
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SessionID() As String
            Get
                Return Me.sessionIDField
            End Get
            Set
                Me.sessionIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property URL() As String
            Get
                Return Me.uRLField
            End Get
            Set
                Me.uRLField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1086.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAuthUrlCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array passed in by the constructor. Result reads only index 0, so any further
        ''' elements are ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in this assembly can create it. The caller passes the
        ''' results array along with the error, cancellation flag and user state that
        ''' AsyncCompletedEventArgs keeps.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor stores Error, Cancelled and UserState, which
            ' RaiseExceptionIfNecessary inspects later.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetAuthUrlResponseStruct
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' Error is set, and otherwise throws an InvalidOperationException when Cancelled
                ' is True. This runs before the cast, so a failed or cancelled call surfaces as an
                ' exception rather than as a value.
                Me.RaiseExceptionIfNecessary
                ' CType returns Nothing when element 0 is Nothing, and throws InvalidCastException
                ' if element 0 holds a different type.
                Return CType(Me.results(0),GetAuthUrlResponseStruct)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1086.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetServerDateTimeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Follows the same pattern as GetAuthUrlCompletedEventArgs: the whole results array is
        ''' kept, and only its first element becomes Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetServerDateTimeResponseStruct
            Get
                Me.RaiseExceptionIfNecessary
                ' Each read of Result repeats the check and the cast, but it returns the same
                ' object every time because results(0) is never replaced.
                Return CType(Me.results(0),GetServerDateTimeResponseStruct)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1086.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class KalenderListeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw results of the calendar-list call; only index 0 is used.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As KalenderListeResponseStruct
            Get
                ' Must run before the cast. Without it, reading Result after a failed call would
                ' return Nothing or the cast would fail, instead of raising the recorded error.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),KalenderListeResponseStruct)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1086.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class StapelEintragenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw results of the batch call; only index 0 is used.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StapelEintragenResponseStruct
            Get
                Me.RaiseExceptionIfNecessary
                ' Yields the batch status together with its per-entry TerminReturnStruct array in
                ' a single object.
                Return CType(Me.results(0),StapelEintragenResponseStruct)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1086.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TermineLesenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw results of the appointment read; only index 0 is used.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As TermineLesenResponseStruct
            Get
                Me.RaiseExceptionIfNecessary
                ' The returned object's Item array may be Nothing even when the call succeeded, so
                ' callers need a separate check for it.
                Return CType(Me.results(0),TermineLesenResponseStruct)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1086.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class StapelLoeschenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Unlike the other completed-event types, Result here is a bare ResponseStruct with no
        ''' payload or per-entry list. Only Code and Meldung report the outcome of the whole batch.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ResponseStruct
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing element 0 gives a Nothing Result, so check the result itself before
                ' reading Code.
                Return CType(Me.results(0),ResponseStruct)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1086.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAnzahlKalenderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw results of the count call; only index 0 is used.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetAnzahlKalenderResponseStruct
            Get
                Me.RaiseExceptionIfNecessary
                ' Callers get Anz through this object's property and should read Response first,
                ' because Anz defaults to 0.
                Return CType(Me.results(0),GetAnzahlKalenderResponseStruct)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1086.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AnlegenKalenderKundeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw results of the customer-creation call; only index 0 is used.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As KalenderUserAnlegenResponseStruct
            Get
                Me.RaiseExceptionIfNecessary
                ' The returned object exposes its status through the lowercase response property,
                ' not Response.
                Return CType(Me.results(0),KalenderUserAnlegenResponseStruct)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1086.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateKalenderKundeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw results of the customer-update call; only index 0 is used.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As KalenderUserUpdateResponseStruct
            Get
                Me.RaiseExceptionIfNecessary
                ' Like the creation result, this exposes lowercase response and a Boolean flag
                ' that reads False when its element was missing.
                Return CType(Me.results(0),KalenderUserUpdateResponseStruct)
            End Get
        End Property
    End Class
    
End Namespace
