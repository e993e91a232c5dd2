' Holds one Wert string as an anonymous type in the KDAusstattung_Warenkorb namespace, with no
' XmlRoot. The string is written as a single Wert child element and left out when it is Nothing.
Imports System.Xml.Serialization

<System.Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.vendor.example/KDAusstattung_Warenkorb/")> _
Public Class KDAusstattungWarenkorbZeilenWerte
    Private wertField As String

    Public Property Wert() As String
        Get
            Return Me.wertField
        End Get
        Set(ByVal Value As String)
            Me.wertField = Value
        End Set
    End Property
End Class
