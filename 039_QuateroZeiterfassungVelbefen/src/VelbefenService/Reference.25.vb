' Defines the message bodies for the service's update operations, one class per operation. Each
' body carries a Login in its first data member and the payload to be written in its second. A
' caller either fills the public fields after using the empty constructor, or passes both values
' to the two-argument constructor. The body is then serialized under the namespace given in each
' DataContract attribute. Because every class marks the login Order 0 and the payload Order 1, the
' login element always comes before the payload in the message, and no class checks or copies what
' it is given.
Namespace VelbefenService
    
    ''' <summary>
    ''' The DataContract namespace must match the one the service expects, or the members will not
    ''' be recognised when the message is read. DebuggerStepThrough makes the debugger skip over
    ''' these simple members, and EditorBrowsable Advanced can hide the class from code completion.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projektserver.example/Velbefen")>  _
    Public Class UpdateABestellRequestBody
        
        ''' <summary>
        ''' With EmitDefaultValue false, a field left as Nothing is dropped from the message rather
        ''' than written as an empty element. A body built with the empty constructor and never
        ''' filled therefore sends no login at all.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Only a Nothing array is omitted. An array of length zero is not the default value, so it
        ''' is still written as an element with no items, and the service sees the two cases
        ''' differently.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ab() As ArtikelBestell
        
        ''' <summary>
        ''' Both fields stay Nothing until assigned, and nothing here requires that they be set
        ''' before the body is sent.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the arguments as given. The array reference is kept, not copied, so if the caller
        ''' changes its items before sending, those changes appear in the message.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal ab() As ArtikelBestell)
            MyBase.New
            Me.data = data
            Me.ab = ab
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projektserver.example/Velbefen")>  _
    Public Class UpdateZeitRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Holds a single Tag, whereas UpdateZeitenRequestBody carries an array of them at the same
        ''' Order 1 position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public tag As Tag
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Passing Nothing for tag is accepted, and the payload element is then omitted from the
        ''' message because EmitDefaultValue is false.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal tag As Tag)
            MyBase.New
            Me.data = data
            Me.tag = tag
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projektserver.example/Velbefen")>  _
    Public Class UpdateZeitenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The serialized element takes its name from the field, here lTag, so renaming the field
        ''' changes the message shape the service reads.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lTag() As Tag
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal lTag() As Tag)
            MyBase.New
            Me.data = data
            Me.lTag = lTag
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projektserver.example/Velbefen")>  _
    Public Class UpdateAuftragRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' auf holds one AuftragL, while UpdateAuftraegeRequestBody below carries several in aufs.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public auf As AuftragL
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal auf As AuftragL)
            MyBase.New
            Me.data = data
            Me.auf = auf
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projektserver.example/Velbefen")>  _
    Public Class UpdateAuftraegeRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public aufs() As AuftragL
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' As with the other array bodies, the aufs array is shared with the caller rather than
        ''' copied.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal aufs() As AuftragL)
            MyBase.New
            Me.data = data
            Me.aufs = aufs
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projektserver.example/Velbefen")>  _
    Public Class UpdateFeiertageRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' ft is written after the login as a sequence of Feiertag items. A Nothing array drops the
        ''' element entirely, while an empty array sends it with no items.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ft() As Feiertag
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal ft() As Feiertag)
            MyBase.New
            Me.data = data
            Me.ft = ft
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projektserver.example/Velbefen")>  _
    Public Class UpdateBenutzerRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Carries a single Benutzer per request, unlike UpdateKundenRequestBody, whose kunde
        ''' member is an array.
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
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projektserver.example/Velbefen")>  _
    Public Class UpdateKundenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The field and element name is kunde, even though it holds an array of Kunde.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public kunde() As Kunde
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal kunde() As Kunde)
            MyBase.New
            Me.data = data
            Me.kunde = kunde
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projektserver.example/Velbefen")>  _
    Public Class UpdateMonatRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' mon carries a single Monat, written after the login.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public mon As Monat
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal mon As Monat)
            MyBase.New
            Me.data = data
            Me.mon = mon
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projektserver.example/Velbefen")>  _
    Public Class UpdateMobileGeRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The payload type MobilesGe is named differently from the class, and the element name
        ''' comes from the field mg.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public mg As MobilesGe
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal mg As MobilesGe)
            MyBase.New
            Me.data = data
            Me.mg = mg
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projektserver.example/Velbefen")>  _
    Public Class UpdateMoGWSRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public mgws As MGWS
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' As in every class here, the constructor assigns without validation. A Nothing login or
        ''' payload only becomes visible as a missing element when the service reads the message.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal mgws As MGWS)
            MyBase.New
            Me.data = data
            Me.mgws = mgws
        End Sub
    End Class
End Namespace
