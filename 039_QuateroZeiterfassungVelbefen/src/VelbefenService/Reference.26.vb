' Defines the message bodies that carry a Login together with a single record or an array of
' records for each update operation of the service, so that DataContractSerializer can turn them
' into XML and back. Every class has the same shape: the Login is data member Order 0 and the
' payload is Order 1, so the credentials always come before the payload on the wire. Both members
' use EmitDefaultValue false, so a field left as Nothing is dropped from the XML instead of being
' written as nil. A caller either fills the public fields after using the parameterless
' constructor, or passes both values to the two-argument constructor, which stores them as given.
Option Strict On
Option Explicit On


Namespace VelbefenService
    
    ''' <summary>
    ''' The DataContract namespace qualifies every element of this body, and the members have no
    ''' Name setting, so the field names become the element names; renaming a field or changing the
    ''' namespace stops the XML from matching what the other side expects.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.zeitportal.example/Velbefen")>  _
    Public Class UpdateMonateRequestBody
        
        Inherits Object
        
        ''' <summary>
        ''' With EmitDefaultValue false, a Nothing Login is left out of the message entirely, so
        ''' whether a request without credentials is accepted depends on the receiving side.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' An array set to Nothing is omitted from the XML, while an empty array is not a default
        ''' value and is written as an empty element, so the two cases reach the receiver
        ''' differently.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public mons() As Monat
        
        ''' <summary>
        ''' Leaves both fields as Nothing, so a body built this way and sent unchanged serializes
        ''' with neither element.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arrays are reference types, so Me.mons points at the caller's array; changing its
        ''' elements before the message is serialized changes what is sent.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal mons() As Monat)
            MyBase.New
            Me.data = data
            Me.mons = mons
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries one Adresse rather than an array, unlike UpdateAdressenRequestBody below, so callers
    ''' must pick the body that matches the single-record or batch operation.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.zeitportal.example/Velbefen")>  _
    Public Class UpdateAdresseRequestBody
        
        Inherits Object
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Order 1 puts the address element after the login element, and DataContractSerializer
        ''' writes members in that order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public adr As Adresse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The same Login instance can be shared by several bodies, because the constructor keeps
        ''' the reference instead of making a copy.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal adr As Adresse)
            MyBase.New
            Me.data = data
            Me.adr = adr
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.zeitportal.example/Velbefen")>  _
    Public Class UpdateBenutzersRequestBody
        
        Inherits Object
        
        ''' <summary>
        ''' The login comes first here too, so every request body starts with the same element and
        ''' only the second element differs.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Element order inside the array is kept in the XML, so the receiver sees the users in the
        ''' order the caller put them in.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public bens() As Benutzer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' No argument is checked, so Nothing for either parameter is accepted here and only
        ''' affects which elements are emitted.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal bens() As Benutzer)
            MyBase.New
            Me.data = data
            Me.bens = bens
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.zeitportal.example/Velbefen")>  _
    Public Class UpdateAdressenRequestBody
        
        Inherits Object
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Batch form of the address payload; for example, an array of three Adresse items is
        ''' written as one adrs element holding three child entries.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public adrs() As Adresse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the caller's array reference as it is, exactly like the other two-argument
        ''' constructors in this namespace.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal adrs() As Adresse)
            MyBase.New
            Me.data = data
            Me.adrs = adrs
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.zeitportal.example/Velbefen")>  _
    Public Class UpdateProjekteRequestBody
        
        Inherits Object
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Unlike the abbreviated names used by the other bodies, this field is spelled out, and
        ''' that spelling is the element name on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public projekte() As Projekt
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the same Login-then-payload order as every sibling constructor, matching the Order
        ''' values declared on the fields.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal projekte() As Projekt)
            MyBase.New
            Me.data = data
            Me.projekte = projekte
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.zeitportal.example/Velbefen")>  _
    Public Class UpdateBSDatenAllRequestBody
        
        Inherits Object
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Holds BSDaten records as an array; Nothing omits the element, while an array of length
        ''' zero still produces an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public bsds() As BSDaten
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal bsds() As BSDaten)
            MyBase.New
            Me.data = data
            Me.bsds = bsds
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.zeitportal.example/Velbefen")>  _
    Public Class UpdateKostenstelleRequestBody
        
        Inherits Object
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' A single-letter field name still becomes the element name, so it must stay as it is
        ''' unless the receiving contract changes too.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public k As Kostenstelle
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets both fields with no checks; passing Nothing for k yields a body that contains only
        ''' the login.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal k As Kostenstelle)
            MyBase.New
            Me.data = data
            Me.k = k
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.zeitportal.example/Velbefen")>  _
    Public Class UpdateIAzeitenRequestBody
        
        Inherits Object
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Array of IAuftragsZeiten records, serialized in array order after the login element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lIAZ() As IAuftragsZeiten
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps a reference to lIAZ, so the caller should not reuse or clear that array until the
        ''' request has been sent.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal lIAZ() As IAuftragsZeiten)
            MyBase.New
            Me.data = data
            Me.lIAZ = lIAZ
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.zeitportal.example/Velbefen")>  _
    Public Class UpdateAusloeseRequestBody
        
        Inherits Object
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Single Ausloese record; a Nothing value is omitted from the message rather than sent as
        ''' an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public aus As Ausloese
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal aus As Ausloese)
            MyBase.New
            Me.data = data
            Me.aus = aus
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.zeitportal.example/Velbefen")>  _
    Public Class UpdateFahrtkostenRequestBody
        
        Inherits Object
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Single Fahrtkosten record placed after the login, following Order 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public fk As Fahrtkosten
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other single-record bodies: both references are stored unchanged for
        ''' later serialization.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal fk As Fahrtkosten)
            MyBase.New
            Me.data = data
            Me.fk = fk
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.zeitportal.example/Velbefen")>  _
    Public Class UpdateMaschineRequestBody
        
        Inherits Object
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' One Maschine per request; several machines mean several requests, because this body has
        ''' no array form.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ma As Maschine
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal ma As Maschine)
            MyBase.New
            Me.data = data
            Me.ma = ma
        End Sub
    End Class
    
    ''' <summary>
    ''' The last single-record body, built from the same attributes, so the debugger steps over its
    ''' constructors and the editor treats the class as advanced.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.zeitportal.example/Velbefen")>  _
    Public Class UpdateTerminartRequestBody
        
        Inherits Object
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The Terminart payload follows the login as Order 1, the same layout used by every other
        ''' body in the namespace.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ta As Terminart
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Nothing passed for ta leaves only the login element in the serialized body.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal ta As Terminart)
            MyBase.New
            Me.data = data
            Me.ta = ta
        End Sub
    End Class
    
End Namespace
