' Describes the XML messages for a SOAP web service and a WCF client that sends them.
' QueryParamType and SuggestParamType are property-based data classes: XmlSerializer writes their
' properties in a fixed element order, and each setter raises PropertyChanged. WSCallRequest
' gathers session data and optional sub-requests, such as a search or a suggestion, under one
' wrapper element. WSCallResponse carries the matching results plus an error element.
' KNVWebServicePortTypeClient sends these through the channel that ClientBase supplies, either as
' whole messages via WSCall or, for CheckVersion, by packing a plain string into
' CheckVersionRequest and unpacking the reply string.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System.ServiceModel

Namespace KNVWebserviceV2
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Partial Public Class QueryParamType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Search parameters sent as the Suchen member of WSCallRequest. Each property stores its
        ''' value in a private backing field and then raises PropertyChanged. The array fields start
        ''' as Nothing, and XmlSerializer writes no element for a Nothing array.
        ''' </summary>
        Private datenbankField() As String
        
        ''' <summary>
        ''' Holds the Suche entries. Each array entry is serialized as its own Suche element.
        ''' </summary>
        Private sucheField() As QueryPartType
        
        ''' <summary>
        ''' Single nested object rather than an array, so at most one KNVSuche element is written.
        ''' </summary>
        Private kNVSucheField As KNVSucheType
        
        Private suchStringField As String
        
        Private suchFilterField() As String
        
        Private einschraenkungField() As String
        
        Private sortierungField() As SortierungType
        
        Private clusterParameterField() As String
        
        Private clusterDatenLiefernField As String
        
        Private ergebnisNameField As String
        
        Private sonstigeWerteField() As ZusatzParamType
        
        ''' <summary>
        ''' Because XmlElementAttribute sits on an array, each entry becomes a sibling Datenbank
        ''' element with no enclosing wrapper; two entries give two adjacent Datenbank elements.
        ''' Order 0 puts them first. XmlSerializer requires that once any member carries Order,
        ''' every serialized member does, so a new property here needs an Order that fits the
        ''' sequence 0 to 10.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Datenbank", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Datenbank() As String()
            Get
                Return Me.datenbankField
            End Get
            Set
                Me.datenbankField = value
                ' The event fires after the field is assigned, so handlers read the new value. It
                ' fires on every set, even when the value is unchanged.
                Me.RaisePropertyChanged("Datenbank")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 places the Suche elements after the Datenbank elements. Unqualified form writes
        ''' them without the type's namespace prefix.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Suche", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Suche() As QueryPartType()
            Get
                Return Me.sucheField
            End Get
            Set
                Me.sucheField = value
                Me.RaisePropertyChanged("Suche")
            End Set
        End Property
        
        ''' <summary>
        ''' No element name is given, so the element takes the property name KNVSuche.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property KNVSuche() As KNVSucheType
            Get
                Return Me.kNVSucheField
            End Get
            Set
                Me.kNVSucheField = value
                Me.RaisePropertyChanged("KNVSuche")
            End Set
        End Property
        
        ''' <summary>
        ''' Free-text search string, written as a single SuchString element at position 3.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property SuchString() As String
            Get
                Return Me.suchStringField
            End Get
            Set
                Me.suchStringField = value
                Me.RaisePropertyChanged("SuchString")
            End Set
        End Property
        
        ''' <summary>
        ''' Repeated SuchFilter elements, one per array entry, at position 4.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("SuchFilter", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property SuchFilter() As String()
            Get
                Return Me.suchFilterField
            End Get
            Set
                Me.suchFilterField = value
                Me.RaisePropertyChanged("SuchFilter")
            End Set
        End Property
        
        ''' <summary>
        ''' Repeated Einschraenkung elements at position 5, following the same unwrapped-array rule
        ''' as Datenbank.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Einschraenkung", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property Einschraenkung() As String()
            Get
                Return Me.einschraenkungField
            End Get
            Set
                Me.einschraenkungField = value
                Me.RaisePropertyChanged("Einschraenkung")
            End Set
        End Property
        
        ''' <summary>
        ''' Each SortierungType entry is written as its own Sortierung element at position 6.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Sortierung", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property Sortierung() As SortierungType()
            Get
                Return Me.sortierungField
            End Get
            Set
                Me.sortierungField = value
                Me.RaisePropertyChanged("Sortierung")
            End Set
        End Property
        
        ''' <summary>
        ''' Repeated ClusterParameter strings at position 7.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ClusterParameter", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property ClusterParameter() As String()
            Get
                Return Me.clusterParameterField
            End Get
            Set
                Me.clusterParameterField = value
                Me.RaisePropertyChanged("ClusterParameter")
            End Set
        End Property
        
        ''' <summary>
        ''' Plain string written as one element. A Nothing value writes no element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property ClusterDatenLiefern() As String
            Get
                Return Me.clusterDatenLiefernField
            End Get
            Set
                Me.clusterDatenLiefernField = value
                Me.RaisePropertyChanged("ClusterDatenLiefern")
            End Set
        End Property
        
        ''' <summary>
        ''' Single ErgebnisName element at position 9.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property ErgebnisName() As String
            Get
                Return Me.ergebnisNameField
            End Get
            Set
                Me.ergebnisNameField = value
                Me.RaisePropertyChanged("ErgebnisName")
            End Set
        End Property
        
        ''' <summary>
        ''' Extra ZusatzParamType entries go last, at Order 10, as repeated SonstigeWerte elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("SonstigeWerte", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)>  _
        Public Property SonstigeWerte() As ZusatzParamType()
            Get
                Return Me.sonstigeWerteField
            End Get
            Set
                Me.sonstigeWerteField = value
                Me.RaisePropertyChanged("SonstigeWerte")
            End Set
        End Property
        
        ''' <summary>
        ''' VB generates a hidden PropertyChangedEvent delegate field for this event, and
        ''' RaisePropertyChanged reads that field directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared notification path for every setter. propertyName must match the property name
        ''' exactly for bound consumers to react.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copies the delegate into a local first. A handler removed between the Nothing check
            ' and the call then cannot cause a null invocation.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' When no one has subscribed, the set completes silently.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Partial Public Class SuggestParamType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Parameters for a search suggestion request, sent as Suchvorschlag in WSCallRequest. It
        ''' notifies changes the same way as QueryParamType.
        ''' </summary>
        Private teilsuchwertField As String
        
        ''' <summary>
        ''' ULong is a value type and cannot be Nothing, so the paired Specified flag decides
        ''' whether the element is written at all.
        ''' </summary>
        Private anzahlWortVorschlaegeField As ULong
        
        ''' <summary>
        ''' XmlSerializer pairs a property named XSpecified with property X by convention. While
        ''' this flag is False, AnzahlWortVorschlaege is left out of the XML even when it holds a
        ''' value such as 5. When reading, the flag is set to True if the element was present.
        ''' </summary>
        Private anzahlWortVorschlaegeFieldSpecified As Boolean
        
        Private anzahlTitelVorschlaegeField As ULong
        
        Private anzahlTitelVorschlaegeFieldSpecified As Boolean
        
        Private sonstigeWerteField() As ZusatzParamType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Teilsuchwert() As String
            Get
                Return Me.teilsuchwertField
            End Get
            Set
                Me.teilsuchwertField = value
                Me.RaisePropertyChanged("Teilsuchwert")
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this property does not set AnzahlWortVorschlaegeSpecified. Callers must set
        ''' both, or the count is not sent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property AnzahlWortVorschlaege() As ULong
            Get
                Return Me.anzahlWortVorschlaegeField
            End Get
            Set
                Me.anzahlWortVorschlaegeField = value
                Me.RaisePropertyChanged("AnzahlWortVorschlaege")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML; it only steers whether the paired count
        ''' is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AnzahlWortVorschlaegeSpecified() As Boolean
            Get
                Return Me.anzahlWortVorschlaegeFieldSpecified
            End Get
            Set
                Me.anzahlWortVorschlaegeFieldSpecified = value
                Me.RaisePropertyChanged("AnzahlWortVorschlaegeSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern as the word count. For example, a value of 10 reaches the service only if
        ''' AnzahlTitelVorschlaegeSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property AnzahlTitelVorschlaege() As ULong
            Get
                Return Me.anzahlTitelVorschlaegeField
            End Get
            Set
                Me.anzahlTitelVorschlaegeField = value
                Me.RaisePropertyChanged("AnzahlTitelVorschlaege")
            End Set
        End Property
        
        ''' <summary>
        ''' Controls output of AnzahlTitelVorschlaege and is itself never serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AnzahlTitelVorschlaegeSpecified() As Boolean
            Get
                Return Me.anzahlTitelVorschlaegeFieldSpecified
            End Get
            Set
                Me.anzahlTitelVorschlaegeFieldSpecified = value
                Me.RaisePropertyChanged("AnzahlTitelVorschlaegeSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 3 places the repeated SonstigeWerte elements after both counts.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("SonstigeWerte", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property SonstigeWerte() As ZusatzParamType()
            Get
                Return Me.sonstigeWerteField
            End Get
            Set
                Me.sonstigeWerteField = value
                Me.RaisePropertyChanged("SonstigeWerte")
            End Set
        End Property
        
        ''' <summary>
        ''' Backed by a hidden PropertyChangedEvent field, as in QueryParamType.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Uses the same local-copy pattern, so a concurrent unsubscribe cannot trigger a null
        ''' call.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=true, WrapperName:="wscallParam", WrapperNamespace:="http://ws.pcbis.de/")>  _
    Partial Public Class WSCallRequest
        
        ''' <summary>
        ''' IsWrapped True on this message contract makes all body members children of one
        ''' wscallParam element. Order fixes their sequence. These are public fields, so assigning
        ''' them raises no notification.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public SessionID As String
        
        ''' <summary>
        ''' Login data sent alongside or instead of SessionID. The shown code has no rule requiring
        ''' either one.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public LoginInfo As LoginInfoType
        
        ''' <summary>
        ''' Each sub-request member is an independent optional part of the same wscallParam body;
        ''' the service reads whichever are filled in.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Suchvorschlag As SuggestParamType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Suchen As QueryParamType
        
        ''' <summary>
        ''' Unlike the unwrapped arrays, XmlArray plus XmlArrayItem gives one Formatauswahl element
        ''' with a Feld child per string. For example, two strings give one Formatauswahl containing
        ''' two Feld elements. IsNullable False means no xsi:nil marker is written for Nothing
        ''' entries.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=4),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("Feld", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Formatauswahl() As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Lesen As ReadParamType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Register As RegisterParamType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public GetFilterList As GetFilterListParamType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public GetMultimediaInfo As GetMultimediaInfoParamType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=9),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public OLA As OLAParamType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=10),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public EBookBestellung As EBOParamType
        
        ''' <summary>
        ''' XmlElement on this array writes each entry as a Zusatzangabe element directly under
        ''' wscallParam, with no enclosing element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=11),  _
         System.Xml.Serialization.XmlElementAttribute("Zusatzangabe", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Zusatzangabe() As ZusatzParamType
        
        ''' <summary>
        ''' Plain string at the last position, Order 12, of the request body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=12),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Logout As String
        
        ''' <summary>
        ''' Leaves every member Nothing, so the caller fills in only the parts a given call needs.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns each argument to the field of the same name. Arrays are stored as references, so
        ''' later changes to the caller's arrays show up in this request.
        ''' </summary>
        Public Sub New(ByVal SessionID As String, ByVal LoginInfo As LoginInfoType, ByVal Suchvorschlag As SuggestParamType, ByVal Suchen As QueryParamType, ByVal Formatauswahl() As String, ByVal Lesen As ReadParamType, ByVal Register As RegisterParamType, ByVal GetFilterList As GetFilterListParamType, ByVal GetMultimediaInfo As GetMultimediaInfoParamType, ByVal OLA As OLAParamType, ByVal EBookBestellung As EBOParamType, ByVal Zusatzangabe() As ZusatzParamType, ByVal Logout As String)
            MyBase.New
            Me.SessionID = SessionID
            Me.LoginInfo = LoginInfo
            Me.Suchvorschlag = Suchvorschlag
            Me.Suchen = Suchen
            Me.Formatauswahl = Formatauswahl
            Me.Lesen = Lesen
            Me.Register = Register
            Me.GetFilterList = GetFilterList
            Me.GetMultimediaInfo = GetMultimediaInfo
            Me.OLA = OLA
            Me.EBookBestellung = EBookBestellung
            Me.Zusatzangabe = Zusatzangabe
            Me.Logout = Logout
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=true, WrapperName:="wscallResponse", WrapperNamespace:="http://ws.pcbis.de/")>  _
    Partial Public Class WSCallResponse
        
        ''' <summary>
        ''' Response body members are children of the single wscallResponse wrapper, in Order 0 to
        ''' 14. Members the service does not send stay Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public SessionID As String
        
        ''' <summary>
        ''' Service version reported as text in the response.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public WSVersion As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public AdditionalInfo As String
        
        ''' <summary>
        ''' Each result member mirrors a request sub-part, such as Suchvorschlag for a suggestion or
        ''' Suchergebnis for Suchen, and is Nothing when that part was not returned.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Suchvorschlag As SuggestResponseType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Suchergebnis As QueryResponseType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Formatauswahl As FormatauswahlResponseType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Daten As ReadResponseType
        
        ''' <summary>
        ''' Read from one Index element containing Eintrag children, one RegisterErgebnis per child.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=7),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("Eintrag", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Index() As RegisterErgebnis
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public FilterList As GetFilterListResponseType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=9),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public MultimediaInfo As GetMultimediaInfoResponseType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=10),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public OLAResponse As OLAResponseType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=11),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public EBOResponse As EBOResponseType
        
        ''' <summary>
        ''' Read from repeated Zusatzergebnis elements directly under the wrapper, without an
        ''' enclosing element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=12),  _
         System.Xml.Serialization.XmlElementAttribute("Zusatzergebnis", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Zusatzergebnis() As ZusatzResponseType
        
        ''' <summary>
        ''' Carries the service's answer to a Logout request as plain text.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=13),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public LogoutAusgefuehrt As String
        
        ''' <summary>
        ''' Errors the service reports in this element arrive as ordinary data, so callers must
        ''' check it rather than rely on an exception.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=14),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public FehlerMeldung As FehlerMeldungType
        
        ''' <summary>
        ''' Lets the serializer create an empty response before filling the members it reads.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns each argument to the matching field without checks, mirroring the request
        ''' constructor.
        ''' </summary>
        Public Sub New(ByVal SessionID As String, ByVal WSVersion As String, ByVal AdditionalInfo As String, ByVal Suchvorschlag As SuggestResponseType, ByVal Suchergebnis As QueryResponseType, ByVal Formatauswahl As FormatauswahlResponseType, ByVal Daten As ReadResponseType, ByVal Index() As RegisterErgebnis, ByVal FilterList As GetFilterListResponseType, ByVal MultimediaInfo As GetMultimediaInfoResponseType, ByVal OLAResponse As OLAResponseType, ByVal EBOResponse As EBOResponseType, ByVal Zusatzergebnis() As ZusatzResponseType, ByVal LogoutAusgefuehrt As String, ByVal FehlerMeldung As FehlerMeldungType)
            MyBase.New
            Me.SessionID = SessionID
            Me.WSVersion = WSVersion
            Me.AdditionalInfo = AdditionalInfo
            Me.Suchvorschlag = Suchvorschlag
            Me.Suchergebnis = Suchergebnis
            Me.Formatauswahl = Formatauswahl
            Me.Daten = Daten
            Me.Index = Index
            Me.FilterList = FilterList
            Me.MultimediaInfo = MultimediaInfo
            Me.OLAResponse = OLAResponse
            Me.EBOResponse = EBOResponse
            Me.Zusatzergebnis = Zusatzergebnis
            Me.LogoutAusgefuehrt = LogoutAusgefuehrt
            Me.FehlerMeldung = FehlerMeldung
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CheckVersionRequest
        
        ''' <summary>
        ''' IsWrapped False makes this single member the body element itself, named after the field,
        ''' checkVersion, in the service's namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=0)>  _
        Public checkVersion As String
        
        ''' <summary>
        ''' Empty request whose checkVersion stays Nothing until it is set.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given string as the body text.
        ''' </summary>
        Public Sub New(ByVal checkVersion As String)
            MyBase.New
            Me.checkVersion = checkVersion
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CheckVersionResponse
        
        ''' <summary>
        ''' Name maps this field to the XML element checkVersionResponse, so the field name itself
        ''' does not affect the wire format.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="checkVersionResponse", [Namespace]:="http://ws.pcbis.de/", Order:=0)>  _
        Public checkVersionResponse1 As String
        
        ''' <summary>
        ''' Needed for the serializer to build the object before filling checkVersionResponse1.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps a reply string without further checks.
        ''' </summary>
        Public Sub New(ByVal checkVersionResponse1 As String)
            MyBase.New
            Me.checkVersionResponse1 = checkVersionResponse1
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)>  _
    Partial Public Class KNVWebServicePortTypeClient
        Inherits System.ServiceModel.ClientBase(Of KNVWebServicePortType)
        Implements KNVWebServicePortType
        
        ''' <summary>
        ''' ClientBase reads the endpoint for this contract from configuration. It throws if none is
        ''' configured or if more than one matches without a name.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint element from configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding from the named configuration entry and replaces its address with the
        ''' given string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload but takes an EndpointAddress object.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely from code, with no configuration lookup.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Interface implementation under a long name. It hands the request message to the channel
        ''' ClientBase manages, which is created on first use.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function KNVWebserviceV2_KNVWebServicePortType_CheckVersion(ByVal request As CheckVersionRequest) As CheckVersionResponse Implements KNVWebServicePortType.CheckVersion
            Return MyBase.Channel.CheckVersion(request)
        End Function
        
        ''' <summary>
        ''' Convenience form that hides the message objects. For example, CheckVersion("x") sends a
        ''' body element checkVersion with text x and returns the text of checkVersionResponse.
        ''' </summary>
        Public Function CheckVersion(ByVal checkVersion1 As String) As String
            Dim inValue As CheckVersionRequest = New CheckVersionRequest()
            inValue.checkVersion = checkVersion1
            ' The interface method is implemented under a different name, so the cast to
            ' KNVWebServicePortType is how the call reaches it.
            Dim retVal As CheckVersionResponse = CType(Me,KNVWebServicePortType).CheckVersion(inValue)
            Return retVal.checkVersionResponse1
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function KNVWebserviceV2_KNVWebServicePortType_WSCall(ByVal request As WSCallRequest) As WSCallResponse Implements KNVWebServicePortType.WSCall
            Return MyBase.Channel.WSCall(request)
        End Function
        
        ''' <summary>
        ''' Passes the caller's request object through unchanged. Unlike CheckVersion, it does not
        ''' unpack anything, because the wrapped message has many members.
        ''' </summary>
        Public Function WSCall(ByVal req As WSCallRequest) As WSCallResponse
            Dim inValue As WSCallRequest = req
            ' Transport and SOAP fault failures surface here as WCF exceptions. Errors carried in
            ' FehlerMeldung do not throw.
            Dim retVal As WSCallResponse = CType(Me,KNVWebServicePortType).WSCall(inValue)
            Return retVal
        End Function
    End Class
    
End Namespace
