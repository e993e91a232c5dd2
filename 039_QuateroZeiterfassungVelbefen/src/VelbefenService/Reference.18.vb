' Holds the message bodies for insert requests, each a data contract that pairs a Login with one
' record or an array of records. A caller builds a body, usually through the two-argument
' constructor, and the DataContractSerializer writes the Login first (Order 0) and the payload
' second (Order 1) under the contract namespace given in each class attribute. The classes share
' no state; each body is an independent holder of two public fields. Every member sets
' EmitDefaultValue to false, so a field left as Nothing is left out of the message instead of
' being sent as an empty element.
Option Strict On
Option Explicit On


Namespace VelbefenService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.myprojketraum.de/Velbefen")>  _
    Partial Public Class InsertKundeRequestBody
        
        ''' <summary>
        ''' The Login sits at Order 0 in every body here; if it is Nothing, no element is written,
        ''' so the receiving side finds it absent rather than empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Order 1 places the customer after the login on the wire; renumbering either member
        ''' changes the element sequence the receiving side reads.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public kunde As Kunde
        
        ''' <summary>
        ''' Leaves both fields Nothing, so a body built this way serializes with neither element
        ''' unless the fields are assigned afterwards.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores both arguments exactly as given, without checks; passing Nothing for either one
        ''' drops that element from the serialized body.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal kunde As Kunde)
            MyBase.New
            Me.data = data
            Me.kunde = kunde
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.myprojketraum.de/Velbefen")>  _
    Partial Public Class InsertMesswertRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' A single Messwerte object, unlike the lMW array in InsertMesswerteRequestBody below; the
        ''' two bodies produce different element shapes and cannot stand in for each other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public mw As Messwerte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Same pattern as the customer body: the login goes to Order 0 and the measurement to
        ''' Order 1, with no validation of either.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal mw As Messwerte)
            MyBase.New
            Me.data = data
            Me.mw = mw
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.myprojketraum.de/Velbefen")>  _
    Partial Public Class InsertADGruppenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The field keeps the caller's array reference, not a copy, so changes made to that array
        ''' before serialization appear in the message. A Nothing array is omitted, while an empty
        ''' array is not a default value and is still written as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public adrgr() As Adressgruppen
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the array reference directly; the items are serialized in their array order, so
        ''' adrgr(0) becomes the first element of the list.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal adrgr() As Adressgruppen)
            MyBase.New
            Me.data = data
            Me.adrgr = adrgr
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.myprojketraum.de/Velbefen")>  _
    Partial Public Class InsertTextbausteineRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Array payload, handled like adrgr: Nothing is omitted, an empty array is still sent, and
        ''' item order is kept.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lTB() As Textbaustein
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal lTB() As Textbaustein)
            MyBase.New
            Me.data = data
            Me.lTB = lTB
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.myprojketraum.de/Velbefen")>  _
    Partial Public Class InsertAZMRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Single Arbeitszeitmodell object; with EmitDefaultValue false a missing model leaves the
        ''' body carrying only the login.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public azm As Arbeitszeitmodell
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Both values are stored as passed; any check that the model is complete has to happen
        ''' before this body is built.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal azm As Arbeitszeitmodell)
            MyBase.New
            Me.data = data
            Me.azm = azm
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.myprojketraum.de/Velbefen")>  _
    Partial Public Class InsertArtikelsRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Holds the caller's Artikel array by reference, so reusing and refilling that array
        ''' before the call changes what is sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lArt() As Artikel
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal lArt() As Artikel)
            MyBase.New
            Me.data = data
            Me.lArt = lArt
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.myprojketraum.de/Velbefen")>  _
    Partial Public Class InsertAufgabeRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' One Aufgabe per body; sending several requires several request bodies, unlike the
        ''' array-based bodies in this file.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public aufgabe As Aufgabe
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal aufgabe As Aufgabe)
            MyBase.New
            Me.data = data
            Me.aufgabe = aufgabe
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.myprojketraum.de/Velbefen")>  _
    Partial Public Class InsertChecklisteRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Array of Checkliste entries at Order 1; a Nothing array and an empty array serialize
        ''' differently, as described for adrgr.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lCL() As Checkliste
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the array reference without copying or checking for Nothing entries inside it.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal lCL() As Checkliste)
            MyBase.New
            Me.data = data
            Me.lCL = lCL
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.myprojketraum.de/Velbefen")>  _
    Partial Public Class InsertKontakteRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Kontakt array payload; the element name on the wire comes from the field name lKon, so
        ''' renaming the field changes the contract.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.myprojketraum.de/Velbefen")>  _
    Partial Public Class InsertMesswerteRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Array form of the measurement payload, in contrast to the single mw field of
        ''' InsertMesswertRequestBody above.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lMW() As Messwerte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the login and the array reference directly; an empty lMW is still sent as an
        ''' empty element, while Nothing leaves the element out.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal lMW() As Messwerte)
            MyBase.New
            Me.data = data
            Me.lMW = lMW
        End Sub
    End Class
End Namespace
