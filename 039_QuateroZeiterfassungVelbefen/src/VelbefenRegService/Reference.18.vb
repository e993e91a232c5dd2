' Defines eleven message-body classes that the data contract serializer writes as XML in one
' shared namespace; each body holds a Login first and an array of one record type second, and
' nothing else. A caller either sets the public fields after the parameterless constructor or
' passes both values to the two-argument constructor; neither path checks or copies anything.
' Every field skips default values, so a field left as Nothing is left out of the message rather
' than written as an empty element, and the Order values keep the Login element ahead of the
' array.
Option Strict On
Option Explicit On


Namespace VelbefenRegService
    
    ''' <summary>
    ''' The debugger steps over this type's members, and the editor may hide it from ordinary
    ''' completion lists. The DataContract namespace is part of every XML element name the
    ''' serializer writes and expects, so changing it on one body changes that body's wire format.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registry-portal.example/Registrierung")>  _
    Public Class InsertLSHaendlerRequestBody
        
        ''' <summary>
        ''' Order 0 puts this element first; with EmitDefaultValue false, a login left as Nothing
        ''' produces no element at all.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Order 1 places this after the login. An empty array is not a default value, so it is
        ''' still written as an empty element; only Nothing is dropped.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA As Haendler()
        
        ''' <summary>
        ''' Leaves both fields Nothing; a body sent without setting them serializes with neither
        ''' element.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the caller's array reference itself, so changes the caller makes to its elements
        ''' before serialization appear in the output.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As Haendler)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    ''' <summary>
    ''' The array element type here is an interface, so the serializer must know the concrete
    ''' runtime type of every object placed in the array in order to write it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registry-portal.example/Registrierung")>  _
    Public Class InsertLSImportierteArbeitszeitenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Only a Nothing array is omitted; an array that contains Nothing entries is still
        ''' written, one entry per slot.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA As IAuftragsZeiten()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Both arguments are kept exactly as given, with no null or length check.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As IAuftragsZeiten)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    ''' <summary>
    ''' Example: New InsertLSImportWARequestBody(log, Nothing) yields a message holding only the
    ''' login element, because the Nothing array is skipped.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registry-portal.example/Registrierung")>  _
    Public Class InsertLSImportWARequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Order 1 keeps this element after the login, as in every other body in this namespace.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA As Import_WochenAbweichung()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal lA() As Import_WochenAbweichung)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    ''' <summary>
    ''' The XML element order follows the Order values, not the declaration order, so rearranging
    ''' the two fields in the class does not change the message.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registry-portal.example/Registrierung")>  _
    Public Class InsertLSImportTARequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA As Import_TagesAbweichung()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Same two-step assignment as the other bodies; the constructor adds no behaviour beyond
        ''' setting the fields.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As Import_TagesAbweichung)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    ''' <summary>
    ''' The layout matches the other bodies; only the element type of the array differs.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registry-portal.example/Registrierung")>  _
    Public Class InsertLSKFZRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA As KFZ()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameter form lA() As KFZ is equivalent to lA As KFZ(). The parameters shadow the
        ''' fields, which is why each assignment needs the Me qualifier on its left side.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As KFZ)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    ''' <summary>
    ''' Same shape and namespace as the bodies above, with Kontakt as the array element type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registry-portal.example/Registrierung")>  _
    Public Class InsertLSKontakteRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA As Kontakt()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The array is shared with the caller, not copied, as in every constructor here.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As Kontakt)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    ''' <summary>
    ''' This body takes Kostenstelle records, while InsertLSImportKostenstelleRequestBody below
    ''' takes KoStI records; the two element types differ, so one body's array cannot be assigned to
    ''' the other's.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registry-portal.example/Registrierung")>  _
    Public Class InsertLSKostenstellenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA As Kostenstelle()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal lA() As Kostenstelle)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    ''' <summary>
    ''' Same login-then-array layout, with KoStI as the element type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registry-portal.example/Registrierung")>  _
    Public Class InsertLSImportKostenstelleRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA As KoStI()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal lA() As KoStI)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    ''' <summary>
    ''' The layout matches the other bodies, with Kunde as the array element type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registry-portal.example/Registrierung")>  _
    Public Class InsertLSKundenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' With Option Strict On, only a Kunde array, or an array of a type derived from Kunde, can
        ''' be assigned here without an explicit conversion.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA As Kunde()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal lA() As Kunde)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    ''' <summary>
    ''' Same pattern, with Maschine as the array element type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registry-portal.example/Registrierung")>  _
    Public Class InsertLSMaschinenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA As Maschine()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal lA() As Maschine)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    ''' <summary>
    ''' This is the last body in the namespace, with Messprotokoll records as the array element
    ''' type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registry-portal.example/Registrierung")>  _
    Public Class InsertLSMessprotokolleRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA As Messprotokoll()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' As in the other bodies, passing Nothing for either argument omits that element from the
        ''' serialized message instead of raising an error.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As Messprotokoll)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
End Namespace
