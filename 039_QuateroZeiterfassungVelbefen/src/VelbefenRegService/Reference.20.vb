' Defines the data-contract request bodies for several insert and delete service calls, all under
' one shared contract namespace. Every class pairs a Login in the field log, serialized first at
' Order 0, with one call-specific payload serialized second at Order 1. The element order is
' therefore fixed as login then payload. Because every member sets EmitDefaultValue to false, a
' member left as Nothing is left out of the message instead of being written as a nil element.
' Each class has an empty constructor that leaves both members Nothing, and a two-argument
' constructor that stores both arguments as given.
Imports System.Runtime.Serialization

Namespace VelbefenRegService
    
    ''' <summary>
    ''' Request body for InsertLSUeberstunden, carrying an array of UeberStunden. The attributes
    ''' make the debugger step over its members and mark the type as advanced for editor member
    ''' lists.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service.example/Registrierung")>  _
    Public Class InsertLSUeberstundenRequestBody
        
        ''' <summary>
        ''' Order 0 puts this element before the payload; with EmitDefaultValue false, a Nothing
        ''' value removes the element from the message entirely.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Login
        
        ''' <summary>
        ''' Written after log. An empty array is not the default value, so it still produces an
        ''' element with no items, while Nothing omits the element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UeberStunden
        
        ''' <summary>
        ''' Leaves log and lA as Nothing, so the body serializes with neither element unless the
        ''' fields are assigned afterwards.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores both arguments without checks; Nothing is accepted for either and only causes
        ''' that element to be omitted.
        ''' </summary>
        Public Sub New(ByVal log As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Login, ByVal lA() As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UeberStunden)
            MyBase.New
            Me.log = log
            ' The caller's array reference is kept, not copied, so changes to that array before
            ' serialization appear in the request.
            Me.lA = lA
        End Sub
    End Class
    
    ''' <summary>
    ''' Same shape as InsertLSUeberstundenRequestBody, except the payload array holds Vorlage items.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service.example/Registrierung")>  _
    Public Class InsertLSVorlagenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Login
        
        ''' <summary>
        ''' Serialized after log because of Order 1; Nothing drops it, while an empty array is still
        ''' written as an element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Vorlage
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns both fields directly, so the body shares the passed Vorlage array rather than
        ''' holding its own copy.
        ''' </summary>
        Public Sub New(ByVal log As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Login, ByVal lA() As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Vorlage)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    ''' <summary>
    ''' Same login-then-array layout, with the payload typed as WochenAbweichung items.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service.example/Registrierung")>  _
    Public Class InsertLSWochenAbweichungenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Login
        
        ''' <summary>
        ''' Order 1 keeps this array after log in the XML, whatever order the fields are declared or
        ''' assigned in.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.WochenAbweichung
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' No validation happens here; a Nothing login is simply left out when the body is
        ''' serialized.
        ''' </summary>
        Public Sub New(ByVal log As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Login, ByVal lA() As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.WochenAbweichung)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    ''' <summary>
    ''' Request body pairing log with an array of ZeitE items, in the same two-member order as the
    ''' other Insert bodies.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service.example/Registrierung")>  _
    Public Class InsertLSExportZeitenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Login
        
        ''' <summary>
        ''' With EmitDefaultValue false, Nothing omits this element, which differs from sending an
        ''' empty ZeitE array.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.ZeitE
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the passed array reference, so the caller must not reuse the array for another
        ''' request before this one is serialized.
        ''' </summary>
        Public Sub New(ByVal log As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Login, ByVal lA() As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.ZeitE)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    ''' <summary>
    ''' Counterpart body carrying ZeitI items instead of ZeitE; its member names and order match the
    ''' ZeitE body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service.example/Registrierung")>  _
    Public Class InsertLSImportZeitenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Login
        
        ''' <summary>
        ''' Serialized second; because the member name is lA in every Insert body, only the element
        ''' type tells these payloads apart.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.ZeitI
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Direct assignment of both arguments, with no copying or checks.
        ''' </summary>
        Public Sub New(ByVal log As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Login, ByVal lA() As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.ZeitI)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    ''' <summary>
    ''' Login-then-array body whose payload holds Zulage items.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service.example/Registrierung")>  _
    Public Class InsertLSZulagenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Login
        
        ''' <summary>
        ''' Order 1 places this after log; a Nothing value leaves the element out of the message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lA() As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Zulage
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the login and the Zulage array exactly as passed.
        ''' </summary>
        Public Sub New(ByVal log As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Login, ByVal lA() As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Zulage)
            MyBase.New
            Me.log = log
            Me.lA = lA
        End Sub
    End Class
    
    ''' <summary>
    ''' Delete request body whose payload is a single ArrayOfInt object rather than an array of
    ''' records.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service.example/Registrierung")>  _
    Public Class DeleteKundenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Login
        
        ''' <summary>
        ''' This is one ArrayOfInt object, not a VB array, so Order 1 and EmitDefaultValue apply to
        ''' that object as a whole.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lKun As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.ArrayOfInt
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the login and the ArrayOfInt reference as given; passing Nothing for lKun omits
        ''' the element.
        ''' </summary>
        Public Sub New(ByVal log As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Login, ByVal lKun As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.ArrayOfInt)
            MyBase.New
            Me.log = log
            Me.lKun = lKun
        End Sub
    End Class
    
    ''' <summary>
    ''' Delete request body carrying an array of RABenutzer in lB after the login.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service.example/Registrierung")>  _
    Public Class DeleteBenutzerRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Login
        
        ''' <summary>
        ''' Named lB rather than lA, and the data member name follows the field, so this element is
        ''' named lB on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lB() As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.RABenutzer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns both fields without validation; the RABenutzer array reference is shared with
        ''' the caller.
        ''' </summary>
        Public Sub New(ByVal log As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Login, ByVal lB() As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.RABenutzer)
            MyBase.New
            Me.log = log
            Me.lB = lB
        End Sub
    End Class
    
    ''' <summary>
    ''' Delete request body carrying an array of UpdateHis in lUH after the login.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service.example/Registrierung")>  _
    Public Class DeleteUpdateHistorieRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Login
        
        ''' <summary>
        ''' Written second; Nothing drops the element, while an empty array is still sent as an
        ''' element with no items.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lUH() As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateHis
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the login and the UpdateHis array reference as given.
        ''' </summary>
        Public Sub New(ByVal log As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Login, ByVal lUH() As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.UpdateHis)
            MyBase.New
            Me.log = log
            Me.lUH = lUH
        End Sub
    End Class
    
    ''' <summary>
    ''' Delete request body carrying one RAProfil instead of a collection.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.service.example/Registrierung")>  _
    Public Class DeleteProfilRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Login
        
        ''' <summary>
        ''' A single RAProfil, not an array; it still follows log in element order, and Nothing
        ''' omits it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public profil As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.RAProfil
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the login and profile directly, so both remain the caller's objects.
        ''' </summary>
        Public Sub New(ByVal log As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Login, ByVal profil As Global.Quatero.Zeiterfassung.Velbefen.VelbefenRegService.RAProfil)
            MyBase.New
            Me.log = log
            Me.profil = profil
        End Sub
    End Class
    
End Namespace
