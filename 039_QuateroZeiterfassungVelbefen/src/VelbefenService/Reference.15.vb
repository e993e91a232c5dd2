' Defines the message bodies a client sends for the insert operations of a remote time-tracking
' service, built for WCF data-contract serialization. Each class pairs a Login in `data` with
' either one record or an array of records, and the constructor order fixes the wire order. All
' classes share the same contract namespace, which has to match the service for the elements to be
' recognised. Because they are Partial, members can be added in a separate file, which keeps them
' apart from this attribute-driven code.
Option Strict On
Option Explicit On


Namespace VelbefenService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.worktracker.example/TimeService")>  _
    Partial Public Class InsertBenutzerRequestBody
        
        ''' <summary>
        ''' Order 0 makes the login element come first in every body. With EmitDefaultValue false, a
        ''' Nothing login is left out of the message entirely rather than sent as an empty or nil
        ''' element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' No Name is given in the DataMemberAttribute, so the field name itself becomes the
        ''' element name. Renaming this field changes the message the service receives.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ben As Benutzer
        
        ''' <summary>
        ''' Both fields are left as Nothing here. Because of EmitDefaultValue false, a body built
        ''' this way and never filled in serializes with neither element.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Both arguments are assigned as given, with no checks, so Nothing for either is accepted
        ''' and simply omitted when the body is serialized.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal ben As Benutzer)
            MyBase.New
            Me.data = data
            Me.ben = ben
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.worktracker.example/TimeService")>  _
    Partial Public Class InsertAdresseRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Without explicit Order values the serializer would sort members alphabetically, putting
        ''' "adr" before "data". Orders 0 and 1 keep the login ahead of the address, as in the other
        ''' bodies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public adr As Adresse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameter order (login first, then address) mirrors the serialization order of the two
        ''' members.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal adr As Adresse)
            MyBase.New
            Me.data = data
            Me.adr = adr
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.worktracker.example/TimeService")>  _
    Partial Public Class InsertArtikelRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The article travels under the element name "art". A Nothing value is dropped from the
        ''' message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public art As Artikel
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the login and article for one single-record insert request.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal art As Artikel)
            MyBase.New
            Me.data = data
            Me.art = art
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.worktracker.example/TimeService")>  _
    Partial Public Class InsertProjektRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The project is the second element, after the login. Other bodies use the same Order 1
        ''' slot for their record.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public pro As Projekt
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns without validation, so a body with a project but no login is still serializable.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal pro As Projekt)
            MyBase.New
            Me.data = data
            Me.pro = pro
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.worktracker.example/TimeService")>  _
    Partial Public Class InsertMonatRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The single-month body differs from InsertMonateRequestBody only in carrying one Monat
        ''' instead of an array.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public mon As Monat
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fills the single-month request.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal mon As Monat)
            MyBase.New
            Me.data = data
            Me.mon = mon
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.worktracker.example/TimeService")>  _
    Partial Public Class InsertMonateRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' An array member is written as one wrapper element holding one child per entry. A Nothing
        ''' array is omitted, whereas an empty array is still written as an empty wrapper, so the
        ''' service can distinguish the two cases.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public mons() As Monat
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Only the array reference is stored. Changes the caller makes to its elements after
        ''' construction, but before the call is sent, therefore appear in the message.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal mons() As Monat)
            MyBase.New
            Me.data = data
            Me.mons = mons
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.worktracker.example/TimeService")>  _
    Partial Public Class InsertBenutzersRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Same array handling as `mons`: Nothing means no element, and zero entries mean an empty
        ''' element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public bens() As Benutzer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The array is kept by reference rather than copied, as with the other bulk bodies.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal bens() As Benutzer)
            MyBase.New
            Me.data = data
            Me.bens = bens
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.worktracker.example/TimeService")>  _
    Partial Public Class InsertAdressenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The bulk address list appears under the element name "adrs". Its entries keep their
        ''' array order in the message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public adrs() As Adresse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Accepts Nothing or an empty array without complaint, and serialization treats the two
        ''' differently.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal adrs() As Adresse)
            MyBase.New
            Me.data = data
            Me.adrs = adrs
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.worktracker.example/TimeService")>  _
    Partial Public Class InsertKundenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The field name "kunden" is the element name. Nothing omits it, while an empty array
        ''' sends an empty wrapper.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public kunden() As Kunde
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the login and customer array unchanged.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal kunden() As Kunde)
            MyBase.New
            Me.data = data
            Me.kunden = kunden
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.worktracker.example/TimeService")>  _
    Partial Public Class InsertProjekteRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Projects are sent in array order, after the login, under "projekte".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public projekte() As Projekt
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the login and the project array reference as given.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal projekte() As Projekt)
            MyBase.New
            Me.data = data
            Me.projekte = projekte
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.worktracker.example/TimeService")>  _
    Partial Public Class InsertKostenstelleRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The one-letter field becomes the one-letter element name "k", so this name is part of
        ''' the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public k As Kostenstelle
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fills the login and the Kostenstelle without checks. A Nothing value is omitted on
        ''' serialization.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal k As Kostenstelle)
            MyBase.New
            Me.data = data
            Me.k = k
        End Sub
    End Class
    
End Namespace
