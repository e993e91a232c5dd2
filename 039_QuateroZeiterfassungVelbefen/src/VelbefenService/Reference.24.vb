' Defines the request message bodies for a set of delete and update service operations, one data
' contract class per operation. Each class pairs a Login value, serialized first, with the item or
' items the operation acts on, serialized second. Callers either fill the public fields after
' using the parameterless constructor or pass both values to the two-argument constructor. The
' classes hold no logic and share no state; the serializer reads the fields through the DataMember
' attributes.
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace VelbefenService
    
    ''' <summary>
    ''' The DataContract namespace sets the XML namespace of the serialized body and its members, so
    ''' it has to match what the service expects or the members will not bind on the other side;
    ''' every class in this file uses the same namespace. DebuggerStepThrough makes the debugger
    ''' step over these members, and EditorBrowsable Advanced can hide the class from IntelliSense
    ''' depending on editor settings.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class DeleteKontaktRequestBody
        
        ''' <summary>
        ''' Order 0 puts the login element before the payload element in the XML. EmitDefaultValue
        ''' false leaves the element out entirely while the field is Nothing, rather than writing a
        ''' nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Order 1 keeps the contact after the login whatever the field declaration order; it is
        ''' likewise omitted from the message when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public kontakt As Kontakt
        
        ''' <summary>
        ''' Leaves both fields Nothing, so a body sent without assigning them carries neither
        ''' element.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the two references as given, with no null check or copy, so later changes to the
        ''' passed objects show up in what is serialized.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal kontakt As Kontakt)
            MyBase.New
            Me.data = data
            Me.kontakt = kontakt
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class DeleteKundeRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Serialized after the login at Order 1; skipped when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public kunde As Kunde
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns both fields directly; passing Nothing for either one drops that element from the
        ''' message.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal kunde As Kunde)
            MyBase.New
            Me.data = data
            Me.kunde = kunde
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class DeleteProjektRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Order 1 places the project after the login; omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public projekt As Projekt
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal projekt As Projekt)
            MyBase.New
            Me.data = data
            Me.projekt = projekt
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class DeleteAufgabenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' An array field: Nothing is the default and is left out, but an empty array is not
        ''' Nothing and is still written as an empty element, so the two reach the service
        ''' differently.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lAufg() As Aufgabe
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the caller's array reference rather than a copy, so editing that array before the
        ''' call is sent changes the items in the request.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal lAufg() As Aufgabe)
            MyBase.New
            Me.data = data
            Me.lAufg = lAufg
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class DeleteKundenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Same rules as the other array payloads: omitted when Nothing, written as an empty
        ''' element for a zero-length array.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lKunde() As Kunde
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the array reference unchanged; no element is checked or filtered here.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal lKunde() As Kunde)
            MyBase.New
            Me.data = data
            Me.lKunde = lKunde
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class DeleteKontakteRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The contact array follows the login at Order 1 and is omitted only when the field itself
        ''' is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lKon() As Kontakt
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal lKon() As Kontakt)
            MyBase.New
            Me.data = data
            Me.lKon = lKon
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class DeleteOneArtikelRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The article follows the login at Order 1; omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public art As Artikel
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal art As Artikel)
            MyBase.New
            Me.data = data
            Me.art = art
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class DeleteEvrovanPersonalRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Typed as ArrayOfInt rather than a plain array; it is still written at Order 1 after the
        ''' login.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public pers As ArrayOfInt
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the ArrayOfInt reference as passed, without copying its contents.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal pers As ArrayOfInt)
            MyBase.New
            Me.data = data
            Me.pers = pers
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class DeleteEvrovanZeitenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' An array of ZeitE serialized at Order 1 after the login; leaving it Nothing omits the
        ''' element, while a zero-length array sends an empty one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public z() As ZeitE
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the passed array reference, so the request reflects any change made to that array
        ''' before it is serialized.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal z() As ZeitE)
            MyBase.New
            Me.data = data
            Me.z = z
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class UpdateEinstellungRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The Einstellungen value follows the login at Order 1 and is omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ein As Einstellungen
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores both references unchanged; nothing here checks that the login or settings are
        ''' set.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal ein As Einstellungen)
            MyBase.New
            Me.data = data
            Me.ein = ein
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class UpdateBSDatenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The BSDaten value is written after the login at Order 1; leaving it Nothing drops it
        ''' from the request.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public bsd As BSDaten
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Like the other two-argument constructors, it only assigns the fields, so it is
        ''' equivalent to the parameterless constructor followed by setting data and bsd.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal bsd As BSDaten)
            MyBase.New
            Me.data = data
            Me.bsd = bsd
        End Sub
    End Class
End Namespace
