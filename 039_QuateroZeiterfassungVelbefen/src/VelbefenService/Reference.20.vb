Option Strict On
Option Explicit On


Namespace VelbefenService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.zeitdienst.example/Zeitdienst")>  _
    Partial Public Class GetEvrovanPersonalRequestBody
        
        '''<summary>
        '''Die Form von GetEvrovanPersonalRequestBody
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        '''<summary>
        '''Die Form von GetEvrovanPersonalRequestBody
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lIDs As ArrayOfInt
        
        '''<summary>
        '''Initialisiert eine neue Instanz der <see cref="GetEvrovanPersonalRequestBody"></see>-Klasse.
        '''</summary>
        Public Sub New()
            ' Both fields stay Nothing until assigned. With EmitDefaultValue false, unset members
            ' are left out of the message instead of being sent as empty elements.
            MyBase.New
        End Sub
        
        '''<summary>
        '''Initialisiert eine neue Instanz der <see cref="GetEvrovanPersonalRequestBody"></see>-Klasse.
        '''</summary>
        Public Sub New(ByVal data As Login, ByVal lIDs As ArrayOfInt)
            MyBase.New
            ' Nothing is not rejected here. A missing login is simply left out of the serialized
            ' body.
            Me.data = data
            ' Order 1 serializes the ID list after the login element, whatever the order of these
            ' assignments.
            Me.lIDs = lIDs
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.zeitdienst.example/Zeitdienst")>  _
    Partial Public Class GetEvrovanAZMRequestBody
        
        '''<summary>
        '''Die Form von GetEvrovanAZMRequestBody
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        '''<summary>
        '''Die Form von GetEvrovanAZMRequestBody
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lIDs As ArrayOfInt
        
        '''<summary>
        '''Initialisiert eine neue Instanz der <see cref="GetEvrovanAZMRequestBody"></see>-Klasse.
        '''</summary>
        Public Sub New()
            ' Leaves login and IDs as Nothing. Both must be set before sending, or they are
            ' omitted.
            MyBase.New
        End Sub
        
        '''<summary>
        '''Initialisiert eine neue Instanz der <see cref="GetEvrovanAZMRequestBody"></see>-Klasse.
        '''</summary>
        Public Sub New(ByVal data As Login, ByVal lIDs As ArrayOfInt)
            MyBase.New
            Me.data = data
            ' A Nothing list is left out of the message rather than sent as an empty list.
            Me.lIDs = lIDs
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.zeitdienst.example/Zeitdienst")>  _
    Partial Public Class GetEvrovanKostenstelleRequestBody
        
        '''<summary>
        '''Die Form von GetEvrovanKostenstelleRequestBody
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        '''<summary>
        '''Die Form von GetEvrovanKostenstelleRequestBody
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lIDs() As KoStI
        
        '''<summary>
        '''Initialisiert eine neue Instanz der <see cref="GetEvrovanKostenstelleRequestBody"></see>-Klasse.
        '''</summary>
        Public Sub New()
            ' Both fields stay Nothing here. Because EmitDefaultValue is false, a body sent
            ' without setting them carries neither the login nor any IDs.
            MyBase.New
        End Sub
        
        '''<summary>
        '''Initialisiert eine neue Instanz der <see cref="GetEvrovanKostenstelleRequestBody"></see>-Klasse.
        '''</summary>
        Public Sub New(ByVal data As Login, ByVal lIDs() As KoStI)
            ' The KoStI array may be Nothing or empty. Neither case is checked here, and a Nothing
            ' array is dropped from the message.
            MyBase.New
            Me.data = data
            ' The array is stored by reference, not copied, so changing its elements after
            ' construction changes what this request sends. Unlike the other request bodies, these
            ' IDs go out as a bare KoStI array rather than inside an ArrayOfInt.
            Me.lIDs = lIDs
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.zeitdienst.example/Zeitdienst")>  _
    Partial Public Class GetEvrovanBaustDatenRequestBody
        
        '''<summary>
        '''Die Form von GetEvrovanBaustDatenRequestBody
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        '''<summary>
        '''Die Form von GetEvrovanBaustDatenRequestBody
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lIDs As ArrayOfString
        
        '''<summary>
        '''Initialisiert eine neue Instanz der <see cref="GetEvrovanBaustDatenRequestBody"></see>-Klasse.
        '''</summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''Initialisiert eine neue Instanz der <see cref="GetEvrovanBaustDatenRequestBody"></see>-Klasse.
        '''</summary>
        Public Sub New(ByVal data As Login, ByVal lIDs As ArrayOfString)
            ' Neither argument is validated. Both are stored as given and serialized login first,
            ' IDs second.
            MyBase.New
            Me.data = data
            ' Construction-site IDs are strings in an ArrayOfString, so the integer ID lists used
            ' by the other requests cannot be passed here directly.
            Me.lIDs = lIDs
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.zeitdienst.example/Zeitdienst")>  _
    Partial Public Class GetEvrovanWochenIntRequestBody
        
        '''<summary>
        '''Die Form von GetEvrovanWochenIntRequestBody
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        '''<summary>
        '''Die Form von GetEvrovanWochenIntRequestBody
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lIDs As ArrayOfInt
        
        '''<summary>
        '''Initialisiert eine neue Instanz der <see cref="GetEvrovanWochenIntRequestBody"></see>-Klasse.
        '''</summary>
        Public Sub New()
            ' Leaves login and IDs as Nothing. Both must be set before sending, or they are
            ' omitted.
            MyBase.New
        End Sub
        
        '''<summary>
        '''Initialisiert eine neue Instanz der <see cref="GetEvrovanWochenIntRequestBody"></see>-Klasse.
        '''</summary>
        Public Sub New(ByVal data As Login, ByVal lIDs As ArrayOfInt)
            MyBase.New
            Me.data = data
            ' A Nothing list is left out of the message rather than sent as an empty list.
            Me.lIDs = lIDs
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.zeitdienst.example/Zeitdienst")>  _
    Partial Public Class GetEvrovanTagesAbwRequestBody
        
        '''<summary>
        '''Die Form von GetEvrovanTagesAbwRequestBody
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        '''<summary>
        '''Die Form von GetEvrovanTagesAbwRequestBody
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lIDs As ArrayOfInt
        
        '''<summary>
        '''Initialisiert eine neue Instanz der <see cref="GetEvrovanTagesAbwRequestBody"></see>-Klasse.
        '''</summary>
        Public Sub New()
            ' Leaves login and IDs as Nothing. Both must be set before sending, or they are
            ' omitted.
            MyBase.New
        End Sub
        
        '''<summary>
        '''Initialisiert eine neue Instanz der <see cref="GetEvrovanTagesAbwRequestBody"></see>-Klasse.
        '''</summary>
        Public Sub New(ByVal data As Login, ByVal lIDs As ArrayOfInt)
            MyBase.New
            Me.data = data
            ' A Nothing list is left out of the message rather than sent as an empty list.
            Me.lIDs = lIDs
        End Sub
    End Class
    
End Namespace
