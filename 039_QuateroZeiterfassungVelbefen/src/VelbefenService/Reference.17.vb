' Defines ten message body types for insert calls, each sent through the data contract serializer
' and each pairing a Login object with one payload. Every body has the Login member at Order 0 and
' the payload at Order 1, so the element order in the serialized message stays fixed no matter how
' callers assign the fields. Callers either use the two-argument constructor, or the empty one and
' then set the public fields. Nothing checks the values, and a member left as Nothing is dropped
' from the message rather than written as a nil element.
Option Strict On
Option Explicit On
Option Infer Off

Namespace VelbefenService
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members. EditorBrowsable Advanced
    ''' hides the type from IntelliSense in editors set to hide advanced members. The contract
    ''' namespace here must match the one the service uses, or the serializer will not bind the
    ''' members on the other side.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.timeservice.example/Velbefen"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class InsertWebServiceMobilesGeraetRequestBody
        
        ''' <summary>
        ''' Because EmitDefaultValue is false, a Login left as Nothing is left out of the body
        ''' entirely rather than sent as an empty element. Order 0 keeps it ahead of the payload.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Order 1 places the device payload after the Login. When it is Nothing it is omitted from
        ''' the message, just like the Login.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public mg As MGWS
        
        ''' <summary>
        ''' Leaves both fields Nothing, so callers using this constructor must assign them before
        ''' the body is serialized, or both members are omitted.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores both arguments exactly as given, without null checks or copies. The same objects
        ''' are what get serialized.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal mg As MGWS)
            MyBase.New
            Me.data = data
            Me.mg = mg
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.timeservice.example/Velbefen"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class InsertIAuftragsZeitenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' For an array member, Nothing omits the element. A zero-length array is not the default
        ''' value, so it is written as an empty element, and the two reach the service differently.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lIAZ() As IAuftragsZeiten
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the caller's array reference itself, not a copy. Changes the caller makes to that
        ''' array before the message is serialized appear in the sent body.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal lIAZ() As IAuftragsZeiten)
            MyBase.New
            Me.data = data
            Me.lIAZ = lIAZ
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.timeservice.example/Velbefen"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class InsertKostenstellenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Same rule as the other array bodies: Nothing drops the element, while an empty array is
        ''' sent as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lKost() As Kostenstelle
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The Kostenstelle array is stored by reference, so the caller should not reuse or modify
        ''' it until the call has been serialized.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal lKost() As Kostenstelle)
            MyBase.New
            Me.data = data
            Me.lKost = lKost
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.timeservice.example/Velbefen"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class InsertAZMsRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Holds the Arbeitszeitmodell entries sent after the Login. As with every field here,
        ''' omission on Nothing comes from EmitDefaultValue false.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lAZM() As Arbeitszeitmodell
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns both fields directly; passing Nothing for either one makes the serializer omit
        ''' that member.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal lAZM() As Arbeitszeitmodell)
            MyBase.New
            Me.data = data
            Me.lAZM = lAZM
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.timeservice.example/Velbefen"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class InsertHaendlerRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' A single Haendler object rather than an array, so one call carries exactly one item, or
        ''' none when this is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ha As Haendler
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Direct assignment of the Login and the Haendler, with no validation.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal ha As Haendler)
            MyBase.New
            Me.data = data
            Me.ha = ha
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.timeservice.example/Velbefen"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class InsertMessprotokolRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' One Messprotokoll per call. A Nothing value yields a body containing only the Login
        ''' element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public mp As Messprotokoll
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the Login and the Messprotokoll as passed. The serializer reads them when the
        ''' message is built.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal mp As Messprotokoll)
            MyBase.New
            Me.data = data
            Me.mp = mp
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.timeservice.example/Velbefen"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class InsertChecklistenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Single Checklisten payload at Order 1. Renaming this field changes the serialized
        ''' element name unless a Name is set on the attribute.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public cln As Checklisten
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal data As Login, ByVal cln As Checklisten)
            MyBase.New
            Me.data = data
            Me.cln = cln
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.timeservice.example/Velbefen"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class InsertVorlageRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The field name matches its type name, which Visual Basic allows. The data member element
        ''' takes the field name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public vorlage As Vorlage
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameter shadows the Vorlage type name inside this constructor; Me.vorlage refers
        ''' to the field.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal vorlage As Vorlage)
            MyBase.New
            Me.data = data
            Me.vorlage = vorlage
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.timeservice.example/Velbefen"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class InsertExportZeitenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Array of ZeitE entries. An empty array still produces an element, while Nothing removes
        ''' it from the message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public exportZ() As ZeitE
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The exportZ array is kept by reference, as in the other array bodies.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal exportZ() As ZeitE)
            MyBase.New
            Me.data = data
            Me.exportZ = exportZ
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.timeservice.example/Velbefen"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class InsertKontaktRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Single Kontakt payload. The field name matches its type name, as with vorlage, and the
        ''' element is omitted when it is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public kontakt As Kontakt
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the Login and the Kontakt unchanged; the parameter name shadows the Kontakt type
        ''' inside the constructor.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal kontakt As Kontakt)
            MyBase.New
            Me.data = data
            Me.kontakt = kontakt
        End Sub
    End Class
End Namespace
