' Declares the serializable data types and message bodies that a client uses to talk to the
' Velbefen time-tracking service. WochenAbweichung and TagesAbweichung are data contracts with
' change notification: each property setter stores a new value and then raises PropertyChanged, so
' bound UI updates automatically. ExtensionData keeps any XML elements the serializer read but
' does not map, and writes them back when the object is sent again. Each Update…RequestBody class
' pairs a Login in data with the items to send, which is either an array or a single Haendler. The
' serializer writes these fields in the order given by their Order values.
Namespace VelbefenService
    
    ''' <summary>
    ''' The contract name and namespace here must match the service's schema exactly, or the
    ''' serializer will not recognise the incoming element. Members with no Order value (ID, PersNr)
    ''' are written first, in alphabetical order. The members with Order 2 to 7 follow in ascending
    ''' order, and gaps in the numbering do not matter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="WochenAbweichung", [Namespace]:="http://www.zeitservice.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class WochenAbweichung
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Marked NonSerialized so the binary formatter implied by SerializableAttribute skips it.
        ''' The data contract serializer fills it through ExtensionData, keeping unknown elements
        ''' such as members added by a newer service version for the round trip.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private IDField As Integer
        
        Private PersNrField As Integer
        
        Private KWStartField As Integer
        
        Private KWEndeField As Integer
        
        Private AZMNrField As Integer
        
        Private JahrField As Integer
        
        Private IntervallField As Integer
        
        Private JaehrlichField As Boolean
        
        ''' <summary>
        ''' Hidden from property grids by Browsable(false), because it holds only raw round-trip
        ''' data and no value a user should edit.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes deserialization throw if the ID element is absent. On output the value
        ''' is always written, even when it is 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' Assigns and notifies only when the value actually changes. Setting ID from 5 to
                ' 5 does nothing, while setting it from 5 to 6 stores 6 and raises
                ' PropertyChanged("ID"). Every setter in both data classes follows this pattern.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property PersNr() As Integer
            Get
                Return Me.PersNrField
            End Get
            Set
                If (Me.PersNrField.Equals(value) <> true) Then
                    Me.PersNrField = value
                    Me.RaisePropertyChanged("PersNr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 places KWStart directly after the unordered members. KWEnde, AZMNr, Jahr,
        ''' Intervall and Jaehrlich follow at Order 3 to 7.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property KWStart() As Integer
            Get
                Return Me.KWStartField
            End Get
            Set
                If (Me.KWStartField.Equals(value) <> true) Then
                    Me.KWStartField = value
                    Me.RaisePropertyChanged("KWStart")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property KWEnde() As Integer
            Get
                Return Me.KWEndeField
            End Get
            Set
                If (Me.KWEndeField.Equals(value) <> true) Then
                    Me.KWEndeField = value
                    Me.RaisePropertyChanged("KWEnde")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property AZMNr() As Integer
            Get
                Return Me.AZMNrField
            End Get
            Set
                If (Me.AZMNrField.Equals(value) <> true) Then
                    Me.AZMNrField = value
                    Me.RaisePropertyChanged("AZMNr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Jahr() As Integer
            Get
                Return Me.JahrField
            End Get
            Set
                If (Me.JahrField.Equals(value) <> true) Then
                    Me.JahrField = value
                    Me.RaisePropertyChanged("Jahr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property Intervall() As Integer
            Get
                Return Me.IntervallField
            End Get
            Set
                If (Me.IntervallField.Equals(value) <> true) Then
                    Me.IntervallField = value
                    Me.RaisePropertyChanged("Intervall")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean.Equals makes repeated assignments of the same True or False value silent,
        ''' exactly as the integer setters do.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property Jaehrlich() As Boolean
            Get
                Return Me.JaehrlichField
            End Get
            Set
                If (Me.JaehrlichField.Equals(value) <> true) Then
                    Me.JaehrlichField = value
                    Me.RaisePropertyChanged("Jaehrlich")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by RaisePropertyChanged after each real change. Listeners receive the changed
        ''' property's name and no old value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent in VB already checks for subscribers, so calling this with no handler
        ''' attached does nothing. The name passed must match the property name exactly, because
        ''' binding frameworks match on that string.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A second contract in the same XML namespace. ID, PersNr and Stunden have no Order and are
    ''' written first, in alphabetical order, followed by Beginn (3), Ende (4) and Tag (5).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TagesAbweichung", [Namespace]:="http://www.zeitservice.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class TagesAbweichung
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private IDField As Integer
        
        Private PersNrField As Integer
        
        ''' <summary>
        ''' Double.Equals treats NaN as equal to NaN, so assigning NaN twice raises PropertyChanged
        ''' only the first time.
        ''' </summary>
        Private StundenField As Double
        
        ''' <summary>
        ''' OptionalField lets the binary formatter read older payloads that lack this field,
        ''' leaving it Nothing. Ende uses the same attribute.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BeginnField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EndeField As String
        
        ''' <summary>
        ''' Unlike Beginn and Ende, Tag is a value type, so it is never Nothing and always carries a
        ''' date.
        ''' </summary>
        Private TagField As Date
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property PersNr() As Integer
            Get
                Return Me.PersNrField
            End Get
            Set
                If (Me.PersNrField.Equals(value) <> true) Then
                    Me.PersNrField = value
                    Me.RaisePropertyChanged("PersNr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Stunden() As Double
            Get
                Return Me.StundenField
            End Get
            Set
                If (Me.StundenField.Equals(value) <> true) Then
                    Me.StundenField = value
                    Me.RaisePropertyChanged("Stunden")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' With EmitDefaultValue false, a Nothing value is left out of the XML rather than written
        ''' as a nil element. Because the member is not IsRequired, a missing element simply reads
        ''' back as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Beginn() As String
            Get
                Return Me.BeginnField
            End Get
            Set
                ' Strings are compared by reference, not by content. Replacing "08:00" with a
                ' different string instance that also holds "08:00" still stores the new value and
                ' raises PropertyChanged("Beginn"), whereas reassigning the very same instance
                ' does not. Ende behaves the same way.
                If (Object.ReferenceEquals(Me.BeginnField, value) <> true) Then
                    Me.BeginnField = value
                    Me.RaisePropertyChanged("Beginn")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Ende() As String
            Get
                Return Me.EndeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EndeField, value) <> true) Then
                    Me.EndeField = value
                    Me.RaisePropertyChanged("Ende")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Tag() As Date
            Get
                Return Me.TagField
            End Get
            Set
                ' DateTime.Equals compares ticks only and ignores Kind. A value holding the same
                ' ticks but a different Kind is therefore not stored and raises no event.
                If (Me.TagField.Equals(value) <> true) Then
                    Me.TagField = value
                    Me.RaisePropertyChanged("Tag")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The request-body classes are plain field containers with no change notification, and
    ''' EditorBrowsable(Advanced) hides them from default IntelliSense lists. Field data is written
    ''' first (Order 0) and the payload second (Order 1).
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitservice.example/Velbefen")>  _
    Public Class UpdateTextbausteineRequestBody
        
        ''' <summary>
        ''' EmitDefaultValue false means a Nothing login is omitted from the message rather than
        ''' sent as nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' An array left as Nothing is omitted from the message. An empty array is still written,
        ''' as an element with no children.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lTB() As Textbaustein
        
        ''' <summary>
        ''' Leaves both fields Nothing, so the caller must fill them before sending or they are
        ''' dropped from the message.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the caller's array reference as is, so later changes to that array's elements
        ''' appear in this body too.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal lTB() As Textbaustein)
            MyBase.New
            Me.data = data
            Me.lTB = lTB
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitservice.example/Velbefen")>  _
    Public Class UpdateMobileGeraeteRequestBody
        
        ''' <summary>
        ''' Login for the mobile-device update, with the same omit-when-Nothing rule as every body
        ''' in this file.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The MobilesGe items to send. A Nothing array is omitted, while an empty array is sent as
        ''' an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lMG() As MobilesGe
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps references to both arguments rather than copying them.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal lMG() As MobilesGe)
            MyBase.New
            Me.data = data
            Me.lMG = lMG
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitservice.example/Velbefen")>  _
    Public Class UpdateWebServiceMobileGeraeteRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Same shape as the mobile-device body, but it carries MGWS items instead of MobilesGe.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lMGWS() As MGWS
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal lMGWS() As MGWS)
            MyBase.New
            Me.data = data
            Me.lMGWS = lMGWS
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitservice.example/Velbefen")>  _
    Public Class UpdateKostenstellenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The Kostenstelle items for the update, written after the login because of Order 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lKost() As Kostenstelle
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal lKost() As Kostenstelle)
            MyBase.New
            Me.data = data
            Me.lKost = lKost
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitservice.example/Velbefen")>  _
    Public Class UpdateAZMsRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The Arbeitszeitmodell items for the update. Leaving this field Nothing omits it from the
        ''' message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lAZM() As Arbeitszeitmodell
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal lAZM() As Arbeitszeitmodell)
            MyBase.New
            Me.data = data
            Me.lAZM = lAZM
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitservice.example/Velbefen")>  _
    Public Class UpdateHaendlerRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Unlike the other bodies, this one sends a single Haendler instead of an array. Setting
        ''' it to Nothing sends only the login.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ha As Haendler
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Both values are stored by reference, so changes made to the Haendler object before the
        ''' call is sent appear in the message.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal ha As Haendler)
            MyBase.New
            Me.data = data
            Me.ha = ha
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitservice.example/Velbefen")>  _
    Public Class UpdateArtikelRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The Artikel items to update, written after data because of Order 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lART() As Artikel
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' As in the other bodies, the array is stored by reference and not copied.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal lART() As Artikel)
            MyBase.New
            Me.data = data
            Me.lART = lART
        End Sub
    End Class
End Namespace
