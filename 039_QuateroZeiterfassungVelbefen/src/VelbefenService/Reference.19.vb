' Defines the request message bodies for a set of service operations, each a data contract in one
' shared XML namespace. Every body pairs a Login in member order 0 with one operation-specific
' payload in order 1, so the login element is always written before the payload. The insert bodies
' carry either a single Checkliste or an array of records, while the two Get bodies carry a Date
' instead. Each class offers an empty constructor for filling fields one by one and a two-argument
' constructor that sets both members at once.
Option Strict On
Option Explicit On


Namespace VelbefenService
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members, and the EditorBrowsable
    ''' setting of Advanced hides the class from default IntelliSense listings, as on every body
    ''' below.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projektportal.example/Velbefen")>  _
    Public Class InsertOneChecklisteRequestBody
        Inherits Object
        
        ''' <summary>
        ''' With EmitDefaultValue false, a data value of Nothing produces no element at all, rather
        ''' than an explicit nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Order 1 places cl after data in the serialized body, and it is likewise omitted when
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public cl As Checkliste
        
        ''' <summary>
        ''' Leaves both members Nothing, so a body sent unchanged serializes with neither element
        ''' present.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the arguments as given without checks, so passing Nothing for either one simply
        ''' drops that member from the message.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal cl As Checkliste)
            MyBase.New
            Me.data = data
            Me.cl = cl
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projektportal.example/Velbefen")>  _
    Public Class InsertEvrovanAZMRequestBody
        Inherits Object
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The array is optional in the same way: Nothing omits the element, while an empty array
        ''' is not the default value and is written as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lIAZM() As AZMI
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Only the array reference is kept, so changes a caller makes to its array after
        ''' construction but before sending are reflected in what is serialized.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal lIAZM() As AZMI)
            MyBase.New
            Me.data = data
            Me.lIAZM = lIAZM
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projektportal.example/Velbefen")>  _
    Public Class InsertEvrovanBSDatenRequestBody
        Inherits Object
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Same shape as the other array bodies, with BSDaten records as the payload in order 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lBSD() As BSDaten
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Holds the caller's array reference, with the same Nothing and empty rules as the other
        ''' array bodies.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal lBSD() As BSDaten)
            MyBase.New
            Me.data = data
            Me.lBSD = lBSD
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projektportal.example/Velbefen")>  _
    Public Class InsertEvrovanPersonalRequestBody
        Inherits Object
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The payload here is PersI records, serialized after the login and omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lPI() As PersI
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal lPI() As PersI)
            MyBase.New
            Me.data = data
            Me.lPI = lPI
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projektportal.example/Velbefen")>  _
    Public Class InsertEvrovanKostenstelleRequestBody
        Inherits Object
        
        ''' <summary>
        ''' The payload here is KoStI records, following the same order and omission rules.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lKI() As KoStI
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal lKI() As KoStI)
            MyBase.New
            Me.data = data
            Me.lKI = lKI
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projektportal.example/Velbefen")>  _
    Public Class InsertEvrovanTagesAbweichungRequestBody
        Inherits Object
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Import_TagesAbweichung records, sent after the login and omitted when the array is
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lITA() As Import_TagesAbweichung
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal lITA() As Import_TagesAbweichung)
            MyBase.New
            Me.data = data
            Me.lITA = lITA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projektportal.example/Velbefen")>  _
    Public Class InsertEvrovanWochenAbweichungRequestBody
        Inherits Object
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Import_WochenAbweichung records, sent after the login under the same rules as the daily
        ''' variant above.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lIWA() As Import_WochenAbweichung
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal lIWA() As Import_WochenAbweichung)
            MyBase.New
            Me.data = data
            Me.lIWA = lIWA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projektportal.example/Velbefen")>  _
    Public Class InsertEvrovanZeitenRequestBody
        Inherits Object
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' ZeitI records, held in the member named lTag, which serializes under that member name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lTag() As ZeitI
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal lTag() As ZeitI)
            MyBase.New
            Me.data = data
            Me.lTag = lTag
        End Sub
    End Class
    
    ''' <summary>
    ''' The payload is a Date rather than a record array, so the contract differs from the insert
    ''' bodies.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projektportal.example/Velbefen")>  _
    Public Class GetAuftraegeRequestBody
        Inherits Object
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' dt lacks EmitDefaultValue false and Date is a value type, so it is always written; an
        ''' unset body sends Date.MinValue rather than leaving the element out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public dt As Date
        
        ''' <summary>
        ''' Leaves data Nothing and dt at Date.MinValue, so a caller must set dt explicitly or the
        ''' service receives that minimum value.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Both the login and the date are fixed here, so this is the constructor to use when a
        ''' caller already knows the date to send.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal dt As Date)
            MyBase.New
            Me.data = data
            Me.dt = dt
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projektportal.example/Velbefen")>  _
    Public Class GetZeitenRequestBody
        Inherits Object
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' As in GetAuftraegeRequestBody, dt is always serialized, including when it still holds
        ''' Date.MinValue.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public dt As Date
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Mirrors the GetAuftraegeRequestBody constructor, so the two Get bodies differ only in
        ''' the operation they belong to.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal dt As Date)
            MyBase.New
            Me.data = data
            Me.dt = dt
        End Sub
    End Class
    
End Namespace
