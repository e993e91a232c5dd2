' Defines the message-body types for insert calls to a registration service, one class per call.
' Each body pairs a Login in the first position with the data to insert in the second, either a
' single object or an array. The serializer writes these classes as data contracts in the
' namespace on each class, and the Order values fix the element order on the wire. The
' parameterless constructor lets callers fill the fields one at a time, and the two-argument
' constructor sets both fields in one step.
Namespace VelbefenRegService
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members, and EditorBrowsable Advanced
    ''' hides the type from default IntelliSense lists. The DataContract namespace must match the
    ''' namespace the service expects, or the service will not recognize the elements.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registrierdienst.example/Registrierung")>  _
    Public Class InsertBenutzerRequestBody
        
        ''' <summary>
        ''' Order 0 puts the login element before the payload. EmitDefaultValue false means a log
        ''' left as Nothing is left out of the message rather than written as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' With Order 1, ben follows log. For example, New(someLogin, Nothing) produces a body that
        ''' holds only the log element, because the null ben is not emitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ben As RABenutzer
        
        ''' <summary>
        ''' Leaves both fields as Nothing, so both would be left out of the message until they are
        ''' assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given references as they are. Later changes to the passed objects show up in
        ''' this body until it is serialized.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal ben As RABenutzer)
            MyBase.New
            Me.log = log
            Me.ben = ben
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registrierdienst.example/Registrierung")>  _
    Public Class InsertProfilRequestBody
        
        ''' <summary>
        ''' Same login-first layout as the other bodies. Keeping Order 0 here keeps the element
        ''' sequence the service side expects.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' The profile payload sits at Order 1. It is left out of the message while it is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public profil As RAProfil
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the two fields in declaration order. No argument is checked, so Nothing
        ''' arguments are stored and later left out of the message.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal profil As RAProfil)
            MyBase.New
            Me.log = log
            Me.profil = profil
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registrierdienst.example/Registrierung")>  _
    Public Class InsertNotizRequestBody
        
        ''' <summary>
        ''' The login field again leads the body so the payload follows it in the serialized order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Holds an array, so several notes can travel in one call. An array set to Nothing is left
        ''' out of the message, while an empty array is still written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public notiz() As Notiz
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arrays are reference types, so this stores the caller's array itself, not a copy.
        ''' Changing its elements before the call changes what is sent.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal notiz() As Notiz)
            MyBase.New
            Me.log = log
            Me.notiz = notiz
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registrierdienst.example/Registrierung")>  _
    Public Class InsertAdressgruppeRequestBody
        
        ''' <summary>
        ''' Order 0 keeps the login ahead of the address-group payload.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ag As RAAdressgruppe
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets both fields directly, so arguments passed as Nothing stay Nothing and are left out
        ''' of the message.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal ag As RAAdressgruppe)
            MyBase.New
            Me.log = log
            Me.ag = ag
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registrierdienst.example/Registrierung")>  _
    Public Class InsertLSAdressenRequestBody
        
        ''' <summary>
        ''' Same login field as the other bodies; with EmitDefaultValue false it disappears from the
        ''' message when unset.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' The payload field is named lA here and in the list bodies below, each with its own
        ''' element type. Renaming it would change the element name on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Adresse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps a reference to the passed address array, so the caller should not change it before
        ''' the request is sent.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As Adresse)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registrierdienst.example/Registrierung")>  _
    Public Class InsertLSAdressgruppenRequestBody
        
        ''' <summary>
        ''' Login first, as in every body in this namespace.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' This lA holds an array of Adressgruppen, unlike the single RAAdressgruppe carried by
        ''' InsertAdressgruppeRequestBody.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Adressgruppen
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal lA() As Adressgruppen)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registrierdienst.example/Registrierung")>  _
    Public Class InsertLSAnfahrtenRequestBody
        
        ''' <summary>
        ''' Order 0 places the login element before the array of Anfahrt items.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Anfahrt
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores both references unchanged. A Nothing array is left out of the message, which
        ''' differs from sending a zero-length one.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As Anfahrt)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registrierdienst.example/Registrierung")>  _
    Public Class InsertLSArbeitszeitmodelleRequestBody
        
        ''' <summary>
        ''' Login first, payload second, matching the other list bodies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Arbeitszeitmodell
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Shares the caller's array of Arbeitszeitmodell items instead of copying it.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As Arbeitszeitmodell)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registrierdienst.example/Registrierung")>  _
    Public Class InsertLSArtikelRequestBody
        
        ''' <summary>
        ''' Order 0 keeps the login ahead of the article list.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Artikel
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the article array by reference. Elements added or changed by the caller after
        ''' this call are still sent.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As Artikel)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registrierdienst.example/Registrierung")>  _
    Public Class InsertLSAuftragsartikelRequestBody
        
        ''' <summary>
        ''' The login element comes first, before the ArtikelBestell items.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As ArtikelBestell
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Both fields come straight from the arguments, with no validation or copying.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As ArtikelBestell)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registrierdienst.example/Registrierung")>  _
    Public Class InsertLSAufgabenRequestBody
        
        ''' <summary>
        ''' Same login field and omission rule as the other bodies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Aufgabe
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the task array by reference. Leaving it as Nothing leaves the payload element out
        ''' of the message entirely.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal lA() As Aufgabe)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
End Namespace
