' Holds the request bodies for a set of WCF delete operations, each a data contract in one shared
' XML namespace. Every body puts a Login in its data member at order 0 and the items to delete
' after it, at order 1, plus order 2 in DeleteZeitRequestBody. The serializer therefore writes the
' elements in that sequence. A caller fills a body either through the constructor that takes every
' member or through the empty constructor followed by field assignments. The classes hold no logic
' and share no state.
Namespace VelbefenService
    
    ''' <summary>
    ''' The contract namespace and the member names make up the XML the service matches against.
    ''' Renaming a field or changing this namespace changes the wire format, even if the Visual
    ''' Basic code still compiles.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class DeleteAuftragRequestBody
        
        ''' <summary>
        ''' With EmitDefaultValue set to false, a login left as Nothing is dropped from the message
        ''' entirely rather than written as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Order 1 places this member after data. A Nothing value is left out of the XML like the
        ''' login is.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public id As ArrayOfInt
        
        ''' <summary>
        ''' Leaves every field at its default, so each reference member stays Nothing until assigned
        ''' and is then omitted when serialized.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the references it is given without copying them, so later changes to the passed
        ''' objects show up in the body.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal id As ArrayOfInt)
            MyBase.New
            Me.data = data
            Me.id = id
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class DeleteABestellRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Same shape as DeleteAuftragRequestBody, but the member is named ids, so its element name
        ''' differs on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ids As ArrayOfInt
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal ids As ArrayOfInt)
            MyBase.New
            Me.data = data
            Me.ids = ids
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class DeleteZeitRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' This member and pnr lack EmitDefaultValue:=false, so they are always written. For
        ''' example, id = 0 and pnr = 0 still produce both elements, each with value 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public id As Integer
        
        ''' <summary>
        ''' Order 2 keeps pnr after id. A body built with the empty constructor therefore sends data
        ''' (if set), then id 0, then pnr 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public pnr As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The only constructor here taking value-type members, which are copied into the fields,
        ''' unlike the login reference.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal id As Integer, ByVal pnr As Integer)
            MyBase.New
            Me.data = data
            Me.id = id
            Me.pnr = pnr
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class DeleteZeitenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' A wrapper collection of strings. Nothing omits the element, while an empty wrapper is
        ''' still written because it is not the default value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lIDPNR As ArrayOfString
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal lIDPNR As ArrayOfString)
            MyBase.New
            Me.data = data
            Me.lIDPNR = lIDPNR
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class DeleteMonateRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Serialized the same way as lIDPNR in DeleteZeitenRequestBody: omitted when Nothing,
        ''' written when set even if empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lMon As ArrayOfString
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal lMon As ArrayOfString)
            MyBase.New
            Me.data = data
            Me.lMon = lMon
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class DeleteBenutzerRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' A single Benutzer object rather than a list, so one call of this body carries one entry.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ben As Benutzer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal ben As Benutzer)
            MyBase.New
            Me.data = data
            Me.ben = ben
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class DeleteAdresseRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' A single Adresse object. Its own members are serialized under this element according to
        ''' Adresse's contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public adr As Adresse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal adr As Adresse)
            MyBase.New
            Me.data = data
            Me.adr = adr
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class DeleteArtikelRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' A plain array, not a wrapper type. An empty array is not the default value, so it is
        ''' still written as an empty element, while Nothing is omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lAT() As Artikel
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The array reference is stored as given, so changing its elements after construction
        ''' changes what is sent.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal lAT() As Artikel)
            MyBase.New
            Me.data = data
            Me.lAT = lAT
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class DeleteMonatRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' A single Monat value at order 1. Nothing here sends only the login.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public m As Monat
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal m As Monat)
            MyBase.New
            Me.data = data
            Me.m = m
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class DeletePersIRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' A plain PersI array. It follows the same Nothing-versus-empty rule as lAT in
        ''' DeleteArtikelRequestBody.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public pers() As PersI
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the caller's array reference. Resizing with ReDim on the caller side afterwards
        ''' creates a new array and does not affect this field.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal pers() As PersI)
            MyBase.New
            Me.data = data
            Me.pers = pers
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitportal.example/Velbefen")>  _
    Public Class DeleteAZMDayRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' An array of Day objects, serialized as one element containing one child per entry in
        ''' array order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public days() As Day
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns both references directly. Passing Nothing for either leaves that member out of
        ''' the serialized request.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal days() As Day)
            MyBase.New
            Me.data = data
            Me.days = days
        End Sub
    End Class
End Namespace
