' Defines eleven message-body types for delete operations against the Velbefen service, each
' holding a Login at member order 0 and the items to delete at order 1. The items are either an
' array (plural names) or a single object (singular names). A caller fills a body through the
' two-argument constructor or by setting the public fields, and the data-contract serializer
' writes the fields in Order sequence under one shared XML namespace. The bodies hold no logic or
' state beyond their two fields.
Option Strict Off
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.ComponentModel
Imports System.ServiceModel
Imports System.Runtime.Serialization

Namespace VelbefenService
    
    ''' <summary>
    ''' The contract namespace must match the namespace the service expects, or the body's members
    ''' will not be recognised when the message is read; every class here uses the same value.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteTextbausteineRequestBody
        
        ''' <summary>
        ''' With EmitDefaultValue false, a Nothing Login is left out of the XML entirely rather than
        ''' written as a nil element. Order 0 puts it before the payload member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' A Nothing array is omitted from the message, but an empty array is not a default value,
        ''' so it is still written as an empty element. The service therefore sees "no list" and
        ''' "empty list" differently.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lTB() As Textbaustein
        
        ''' <summary>
        ''' Leaves both fields Nothing; serializing such a body emits neither member.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the arguments as given, with no copying or null checks. The array is kept by
        ''' reference, so later changes to the caller's array before sending show up in the message.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal lTB() As Textbaustein)
            MyBase.New
            Me.data = data
            Me.lTB = lTB
        End Sub
    End Class
    
    ''' <summary>
    ''' Singular counterpart of the body above: it carries one Textbaustein instead of an array.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteTextbausteinRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Order 1 keeps this member after the Login, matching the layout of every other body in
        ''' this namespace.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public tb As Textbaustein
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Both arguments may be Nothing; the constructor does not reject them, and a Nothing
        ''' member is simply omitted when serialized.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal tb As Textbaustein)
            MyBase.New
            Me.data = data
            Me.tb = tb
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteMobileGeraeteRequestBody
        
        ''' <summary>
        ''' Same Login-first layout as the other bodies, so a single Login instance can be reused
        ''' across several delete calls.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The element type is MobilesGe, unlike the MGWS array in the next body, so the two device
        ''' deletions are separate messages.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lMG() As MobilesGe
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal lMG() As MobilesGe)
            MyBase.New
            Me.data = data
            Me.lMG = lMG
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteWebServiceMobileGeraeteRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The field name matches the previous body's field, but its element type is MGWS. The
        ''' serialized element is named after the field, so both bodies emit the same member name
        ''' with different content types.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lMG() As MGWS
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal lMG() As MGWS)
            MyBase.New
            Me.data = data
            Me.lMG = lMG
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteImportZeitenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Array of ZeitI items; passing Nothing drops the member from the message, while passing a
        ''' zero-length array sends an empty list.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lZI() As ZeitI
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal lZI() As ZeitI)
            MyBase.New
            Me.data = data
            Me.lZI = lZI
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteImportKostenstellenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Array of KoStI items, written after the Login because of Order 1.
        ''' </summary>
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
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteImportAZModellRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Array of AZMI items. The field name differs from the type-derived pattern used
        ''' elsewhere, and the serialized member name follows the field name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lAZI() As AZMI
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal lAZI() As AZMI)
            MyBase.New
            Me.data = data
            Me.lAZI = lAZI
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteHaendlerRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Holds a single Haendler; there is no array variant of this body here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ha As Haendler
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns both fields directly; the Haendler object is referenced, not cloned.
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
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteMessprotokolRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Single Messprotokoll, serialized after the Login.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public mp As Messprotokoll
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal mp As Messprotokoll)
            MyBase.New
            Me.data = data
            Me.mp = mp
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteChecklistenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' A single Checklisten object, even though the type name is plural; the body itself
        ''' carries no array.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public cln As Checklisten
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the Login and the Checklisten reference unchanged.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal cln As Checklisten)
            MyBase.New
            Me.data = data
            Me.cln = cln
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteVorlageRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The field shares its name with its type Vorlage, which Visual Basic allows because the
        ''' field is resolved through the instance.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public vorlage As Vorlage
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Me.vorlage is needed to tell the field apart from the parameter of the same name;
        ''' without Me the assignment would target the parameter and leave the field Nothing.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal vorlage As Vorlage)
            MyBase.New
            Me.data = data
            Me.vorlage = vorlage
        End Sub
    End Class
    
End Namespace
