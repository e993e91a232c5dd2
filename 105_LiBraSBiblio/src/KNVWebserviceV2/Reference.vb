' Defines the XML data types exchanged with a SOAP web service: login values, an error message
' with an optional nested detail, an additional-data response, and a per-item record carrying a
' download link and error fields. Each class keeps its values in private backing fields and
' exposes them through properties. Every setter stores the value and then raises PropertyChanged
' with the property's name, so bound controls and other listeners see each assignment.
' XmlSerializer reads and writes these types using the element order and unqualified form declared
' on each property, within the namespace given on each class. FehlerMeldungType holds a
' FehlerDetailType in its Detail property, which is the only place one of these types contains
' another.
Option Strict On
Option Explicit On


Namespace KNVWebserviceV2
    
    ''' <summary>
    ''' Carries the four login values sent with a request. Because of Order 0 to 3, XmlSerializer
    ''' writes them as child elements VKN, Benutzer, Passwort and Zusatzinfo in that order. Because
    ''' they are Unqualified, these child elements are written without the class's namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class LoginInfoType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The string backing fields start as Nothing. XmlSerializer omits a Nothing string element
        ''' on output rather than writing an empty one, so an unset VKN produces no VKN element at
        ''' all.
        ''' </summary>
        Private vKNField As String
        
        Private benutzerField As String
        
        Private passwortField As String
        
        Private zusatzinfoField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property VKN() As String
            Get
                Return Me.vKNField
            End Get
            Set
                Me.vKNField = value
                ' The event is raised on every assignment, even when the new value equals the old
                ' one, so listeners can receive repeated notifications for the same value.
                Me.RaisePropertyChanged("VKN")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Benutzer() As String
            Get
                Return Me.benutzerField
            End Get
            Set
                Me.benutzerField = value
                Me.RaisePropertyChanged("Benutzer")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Passwort() As String
            Get
                Return Me.passwortField
            End Get
            Set
                Me.passwortField = value
                Me.RaisePropertyChanged("Passwort")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property Zusatzinfo() As String
            Get
                Return Me.zusatzinfoField
            End Get
            Set
                Me.zusatzinfoField = value
                Me.RaisePropertyChanged("Zusatzinfo")
            End Set
        End Property
        
        ''' <summary>
        ''' Each class declares its own event and raiser because they all inherit directly from
        ''' Object, so there is no shared base that supplies INotifyPropertyChanged.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so no null check is needed. The
            ' passed name must match the property name exactly for listeners that filter by it.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class FehlerDetailType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' A Long cannot be Nothing, so its default of 0 alone cannot tell an absent element from a
        ''' real zero. The companion Specified flag below makes that distinction.
        ''' </summary>
        Private fehlernummerInternField As Long
        
        Private fehlernummerInternFieldSpecified As Boolean
        
        Private fehlertextInternField As String
        
        Private zusatzinfoField As String
        
        Private fehlerStelleField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property FehlernummerIntern() As Long
            Get
                Return Me.fehlernummerInternField
            End Get
            Set
                Me.fehlernummerInternField = value
                Me.RaisePropertyChanged("FehlernummerIntern")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FehlernummerInternSpecified() As Boolean
            Get
                Return Me.fehlernummerInternFieldSpecified
            End Get
            Set
                ' Setting the flag raises its own change notification, separate from the one
                ' raised for FehlernummerIntern. Code that fills in the number must therefore set
                ' both properties for the number to be written.
                Me.fehlernummerInternFieldSpecified = value
                Me.RaisePropertyChanged("FehlernummerInternSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property FehlertextIntern() As String
            Get
                Return Me.fehlertextInternField
            End Get
            Set
                Me.fehlertextInternField = value
                Me.RaisePropertyChanged("FehlertextIntern")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Zusatzinfo() As String
            Get
                Return Me.zusatzinfoField
            End Get
            Set
                Me.zusatzinfoField = value
                Me.RaisePropertyChanged("Zusatzinfo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property FehlerStelle() As String
            Get
                Return Me.fehlerStelleField
            End Get
            Set
                Me.fehlerStelleField = value
                Me.RaisePropertyChanged("FehlerStelle")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class FehlerMeldungType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Unlike FehlernummerIntern, this Long has no Specified companion, so the element is
        ''' always written. If the element is missing on reading, the property keeps its default of
        ''' 0.
        ''' </summary>
        Private fehlernummerField As Long
        
        Private fehlertextField As String
        
        ''' <summary>
        ''' Detail stays Nothing when the message carries no Detail element, so callers must check
        ''' it before reading FehlernummerIntern, FehlertextIntern or FehlerStelle.
        ''' </summary>
        Private detailField As FehlerDetailType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Fehlernummer() As Long
            Get
                Return Me.fehlernummerField
            End Get
            Set
                Me.fehlernummerField = value
                Me.RaisePropertyChanged("Fehlernummer")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Fehlertext() As String
            Get
                Return Me.fehlertextField
            End Get
            Set
                Me.fehlertextField = value
                Me.RaisePropertyChanged("Fehlertext")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Detail() As FehlerDetailType
            Get
                ' The getter returns the same FehlerDetailType instance that is stored. Changing
                ' that object's properties raises its own PropertyChanged, not a "Detail"
                ' notification on this message.
                Return Me.detailField
            End Get
            Set
                Me.detailField = value
                Me.RaisePropertyChanged("Detail")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class ZusatzResponseType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private bezeichnungField As String
        
        Private datenField As String
        
        ''' <summary>
        ''' This array backs Detaildaten. It starts as Nothing, and reading a response with no
        ''' Detaildaten elements leaves it that way.
        ''' </summary>
        Private detaildatenField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Bezeichnung() As String
            Get
                Return Me.bezeichnungField
            End Get
            Set
                Me.bezeichnungField = value
                Me.RaisePropertyChanged("Bezeichnung")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Daten() As String
            Get
                Return Me.datenField
            End Get
            Set
                Me.datenField = value
                Me.RaisePropertyChanged("Daten")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Detaildaten", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Detaildaten() As String()
            Get
                ' The getter returns the stored array itself, so a caller that changes its
                ' elements alters this object without any PropertyChanged being raised. Only
                ' assigning a new array notifies.
                Return Me.detaildatenField
            End Get
            Set
                ' The XmlElement attribute without an array wrapper makes each entry a separate
                ' sibling element. For example, the array {"a","b"} is written as two Detaildaten
                ' elements after Daten, and a Nothing array writes none.
                Me.detaildatenField = value
                Me.RaisePropertyChanged("Detaildaten")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class EBOResponseRecordType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Unlike the error types above, every field in this record is a String, including
        ''' Fehlernummer. Values are kept exactly as received.
        ''' </summary>
        Private eANField As String
        
        Private downloadLinkField As String
        
        Private eOSErgebnisField As String
        
        ''' <summary>
        ''' Fehlernummer is held as text here, whereas FehlerMeldungType holds it as a Long. Code
        ''' comparing the two must convert, and an absent element leaves this field Nothing rather
        ''' than 0.
        ''' </summary>
        Private fehlernummerField As String
        
        Private fehlertextField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property EAN() As String
            Get
                Return Me.eANField
            End Get
            Set
                Me.eANField = value
                Me.RaisePropertyChanged("EAN")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property DownloadLink() As String
            Get
                Return Me.downloadLinkField
            End Get
            Set
                Me.downloadLinkField = value
                Me.RaisePropertyChanged("DownloadLink")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property EOSErgebnis() As String
            Get
                Return Me.eOSErgebnisField
            End Get
            Set
                Me.eOSErgebnisField = value
                Me.RaisePropertyChanged("EOSErgebnis")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property Fehlernummer() As String
            Get
                ' The value is returned unparsed. Callers that need a number must convert it
                ' themselves and handle Nothing or non-numeric text.
                Return Me.fehlernummerField
            End Get
            Set
                Me.fehlernummerField = value
                ' As in every setter here, the notification follows the store, so a handler
                ' reading Fehlernummer during the event already sees the new value.
                Me.RaisePropertyChanged("Fehlernummer")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property Fehlertext() As String
            Get
                Return Me.fehlertextField
            End Get
            Set
                Me.fehlertextField = value
                Me.RaisePropertyChanged("Fehlertext")
            End Set
        End Property
        
        ''' <summary>
        ''' The event has the same shape as in the other four classes. Handlers are attached per
        ''' instance, and the XmlSerializer ignores public events, so they are not serialized.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The event arguments carry only the property name, so a handler must read the
            ' property again to obtain the new value.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    
End Namespace
