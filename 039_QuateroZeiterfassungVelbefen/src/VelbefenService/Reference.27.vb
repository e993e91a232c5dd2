' Defines four message bodies for update calls, each pairing a Login with one record to update: a
' trip (Anfahrt), a vehicle (KFZ), an address group or a profile. The data contract serializer
' writes each body in the Velbefen contract namespace, with the login element at order 0 ahead of
' the record at order 1. Callers fill a body through its two-argument constructor before it is
' sent.
Option Strict On
Option Explicit On


Namespace VelbefenService
    
    ''' <summary>
    ''' The contract namespace must match the one the service expects, otherwise the members are not
    ''' recognised when the message is read.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitservice.example/Velbefen")>  _
    Public Class UpdateAnfahrtRequestBody
        
        ''' <summary>
        ''' With EmitDefaultValue false, a Nothing login is left out of the message entirely rather
        ''' than written as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public anf As Anfahrt
        
        ''' <summary>
        ''' Leaves both fields Nothing, so serializing such an instance without setting them writes
        ''' neither element.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given references as they are, with no checks; passing Nothing for either
        ''' argument drops that element from the message.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal anf As Anfahrt)
            MyBase.New
            Me.data = data
            Me.anf = anf
        End Sub
    End Class
    
    ''' <summary>
    ''' Same layout as the trip body, with the vehicle record as the order 1 element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitservice.example/Velbefen")>  _
    Public Class UpdateKFZRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public kfz As KFZ
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal kfz As KFZ)
            MyBase.New
            Me.data = data
            Me.kfz = kfz
        End Sub
    End Class
    
    ''' <summary>
    ''' Same layout again, carrying an address-group record after the login.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitservice.example/Velbefen")>  _
    Public Class UpdateADGruppeRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Serialized second because of Order 1, and omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public adgr As Adressgruppen
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal adgr As Adressgruppen)
            MyBase.New
            Me.data = data
            Me.adgr = adgr
        End Sub
    End Class
    
    ''' <summary>
    ''' Same layout again, carrying a profile record after the login.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitservice.example/Velbefen")>  _
    Public Class UpdateProfilRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public pro As Profil
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the login and profile references directly, so later changes to those objects
        ''' before sending appear in the message.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal pro As Profil)
            MyBase.New
            Me.data = data
            Me.pro = pro
        End Sub
    End Class
    
End Namespace
