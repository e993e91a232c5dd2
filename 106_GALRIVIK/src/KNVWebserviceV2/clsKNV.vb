' Holds three XML-serializable data types for a web service: login fields, an error message and
' the error detail nested inside it. XmlSerializer maps each public property to a child element in
' the sequence given by Order, while the types sit in the service's XML namespace and their child
' elements are unqualified. Each class keeps one private backing field per property and raises
' PropertyChanged from every setter, so bound views and other listeners see each assignment.
' FehlerMeldungType reaches FehlerDetailType through its Detail property, which is how a detail
' block travels inside a message.
Namespace KNVWebserviceV2
''' <summary>
''' Carries the login fields sent to the service; Serializable additionally lets the object be
''' stored with runtime formatters as well as XmlSerializer.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")> _
Public Class LoginInfoType
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Backing fields are only written through the property setters, so writing them directly would
    ''' skip the PropertyChanged notification.
    ''' </summary>
    Private vKNField As String

    Private benutzerField As String

    Private passwortField As String

    Private zusatzinfoField As String

    ''' <summary>
    ''' Order values 0 to 3 fix the element sequence on write and the sequence expected on read, so
    ''' changing an Order value changes the XML shape.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)> _
    Public Property VKN() As String
        Get
            Return Me.vKNField
        End Get
        Set(value As String)
            Me.vKNField = value
            ' The setter does not compare old and new values, so assigning the same string again
            ' still raises PropertyChanged.
            Me.RaisePropertyChanged("VKN")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)> _
    Public Property Benutzer() As String
        Get
            Return Me.benutzerField
        End Get
        Set(value As String)
            Me.benutzerField = value
            Me.RaisePropertyChanged("Benutzer")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)> _
    Public Property Passwort() As String
        Get
            Return Me.passwortField
        End Get
        Set(value As String)
            Me.passwortField = value
            Me.RaisePropertyChanged("Passwort")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)> _
    Public Property Zusatzinfo() As String
        Get
            Return Me.zusatzinfoField
        End Get
        Set(value As String)
            Me.zusatzinfoField = value
            Me.RaisePropertyChanged("Zusatzinfo")
        End Set
    End Property

    ''' <summary>
    ''' With no subscribers RaiseEvent does nothing, so the class works without any listener
    ''' attached.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Protected so derived classes can raise the event for their own properties with the same
    ''' argument form.
    ''' </summary>
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")> _
Public Class FehlerDetailType
    Implements System.ComponentModel.INotifyPropertyChanged

    Private fehlernummerInternField As Long

    ''' <summary>
    ''' Paired with FehlernummerIntern by the XmlSerializer Specified naming convention: while False
    ''' the numeric element is left out when writing, and reading sets it to True when the element
    ''' is present.
    ''' </summary>
    Private fehlernummerInternFieldSpecified As Boolean

    Private fehlertextInternField As String

    Private zusatzinfoField As String

    Private fehlerStelleField As String

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)> _
    Public Property FehlernummerIntern() As Long
        Get
            Return Me.fehlernummerInternField
        End Get
        Set(value As Long)
            Me.fehlernummerInternField = value
            Me.RaisePropertyChanged("FehlernummerIntern")
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML; setting FehlernummerIntern alone does not
    ''' set this flag, so callers must set both to get the element written.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FehlernummerInternSpecified() As Boolean
        Get
            Return Me.fehlernummerInternFieldSpecified
        End Get
        Set(value As Boolean)
            Me.fehlernummerInternFieldSpecified = value
            Me.RaisePropertyChanged("FehlernummerInternSpecified")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)> _
    Public Property FehlertextIntern() As String
        Get
            Return Me.fehlertextInternField
        End Get
        Set(value As String)
            Me.fehlertextInternField = value
            Me.RaisePropertyChanged("FehlertextIntern")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)> _
    Public Property Zusatzinfo() As String
        Get
            Return Me.zusatzinfoField
        End Get
        Set(value As String)
            Me.zusatzinfoField = value
            Me.RaisePropertyChanged("Zusatzinfo")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)> _
    Public Property FehlerStelle() As String
        Get
            Return Me.fehlerStelleField
        End Get
        Set(value As String)
            Me.fehlerStelleField = value
            Me.RaisePropertyChanged("FehlerStelle")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")> _
Public Class FehlerMeldungType
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Unlike FehlernummerIntern this Long has no Specified flag, so it is always written and stays
    ''' 0 when the element is absent on read.
    ''' </summary>
    Private fehlernummerField As Long

    Private fehlertextField As String

    ''' <summary>
    ''' Holds a reference to a nested detail object; while it is Nothing no Detail element is
    ''' written.
    ''' </summary>
    Private detailField As FehlerDetailType

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)> _
    Public Property Fehlernummer() As Long
        Get
            Return Me.fehlernummerField
        End Get
        Set(value As Long)
            Me.fehlernummerField = value
            Me.RaisePropertyChanged("Fehlernummer")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)> _
    Public Property Fehlertext() As String
        Get
            Return Me.fehlertextField
        End Get
        Set(value As String)
            Me.fehlertextField = value
            Me.RaisePropertyChanged("Fehlertext")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)> _
    Public Property Detail() As FehlerDetailType
        Get
            Return Me.detailField
        End Get
        Set(value As FehlerDetailType)
            Me.detailField = value
            ' Only replacing the Detail reference raises this event; changes inside the nested
            ' FehlerDetailType raise that object's own PropertyChanged, not this one.
            Me.RaisePropertyChanged("Detail")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
