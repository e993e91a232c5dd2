' Serializable request bodies for the update and insert calls of a registration service. Each
' class puts a Login in serialized position 0, followed by the data for that call. A caller fills
' an instance, either through the full constructor or by setting its public fields after the empty
' one, and the data-contract serializer then writes those fields as elements in ascending Order
' under one shared namespace. The classes share no state and call no code, and their constructors
' only store the references they are given.
Option Strict On
Option Explicit On


Imports System.Runtime.Serialization

Namespace VelbefenRegService
    
    ''' <summary>
    ''' Every class carries the same four attributes. DebuggerStepThrough makes the debugger step
    ''' over these members, EditorBrowsable Advanced hides the type from default IntelliSense lists,
    ''' and DataContract makes the serializer use only the members marked DataMember.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Registrierung")>  _
    Public Class UpdateBenutzerRequestBody
        
        ''' <summary>
        ''' Order 0 puts the login element first. A receiver that checks element sequence rejects a
        ''' message whose elements arrive in any other order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' EmitDefaultValue false means that if this is Nothing, no element is written at all,
        ''' rather than an element marked nil. The receiver then sees a missing element and not an
        ''' explicit empty value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ben As RABenutzer
        
        ''' <summary>
        ''' The empty constructor leaves both fields Nothing, so a body built this way and sent
        ''' unchanged carries no elements at all.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The arguments are stored as they are, with no null check. Passing Nothing here simply
        ''' drops that element from the serialized message.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal ben As RABenutzer)
            MyBase.New
            Me.log = log
            Me.ben = ben
        End Sub
    End Class
    
    ''' <summary>
    ''' This class has the same shape as the one above: the login at Order 0 and the settings object
    ''' at Order 1.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Registrierung")>  _
    Public Class UpdateEinstellungenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public einst As RAEinstellung
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Nothing is validated here. Any missing argument is caught, if at all, only by the
        ''' receiving side.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal einst As RAEinstellung)
            MyBase.New
            Me.log = log
            Me.einst = einst
        End Sub
    End Class
    
    ''' <summary>
    ''' This class carries an array rather than a single object, so one call can send several Notiz
    ''' entries after the login.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Registrierung")>  _
    Public Class UpdateNotizRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' An array field with EmitDefaultValue false behaves in two ways. If it is Nothing, the
        ''' element disappears. If it has zero length, an element with no items is still written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public notiz() As Notiz
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigning an array stores a reference and does not copy it. Changes the caller makes to
        ''' the array before serialization therefore show up in the message.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal notiz() As Notiz)
            MyBase.New
            Me.log = log
            Me.notiz = notiz
        End Sub
    End Class
    
    ''' <summary>
    ''' This class is the plural counterpart of InsertUpdateHistorieRequestBody: it sends an array
    ''' of UpdateHis, where that class sends a single one.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Registrierung")>  _
    Public Class UpdateHistorieRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' If this array is Nothing, it is omitted, and the request holds only the login element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public uh() As UpdateHis
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal uh() As UpdateHis)
            MyBase.New
            Me.log = log
            Me.uh = uh
        End Sub
    End Class
    
    ''' <summary>
    ''' The payload is a Benutzer object, which is a different type from the RABenutzer used in
    ''' UpdateBenutzerRequestBody.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Registrierung")>  _
    Public Class UpdateLSBenutzerRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Only the position and the omission rule are fixed here: the element is written second,
        ''' and only when it is set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public b As Benutzer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal b As Benutzer)
            MyBase.New
            Me.log = log
            Me.b = b
        End Sub
    End Class
    
    ''' <summary>
    ''' This class has the same two-field pattern, with an RAAdressgruppe as the payload.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Registrierung")>  _
    Public Class UpdateAdressgruppeRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' This field is written as the second element after the login, and it is left out when it
        ''' is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ag As RAAdressgruppe
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal ag As RAAdressgruppe)
            MyBase.New
            Me.log = log
            Me.ag = ag
        End Sub
    End Class
    
    ''' <summary>
    ''' This class carries a whole array of Anwdaten, which sets it apart from
    ''' InsertKundeRequestBody with its single Anwdaten.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Registrierung")>  _
    Public Class UpdateKundenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' Renaming this field changes the serialized element name, because DataMember takes its
        ''' name from the field. Both ends must then agree on the new name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public lKunde() As Anwdaten
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal lKunde() As Anwdaten)
            MyBase.New
            Me.log = log
            Me.lKunde = lKunde
        End Sub
    End Class
    
    ''' <summary>
    ''' This class sends one UpdateHis, where UpdateHistorieRequestBody sends an array.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Registrierung")>  _
    Public Class InsertUpdateHistorieRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' This is the second element of the message, and it is omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public uh As UpdateHis
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal uh As UpdateHis)
            MyBase.New
            Me.log = log
            Me.uh = uh
        End Sub
    End Class
    
    ''' <summary>
    ''' This class has the same shape as UpdateKundenRequestBody, but it holds a single Anwdaten
    ''' instead of an array.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Registrierung")>  _
    Public Class InsertKundeRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        ''' <summary>
        ''' If this is Nothing, the request carries only the login.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public kunde As Anwdaten
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal log As Login, ByVal kunde As Anwdaten)
            MyBase.New
            Me.log = log
            Me.kunde = kunde
        End Sub
    End Class
    
    ''' <summary>
    ''' This is the largest body here. It sends fourteen members in one message: a login, a
    ''' Benutzer, an Arbeitszeitmodell, and eleven arrays.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Registrierung")>  _
    Public Class InsertLSBenutzerDataRequestBody
        
        ''' <summary>
        ''' The login stays at Order 0 here, just as in every other body. The remaining members
        ''' follow at Orders 1 through 13.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ben As Benutzer
        
        ''' <summary>
        ''' Orders here run without gaps from 0 to 13. Inserting a new member in the middle means
        ''' renumbering the members after it, which changes the element sequence the receiver
        ''' expects.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public lF() As Feiertag
        
        ''' <summary>
        ''' This is a single object among the arrays. Its element is written fourth, at Order 3, and
        ''' only when it is set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public az As Arbeitszeitmodell
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public lK() As Kostenstelle
        
        ''' <summary>
        ''' Each array member can be left Nothing independently. For example, leaving this array and
        ''' the one at Order 9 unset makes the message contain twelve elements instead of fourteen.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public lEinst() As Einstellungen
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public lP() As Profil
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public lAG() As Adressgruppen
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public lM() As Maschine
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public lT() As Terminart
        
        ''' <summary>
        ''' Order 10 puts this element after the Terminart array and before the Anfahrt array.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public lZ() As Zulage
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public lA() As Anfahrt
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public lKFZ() As KFZ
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public lH() As Haendler
        
        ''' <summary>
        ''' After this constructor, all fourteen fields are Nothing. The caller must set whichever
        ''' of them the call needs before sending.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameters follow the same sequence as the Order values, so the position of each
        ''' argument matches its serialized position.
        ''' </summary>
        Public Sub New(ByVal log As Login, ByVal ben As Benutzer, ByVal lF() As Feiertag, ByVal az As Arbeitszeitmodell, ByVal lK() As Kostenstelle, ByVal lEinst() As Einstellungen, ByVal lP() As Profil, ByVal lAG() As Adressgruppen, ByVal lM() As Maschine, ByVal lT() As Terminart, ByVal lZ() As Zulage, ByVal lA() As Anfahrt, ByVal lKFZ() As KFZ, ByVal lH() As Haendler)
            MyBase.New
            Me.log = log
            Me.ben = ben
            ' The arrays are stored by reference, here and in the eleven assignments that follow,
            ' so none of them is copied.
            Me.lF = lF
            Me.az = az
            Me.lK = lK
            Me.lEinst = lEinst
            Me.lP = lP
            Me.lAG = lAG
            Me.lM = lM
            Me.lT = lT
            Me.lZ = lZ
            Me.lA = lA
            Me.lKFZ = lKFZ
            ' The last assignment sets the Order 13 member, which is the final element written in
            ' the message.
            Me.lH = lH
        End Sub
    End Class
    
End Namespace
