' Holds the request bodies for eleven insert operations of one registration service. Each body
' pairs a Login with an array of records of a single type. Every field carries an explicit Order,
' so DataContractSerializer always writes the login element before the array. All bodies share one
' contract namespace, which must match the service's for the elements to be recognized. No body
' checks its contents, so whatever is assigned is serialized as is.
Namespace VelbefenRegService
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these constructors, and EditorBrowsable
    ''' Advanced can hide the type from IntelliSense lists. Changing the DataContract namespace
    ''' renames every element in the XML, so it must stay equal to the service's.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-vendor.example/Registrierung")>  _
    Public Class InsertLSMesswerteRequestBody
        
        ''' <summary>
        ''' EmitDefaultValue false means a Nothing login is left out of the message entirely, rather
        ''' than sent as a nil element. Order 0 places it ahead of the array.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Order 1 keeps the array after the login. A Nothing array is omitted, but an empty array
        ''' is not the default value, so it still produces an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Messwerte
        
        ''' <summary>
        ''' Leaves both fields Nothing; serializing this instance unchanged yields a body with
        ''' neither element.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores both references as given and copies nothing. Changing the array's items after
        ''' construction therefore changes what is serialized.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As Messwerte)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-vendor.example/Registrierung")>  _
    Public Class InsertLSMGWSRequestBody
        
        ''' <summary>
        ''' As in every body here, the login comes first (Order 0) and disappears from the message
        ''' when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Only the element type differs from the previous body; ordering and omission rules are
        ''' identical.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As MGWS
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The caller's array is shared, not duplicated. Passing Nothing for either argument drops
        ''' that element from the serialized body.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As MGWS)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-vendor.example/Registrierung")>  _
    Public Class InsertLSMobileGeraeteRequestBody
        
        ''' <summary>
        ''' Same login slot as the other bodies; it is sent only when assigned.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Array of MobilesGe records. For example, an array of three items serializes as one
        ''' element holding three children, while Nothing emits nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As MobilesGe
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the fields directly, with no null checks or validation.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As MobilesGe)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-vendor.example/Registrierung")>  _
    Public Class InsertLSMonateRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Monat records follow the login because of Order 1. Reordering these numbers would change
        ''' the element sequence the service receives.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Monat
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Both arguments may be Nothing; the serializer simply leaves out the matching elements.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As Monat)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-vendor.example/Registrierung")>  _
    Public Class InsertLSImportPersonalRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' PersI records for this body, with the same optional, second-position rules as every
        ''' other lA field.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As PersI
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps references only, so reuse of the same array across two bodies makes both send
        ''' identical records.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As PersI)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-vendor.example/Registrierung")>  _
    Public Class InsertLSProfileRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Profil array, written after the login and skipped when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Profil
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns login and array without inspecting either.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As Profil)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-vendor.example/Registrierung")>  _
    Public Class InsertLSProjekteRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Projekt records; an empty array still appears as an empty element, unlike Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Projekt
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The array reference is stored directly, so later edits to it show up in the message.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As Projekt)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-vendor.example/Registrierung")>  _
    Public Class InsertLSTageRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Tag records, placed second by Order 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Tag
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fills both fields in one step; the parameterless constructor leaves them for later
        ''' assignment.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As Tag)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-vendor.example/Registrierung")>  _
    Public Class InsertLSTagesAbweichungenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' TagesAbweichung records, optional on the wire like the rest.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As TagesAbweichung
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given references unchanged.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As TagesAbweichung)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-vendor.example/Registrierung")>  _
    Public Class InsertLSTerminartenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Terminart records after the login; Nothing suppresses the element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Terminart
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' No copy or check is made of the arguments before they are stored.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As Terminart)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service-vendor.example/Registrierung")>  _
    Public Class InsertLSTextbausteineRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Textbaustein records, last of the eleven bodies and following the same Order 0 and 1
        ''' layout.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Textbaustein
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Shares the caller's array; set fields to Nothing to omit them from the request.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As Textbaustein)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
End Namespace
