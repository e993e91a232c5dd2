' Defines the request bodies that each pair a Login with one record to insert, so that a service
' call sends the credentials and the payload as one serialized message. Every class here has the
' same shape. The Login field is written first (Order 0) and the record second (Order 1). Both
' fields are left out of the output when they are Nothing, because EmitDefaultValue is false. No
' constructor checks its arguments, so a body that lacks either part still serializes, only
' without that element.
Namespace VelbefenService

    ''' <summary>
    ''' Client and service must use the same contract namespace for these members. Elements from
    ''' another namespace are not matched, and the fields stay Nothing after deserialization.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projectspace.example/Velbefen")>  _
    Public Class InsertAusloeseRequestBody

        ''' <summary>
        ''' Order 0 makes the credentials come before the record in the XML. Every body in this
        ''' namespace puts the same Login type in this position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login

        ''' <summary>
        ''' Because EmitDefaultValue is false, a Nothing here drops the aus element from the message
        ''' instead of writing it as nil. The receiver then sees the record as absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public aus As Ausloese

        ''' <summary>
        ''' Leaves both data and aus as Nothing. Assign both before sending, because an unset field
        ''' disappears from the message without any error.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Assigns the arguments directly, with no validation. Passing Nothing for either argument
        ''' produces a body that lacks that element.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal aus As Ausloese)
            MyBase.New
            ' Me. is required because the parameters have the same names as the fields. Without
            ' it, each parameter would be assigned to itself and the field would stay Nothing.
            Me.data = data
            Me.aus = aus
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projectspace.example/Velbefen")>  _
    Public Class InsertFahrtkostenRequestBody

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login

        ''' <summary>
        ''' Holds the Fahrtkosten record. It is serialized after the Login, and it is omitted when
        ''' Nothing, as in the other bodies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public fk As Fahrtkosten

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Pairs the credentials with a Fahrtkosten record. The argument order matches the
        ''' serialization order.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal fk As Fahrtkosten)
            MyBase.New
            Me.data = data
            Me.fk = fk
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projectspace.example/Velbefen")>  _
    Public Class InsertMaschineRequestBody

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login

        ''' <summary>
        ''' Holds the Maschine record to insert. Like every payload field here, it sits at Order 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ma As Maschine

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Stores both references unchanged. A Nothing ma gives a message that carries only the
        ''' Login.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal ma As Maschine)
            MyBase.New
            Me.data = data
            Me.ma = ma
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projectspace.example/Velbefen")>  _
    Public Class InsertTerminartRequestBody

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login

        ''' <summary>
        ''' Holds the Terminart record. Order 1 keeps it behind the credentials.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ta As Terminart

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Fills data and ta directly. Neither argument is checked here.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal ta As Terminart)
            MyBase.New
            Me.data = data
            Me.ta = ta
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projectspace.example/Velbefen")>  _
    Public Class InsertAnfahrtRequestBody

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login

        ''' <summary>
        ''' Holds the Anfahrt record. It is omitted from the message when left Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public anf As Anfahrt

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Stores both arguments as given. The Login always comes first in the signature and in the
        ''' XML.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal anf As Anfahrt)
            MyBase.New
            Me.data = data
            Me.anf = anf
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projectspace.example/Velbefen")>  _
    Public Class InsertKFZRequestBody

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login

        ''' <summary>
        ''' The field kfz and its type KFZ differ only in case. Inside this class the bare name
        ''' therefore needs care when code is added.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public kfz As KFZ

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal data As Login, ByVal kfz As KFZ)
            MyBase.New
            Me.data = data
            ' Me.kfz targets the field. The bare name kfz in this constructor resolves to the
            ' parameter.
            Me.kfz = kfz
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projectspace.example/Velbefen")>  _
    Public Class InsertADGruppeRequestBody

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login

        ''' <summary>
        ''' Holds the Adressgruppen record. The field name adgr is what appears as the element name
        ''' in the message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public adgr As Adressgruppen

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Assigns the credentials and the Adressgruppen record without validation.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal adgr As Adressgruppen)
            MyBase.New
            Me.data = data
            Me.adgr = adgr
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projectspace.example/Velbefen")>  _
    Public Class InsertProfilRequestBody

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login

        ''' <summary>
        ''' Holds the Profil record at Order 1. A Nothing here leaves the body with the Login only.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public pro As Profil

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Stores the credentials and the Profil record as passed in.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal pro As Profil)
            MyBase.New
            Me.data = data
            Me.pro = pro
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projectspace.example/Velbefen")>  _
    Public Class InsertTextbausteinRequestBody

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login

        ''' <summary>
        ''' Holds the Textbaustein record. Like the others, it is written after the Login and
        ''' skipped when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public tb As Textbaustein

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Assigns both fields directly. A missing Login is not caught here and only shows as an
        ''' absent element.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal tb As Textbaustein)
            MyBase.New
            Me.data = data
            Me.tb = tb
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projectspace.example/Velbefen")>  _
    Public Class InsertMobilesGeraetRequestBody

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login

        ''' <summary>
        ''' Holds the MobilesGe record. The element name on the wire is mg, taken from the field and
        ''' not from the type.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public mg As MobilesGe

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Pairs the credentials with a MobilesGe record. As in every body here, both arguments may
        ''' be Nothing and are stored as given.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal mg As MobilesGe)
            MyBase.New
            Me.data = data
            Me.mg = mg
        End Sub
    End Class
End Namespace
