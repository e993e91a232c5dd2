' Defines four serializable request bodies for a registration service, each pairing a Login object
' with one payload: a password string, a customer record, an array of profiles or a single
' profile. The data contract namespace and the member Order values fix how each body is written to
' and read from the message, with the login always placed first and the payload second. Each body
' can be built empty and filled field by field, or filled at once through its two-argument
' constructor.
Option Strict On
Option Explicit On


Namespace VelbefenRegService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.registration-host.example/Registrierung")>  _
    Public Class UpdateLSBenutzerPWRequestBody
        
        ''' <summary>
        ''' With EmitDefaultValue false, a login left as Nothing is left out of the message entirely
        ''' instead of being sent as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public pw As String
        
        ''' <summary>
        ''' Leaves both fields Nothing, so a body sent without setting them carries neither member.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores both arguments unchecked; a Nothing argument is accepted here and simply omitted
        ''' when the body is serialized.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal pw As String)
            MyBase.New
            Me.log = log
            Me.pw = pw
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.registration-host.example/Registrierung")>  _
    Public Class UpdateKundeRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public kunde As Anwdaten
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal kunde As Anwdaten)
            MyBase.New
            Me.log = log
            Me.kunde = kunde
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.registration-host.example/Registrierung")>  _
    Public Class UpdateLSProfileRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lP() As Profil
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal lP() As Profil)
            MyBase.New
            Me.log = log
            Me.lP = lP
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.registration-host.example/Registrierung")>  _
    Public Class UpdateProfilRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public profil As RAProfil
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal profil As RAProfil)
            MyBase.New
            Me.log = log
            Me.profil = profil
        End Sub
    End Class
    
End Namespace
