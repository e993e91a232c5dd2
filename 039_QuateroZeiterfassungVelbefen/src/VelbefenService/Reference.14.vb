' Defines the message body types for a group of update and insert operations of a web service
' client, each one a plain data contract that holds a Login value in its first member followed by
' the operation's payload, either a single item or an array. An instance is filled through its
' multi-argument constructor or field by field and is then written by data contract serialization,
' which emits the members in the sequence set by their Order values under the shared XML
' namespace. The classes hold no logic and share no state; each object only keeps the references
' it is given.
Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

Namespace VelbefenService
    
    ''' <summary>
    ''' The namespace in DataContractAttribute qualifies the element names of every member below, so
    ''' it has to stay identical to the one the service expects; if it differs on one side, the
    ''' member elements no longer match.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.myprojketraum.de/Velbefen")>  _
    Public Class UpdateChecklisteBenutzerRequestBody
        
        ''' <summary>
        ''' With EmitDefaultValue set to false, a login left as Nothing is dropped from the XML
        ''' instead of being written as a nil element, and Order 0 places it ahead of the payload.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login
        
        ''' <summary>
        ''' A Nothing array is omitted, but an empty array is not a default value, so it is still
        ''' written as an empty element; receivers can therefore tell "no list" from "empty list".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lCL() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Checkliste
        
        ''' <summary>
        ''' Leaves both members as Nothing, so a body serialized without setting them carries
        ''' neither element.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the arguments as given, with no copy and no check, so changes the caller makes to
        ''' the array afterwards still appear in the serialized message.
        ''' </summary>
        Public Sub New(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lCL() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Checkliste)
            MyBase.New
            Me.data = data
            Me.lCL = lCL
        End Sub
    End Class
    
    ''' <summary>
    ''' Same layout as the checklist body, login first and a contact array second; only the payload
    ''' type and member name differ.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.myprojketraum.de/Velbefen")>  _
    Public Class UpdateKontakteRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login
        
        ''' <summary>
        ''' The member name lKon becomes the XML element name, so renaming the field changes the
        ''' wire format unless a Name is given in the attribute.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lKon() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kontakt
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lKon() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Kontakt)
            MyBase.New
            Me.data = data
            Me.lKon = lKon
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.myprojketraum.de/Velbefen")>  _
    Public Class UpdateMesswerteRequestBody
        
        ''' <summary>
        ''' Like every login member in this namespace, Order 0 keeps it first, since Order values
        ''' decide the element sequence, not the position of the field in the class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lMW() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Messwerte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Takes the same reference-only approach as the other constructors, so a Nothing login or
        ''' list passed here simply leads to that element being left out.
        ''' </summary>
        Public Sub New(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lMW() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Messwerte)
            MyBase.New
            Me.data = data
            Me.lMW = lMW
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.myprojketraum.de/Velbefen")>  _
    Public Class UpdateBSDatenVNRRequestBody
        
        ''' <summary>
        ''' The only body here with three members: login at Order 0, then the records, then the old
        ''' numbers.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public bsds() As Quatero.Zeiterfassung.Velbefen.VelbefenService.BSDaten
        
        ''' <summary>
        ''' oldVNR uses the ArrayOfString type instead of a String array, so its XML shape follows
        ''' that type's own contract; with Order 2 it comes after bsds and is dropped when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public oldVNR As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Argument order matches the Order values 0, 1 and 2, which keeps construction and wire
        ''' sequence aligned for whoever maps the fields.
        ''' </summary>
        Public Sub New(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal bsds() As Quatero.Zeiterfassung.Velbefen.VelbefenService.BSDaten, ByVal oldVNR As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArrayOfString)
            MyBase.New
            Me.data = data
            Me.bsds = bsds
            Me.oldVNR = oldVNR
        End Sub
    End Class
    
    ''' <summary>
    ''' Single-item counterpart of InsertZeitenRequestBody, carrying one Tag rather than an array.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.myprojketraum.de/Velbefen")>  _
    Public Class InsertZeitRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login
        
        ''' <summary>
        ''' A lone Tag left as Nothing is omitted the same way, so the body then holds only the
        ''' login element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public tag As Quatero.Zeiterfassung.Velbefen.VelbefenService.Tag
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal tag As Quatero.Zeiterfassung.Velbefen.VelbefenService.Tag)
            MyBase.New
            Me.data = data
            Me.tag = tag
        End Sub
    End Class
    
    ''' <summary>
    ''' Array form of the time insert; each element of tage is serialized in array order within the
    ''' one tage element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.myprojketraum.de/Velbefen")>  _
    Public Class InsertZeitenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public tage() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Tag
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the caller's array reference rather than a copy, like the single-item version
        ''' keeps its Tag.
        ''' </summary>
        Public Sub New(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal tage() As Quatero.Zeiterfassung.Velbefen.VelbefenService.Tag)
            MyBase.New
            Me.data = data
            Me.tage = tage
        End Sub
    End Class
    
    ''' <summary>
    ''' Single-item counterpart of InsertABestellsRequestBody; both use the member type
    ''' ArtikelBestell but under different element names, ab here and lAB there.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.myprojketraum.de/Velbefen")>  _
    Public Class InsertABestellRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login
        
        ''' <summary>
        ''' Order 1 places the order item after the login; a Nothing value is left out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ab As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArtikelBestell
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal ab As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArtikelBestell)
            MyBase.New
            Me.data = data
            Me.ab = ab
        End Sub
    End Class
    
    ''' <summary>
    ''' Array form of the order insert, with the same login-first layout as every other body here.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.myprojketraum.de/Velbefen")>  _
    Public Class InsertABestellsRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lAB() As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArtikelBestell
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lAB() As Quatero.Zeiterfassung.Velbefen.VelbefenService.ArtikelBestell)
            MyBase.New
            Me.data = data
            Me.lAB = lAB
        End Sub
    End Class
    
    ''' <summary>
    ''' Plural counterpart of InsertAuftragRequestBody; both carry AuftragL values, here as the
    ''' array lAuft.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.myprojketraum.de/Velbefen")>  _
    Public Class InsertAuftraegeRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login
        
        ''' <summary>
        ''' Because EmitDefaultValue is false, passing Nothing sends a body with the login element
        ''' alone.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lAuft() As Quatero.Zeiterfassung.Velbefen.VelbefenService.AuftragL
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal lAuft() As Quatero.Zeiterfassung.Velbefen.VelbefenService.AuftragL)
            MyBase.New
            Me.data = data
            Me.lAuft = lAuft
        End Sub
    End Class
    
    ''' <summary>
    ''' Single-item form of the job insert, holding one AuftragL in the member auf.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.myprojketraum.de/Velbefen")>  _
    Public Class InsertAuftragRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public auf As Quatero.Zeiterfassung.Velbefen.VelbefenService.AuftragL
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores both arguments unchanged; no validation happens anywhere in these bodies, so any
        ''' checks on the login or the item are left to code outside these classes.
        ''' </summary>
        Public Sub New(ByVal data As Quatero.Zeiterfassung.Velbefen.VelbefenService.Login, ByVal auf As Quatero.Zeiterfassung.Velbefen.VelbefenService.AuftragL)
            MyBase.New
            Me.data = data
            Me.auf = auf
        End Sub
    End Class
End Namespace
