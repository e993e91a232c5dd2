' Defines eleven data-contract types whose names tie each to a delete operation, and each pairs a
' Login value with one record of another type. A caller fills an instance through the two-argument
' constructor or by setting the public fields, and the DataContractSerializer then reads those
' fields to build the XML. In every type the Login member is written first and the record second,
' as the Order values fix. Neither member is checked, and a member left as Nothing is left out of
' the XML. The types share no state and call nothing but their base constructor.
Option Strict On
Option Explicit On


Namespace VelbefenService
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members, and EditorBrowsable Advanced
    ''' hides the type from default IntelliSense lists. The DataContract namespace must match the
    ''' one the other side expects, or the members are not matched when the XML is read.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteAZMUSTdRequestBody
        
        ''' <summary>
        ''' Order 0 puts this element first in the serialized body. With EmitDefaultValue false, a
        ''' Nothing value produces no element at all, so the receiver sees it as absent rather than
        ''' nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Order 1 places the record after the Login element, and the serializer writes and reads
        ''' elements in this sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public uStd As UeberStunden
        
        ''' <summary>
        ''' The serializer can build the object without this constructor, but code that creates an
        ''' empty body and sets the fields afterwards depends on it.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores both arguments as given, with no null checks. Passing Nothing for either one
        ''' gives a body whose XML lacks that element.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal uStd As UeberStunden)
            MyBase.New
            Me.data = data
            Me.uStd = uStd
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteAZMRequestBody
        
        ''' <summary>
        ''' The same Order and EmitDefaultValue settings as the other bodies apply here. The field
        ''' names (data, azm) become the element names, so renaming a field changes the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public azm As Arbeitszeitmodell
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The two-argument form fills both members at once, and the result is the same as the
        ''' parameterless constructor followed by two field assignments.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal azm As Arbeitszeitmodell)
            MyBase.New
            Me.data = data
            Me.azm = azm
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteKostenstelleRequestBody
        
        ''' <summary>
        ''' Login comes first here as in each other body, so a receiver that checks elements in
        ''' order finds the login before the record.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public k As Kostenstelle
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The field k takes the Kostenstelle value exactly as passed.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal k As Kostenstelle)
            MyBase.New
            Me.data = data
            Me.k = k
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteAusloeseRequestBody
        
        ''' <summary>
        ''' Order 0 is the first position in this contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public aus As Ausloese
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets both members from the arguments, and a Nothing argument is stored without change.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal aus As Ausloese)
            MyBase.New
            Me.data = data
            Me.aus = aus
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteFahrtkostenRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The element name in the XML is fk, taken from the field name, because no Name is set on
        ''' the DataMember.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public fk As Fahrtkosten
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Either argument may be Nothing; the serializer then leaves that element out.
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
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteMaschineRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' Order 1 is the second and last element of this contract, following the Login element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ma As Maschine
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Holds the Login and the Maschine record side by side, with no check on either argument.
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
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteTerminartRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The field ta gives the element name ta, and the Order setting places it after the Login
        ''' element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ta As Terminart
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Same pattern as every other body: two field assignments after the base constructor.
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
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteAnfahrtRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The field anf is serialized under that name, in the second position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public anf As Anfahrt
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Both parameters go straight into the public fields, which remain writable afterwards.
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
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteKFZRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The field kfz and its type KFZ differ only in case, which Visual Basic resolves by
        ''' context. The element name is kfz.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public kfz As KFZ
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Me.kfz selects the field, while the unqualified kfz here is the parameter, so the
        ''' assignment copies the argument into the field.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal kfz As KFZ)
            MyBase.New
            Me.data = data
            Me.kfz = kfz
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteADGruppeRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The field adgr holds an Adressgruppen value and is written after the Login element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public adgr As Adressgruppen
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the Login and the Adressgruppen argument without any checks.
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
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service-host.example/Velbefen")>  _
    Public Class DeleteProfilRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public data As Login
        
        ''' <summary>
        ''' The Profil record is the second element, and with EmitDefaultValue false it is left out
        ''' when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public pro As Profil
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' As in the other bodies, nothing is checked here, so the caller supplies both values.
        ''' </summary>
        Public Sub New(ByVal data As Login, ByVal pro As Profil)
            MyBase.New
            Me.data = data
            Me.pro = pro
        End Sub
    End Class
    
End Namespace
