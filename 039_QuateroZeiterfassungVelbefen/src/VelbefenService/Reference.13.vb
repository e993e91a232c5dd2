' Defines the message bodies that carry update requests to the Velbefen service. Each class pairs
' the caller's Login credentials with one item to update, and one class pairs them with a list of
' tasks. The data contract attributes let the DataContractSerializer turn each body into XML in
' the service's contract namespace. The first element is always the login and the second is the
' item. A caller either uses the two-argument constructor or creates an empty body and assigns
' both public fields before the proxy sends it.
Imports System.Runtime.Serialization

Namespace VelbefenService
    
    ''' <summary>
    ''' The DataContract namespace must match the one the service expects, or the server will not
    ''' recognise the body's elements. DebuggerStepThrough makes the debugger step over these
    ''' members, and EditorBrowsable Advanced can hide the type from IntelliSense lists.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.serviceportal.example/Velbefen")>  _
    Public Class UpdateMessprotokolRequestBody
        
        ''' <summary>
        ''' With EmitDefaultValue set to false, a data field left as Nothing is left out of the XML
        ''' entirely instead of being written as a nil element. Order 0 places the login before the
        ''' item.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Order 1 puts this element after the login, giving the sequence data then mp. Because the
        ''' DataMember has no Name, the element takes the field's name, so renaming mp changes what
        ''' goes on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public mp As Messprotokoll
        
        ''' <summary>
        ''' Leaves both fields as Nothing so they can be assigned later. A body sent in this state
        ''' would contain neither element, because of EmitDefaultValue false.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores both arguments as given without checking them. Passing Nothing for either
        ''' argument simply drops that element from the serialized body.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal mp As Messprotokoll)
            MyBase.New
            Me.data = data
            Me.mp = mp
        End Sub
    End Class
    
    ''' <summary>
    ''' Follows the same two-member pattern as the Messprotokoll body, with the login first and the
    ''' item second, under the same contract namespace.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.serviceportal.example/Velbefen")>  _
    Public Class UpdateChecklistenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The element is named cln after the field. Keep this name and Order 1 unchanged unless
        ''' the service contract changes with it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public cln As Checklisten
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns both fields directly. There is no null check, so a missing login shows up only
        ''' when the service rejects the request.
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
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.serviceportal.example/Velbefen")>  _
    Public Class UpdateVorlageRequestBody
        
        ''' <summary>
        ''' Each body in this namespace declares its own data field at Order 0, rather than
        ''' inheriting it. A change to how the login is sent therefore has to be repeated in every
        ''' class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public vorlage As Vorlage
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The vorlage parameter shadows the Vorlage type name only inside this constructor.
        ''' Me.vorlage refers to the field.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal vorlage As Vorlage)
            MyBase.New
            Me.data = data
            Me.vorlage = vorlage
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.serviceportal.example/Velbefen")>  _
    Public Class UpdateKontaktRequestBody
        
        ''' <summary>
        ''' As in the other bodies, a Nothing login is omitted rather than sent empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public kontakt As Kontakt
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores both values as given, so a Nothing kontakt simply drops the kontakt element from
        ''' the body.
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
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.serviceportal.example/Velbefen")>  _
    Public Class UpdateKundeRequestBody
        
        ''' <summary>
        ''' The login is at Order 0 here as well, which keeps the element order identical across all
        ''' update bodies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public kunde As Kunde
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns both fields in the same order as their serialized Order values, although
        ''' assignment order has no effect on the XML.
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
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.serviceportal.example/Velbefen")>  _
    Public Class UpdateProjektRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The element name projekt comes from the field, and it must match the service's member
        ''' name.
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
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.serviceportal.example/Velbefen")>  _
    Public Class UpdateMesswertRequestBody
        
        ''' <summary>
        ''' The element is named mw, and its type is Messwerte. The short field name is the wire
        ''' name, so it cannot be expanded without breaking the contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public mw As Messwerte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal mw As Messwerte)
            MyBase.New
            Me.data = data
            Me.mw = mw
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.serviceportal.example/Velbefen")>  _
    Public Class UpdateChecklisteRequestBody
        
        ''' <summary>
        ''' The login stays first at Order 0, as in every other body here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' This body carries a single Checkliste, unlike UpdateChecklistenRequestBody, which
        ''' carries a Checklisten value under the element cln.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public checkliste As Checkliste
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal checkliste As Checkliste)
            MyBase.New
            Me.data = data
            Me.checkliste = checkliste
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.serviceportal.example/Velbefen")>  _
    Public Class UpdateABestRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The element is named ab, and it carries an ArtikelBestell value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ab As ArtikelBestell
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal ab As ArtikelBestell)
            MyBase.New
            Me.data = data
            Me.ab = ab
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.serviceportal.example/Velbefen")>  _
    Public Class UpdateAZMRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The element is named azm, and its value is an Arbeitszeitmodell.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public azm As Arbeitszeitmodell
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal azm As Arbeitszeitmodell)
            MyBase.New
            Me.data = data
            Me.azm = azm
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.serviceportal.example/Velbefen")>  _
    Public Class UpdateOneArtikelRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The element name artikel matches the field, and it is serialized after the login.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public artikel As Artikel
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal artikel As Artikel)
            MyBase.New
            Me.data = data
            Me.artikel = artikel
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.serviceportal.example/Velbefen")>  _
    Public Class UpdateAufgabenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' An array field follows the EmitDefaultValue rule only as a whole. A Nothing array is
        ''' omitted, but an empty array is still written as an empty element, and the items are
        ''' serialized in array order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lAufg() As Aufgabe
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps a reference to the caller's array rather than a copy. Any change the caller makes
        ''' to the array before the request is serialized is included in what is sent.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal lAufg() As Aufgabe)
            MyBase.New
            Me.data = data
            Me.lAufg = lAufg
        End Sub
    End Class
End Namespace
