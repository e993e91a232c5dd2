' Defines eleven request bodies for insert operations, each pairing a Login with an array of one
' record type under a shared data contract namespace. Every class has the same shape: a log field
' serialized first, an lA array serialized second, a parameterless constructor that leaves both
' Nothing, and a two-argument constructor that stores both references as passed. A caller builds a
' body, and the data contract serializer writes the two fields as elements named after the fields.
' No class checks its inputs, and no state is shared between classes.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization

Namespace VelbefenRegService
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over this class's constructors, and
    ''' EditorBrowsable Advanced can hide the type from IntelliSense. The contract namespace becomes
    ''' part of every element's qualified name, so the receiving side must use the same namespace
    ''' for the fields to be matched.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projectroom.example/Registrierung")>  _
    Public Class InsertLSAuftraegeRequestBody
        
        ''' <summary>
        ''' No Name is given, so the field name is the element name on the wire, and renaming the
        ''' field changes the message. With EmitDefaultValue false, a log of Nothing is left out
        ''' entirely rather than written as nil. Order 0 puts it before lA.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Only Nothing is this field's default value, so only Nothing is omitted. An empty array
        ''' is still written as an empty element. For example, New
        ''' InsertLSAuftraegeRequestBody(login, Nothing) serializes only log, but passing New
        ''' AuftragL() {} serializes log plus an empty lA.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As AuftragL
        
        ''' <summary>
        ''' Leaves both fields Nothing, so serializing the body unchanged writes no child elements
        ''' at all.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores both references without copying. Changes made to the caller's array after
        ''' construction but before serialization are therefore sent.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As AuftragL)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projectroom.example/Registrierung")>  _
    Public Class InsertLSAusloesenRequestBody
        
        ''' <summary>
        ''' Same rules as the other bodies: omitted when Nothing, and written first because of Order
        ''' 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' The element name stays lA here, even though the items are Ausloese records. Message
        ''' types are told apart by their body class and contract, not by this element name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Ausloese
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the caller's array reference as it is, so the same aliasing applies as in every
        ''' other body here.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As Ausloese)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projectroom.example/Registrierung")>  _
    Public Class InsertLSImportAZMRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Holds AZMI records. A Nothing array drops the element, while a zero-length array sends
        ''' an empty one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As AZMI
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Performs no validation, so a null login or array only shows up as a missing element in
        ''' the serialized message.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As AZMI)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projectroom.example/Registrierung")>  _
    Public Class InsertLSBenutzerRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Carries Benutzer records under the same lA element name and Order 1 used by every body
        ''' in this namespace.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Benutzer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal lA() As Benutzer)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projectroom.example/Registrierung")>  _
    Public Class InsertLSBSDatenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Holds BSDaten records. Order 1 keeps this element after log, whatever order the fields
        ''' are assigned in.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As BSDaten
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal lA() As BSDaten)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projectroom.example/Registrierung")>  _
    Public Class InsertLSChecklisteRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Checkliste items. This body differs from InsertLSChecklistenRequestBody only in the
        ''' array's element type, so picking the wrong class sends a different record type.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Checkliste
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal lA() As Checkliste)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projectroom.example/Registrierung")>  _
    Public Class InsertLSChecklistenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Checklisten items. The field layout matches the Checkliste body exactly, and only the
        ''' array type tells the two apart.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Checklisten
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal lA() As Checklisten)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projectroom.example/Registrierung")>  _
    Public Class InsertLSDayRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Day records, serialized after log. Nothing omits the element, and an empty array sends
        ''' it empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Day
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal lA() As Day)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projectroom.example/Registrierung")>  _
    Public Class InsertLSEinstellungenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Einstellungen records, with the same omission rule for Nothing as the other array
        ''' fields.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Einstellungen
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal lA() As Einstellungen)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projectroom.example/Registrierung")>  _
    Public Class InsertLSFahrtkostenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Fahrtkosten records. Because the array is stored by reference, editing its items after
        ''' building the body changes what is sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Fahrtkosten
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal lA() As Fahrtkosten)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.projectroom.example/Registrierung")>  _
    Public Class InsertLSFeiertageRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Feiertag records, with the element name lA. The class name refers to Feiertage, but the
        ''' element type is Feiertag.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Feiertag
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns log first and then lA. Assignment order has no effect on output, because the
        ''' serialized order comes from each field's Order value.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As Feiertag)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
End Namespace
