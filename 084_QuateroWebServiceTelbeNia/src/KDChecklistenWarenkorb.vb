''' <summary>
''' Maps the root element KDChecklistenWarenkorb in the KDChecklisten_Warenkorb namespace for
''' XmlSerializer. It holds an AnlageID, a Bezeichnung and any number of KDChecklisteWarenkorb
''' entries, each of which carries its own Zeilen and Spalten lists. All four classes use the same
''' namespace, and only the root has XmlRoot. The classes hold data only and have no serialize
''' helpers or constructors.
''' </summary>
<System.Serializable(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.vendor.example/KDChecklisten_Warenkorb/"), _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://www.vendor.example/KDChecklisten_Warenkorb/", IsNullable:=False)> _
Public Class KDChecklistenWarenkorb
    Private anlageIDField As String

    Private bezeichnungField As String

    ''' <summary>
    ''' No constructor creates this list, so on a newly built instance it is Nothing and must be
    ''' assigned before items are added.
    ''' </summary>
    Private checklistenField As List(Of KDChecklisteWarenkorb)

    ''' <summary>
    ''' Kept as a String and written as text typed integer in the schema, with no numeric conversion
    ''' here.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property AnlageID() As String
        Get
            Return Me.anlageIDField
        End Get
        Set(ByVal Value As String)
            Me.anlageIDField = Value
        End Set
    End Property

    Public Property Bezeichnung() As String
        Get
            Return Me.bezeichnungField
        End Get
        Set(ByVal Value As String)
            Me.bezeichnungField = Value
        End Set
    End Property

    ''' <summary>
    ''' Each entry is written as its own Checklisten element with no wrapping container. An empty or
    ''' Nothing list writes none.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Checklisten")> _
    Public Property Checklisten() As List(Of KDChecklisteWarenkorb)
        Get
            Return Me.checklistenField
        End Get
        Set(ByVal Value As List(Of KDChecklisteWarenkorb))
            Me.checklistenField = Value
        End Set
    End Property
End Class

<System.Serializable(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.vendor.example/KDChecklisten_Warenkorb/")> _
Public Class KDChecklisteWarenkorb
    Private bezeichnungField As String

    Private zeilenField As List(Of KDChecklistenWarenkorbZeilen)

    Private spaltenField As List(Of KDChecklistenWarenkorbSpalten)

    Public Property Bezeichnung() As String
        Get
            Return Me.bezeichnungField
        End Get
        Set(ByVal Value As String)
            Me.bezeichnungField = Value
        End Set
    End Property

    ''' <summary>
    ''' Without Order values, members are written in declaration order. A checklist with two rows
    ''' and three columns gives Bezeichnung, then two Zeilen elements, then three Spalten elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Zeilen")> _
    Public Property Zeilen() As List(Of KDChecklistenWarenkorbZeilen)
        Get
            Return Me.zeilenField
        End Get
        Set(ByVal Value As List(Of KDChecklistenWarenkorbZeilen))
            Me.zeilenField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("Spalten")> _
    Public Property Spalten() As List(Of KDChecklistenWarenkorbSpalten)
        Get
            Return Me.spaltenField
        End Get
        Set(ByVal Value As List(Of KDChecklistenWarenkorbSpalten))
            Me.spaltenField = Value
        End Set
    End Property
End Class

<System.Serializable(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.vendor.example/KDChecklisten_Warenkorb/")> _
Public Class KDChecklistenWarenkorbZeilen
    Private zeilenNrField As String

    Private bezeichnungField As String

    ''' <summary>
    ''' Integer-typed text kept as a String, like AnlageID.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property ZeilenNr() As String
        Get
            Return Me.zeilenNrField
        End Get
        Set(ByVal Value As String)
            Me.zeilenNrField = Value
        End Set
    End Property

    Public Property Bezeichnung() As String
        Get
            Return Me.bezeichnungField
        End Get
        Set(ByVal Value As String)
            Me.bezeichnungField = Value
        End Set
    End Property
End Class


<System.Serializable(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.vendor.example/KDChecklisten_Warenkorb/")> _
Public Class KDChecklistenWarenkorbSpalten
    Private spaltenNrField As String

    Private bezeichnungField As String

    ''' <summary>
    ''' Integer-typed text kept as a String, like ZeilenNr.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property SpaltenNr() As String
        Get
            Return Me.spaltenNrField
        End Get
        Set(ByVal Value As String)
            Me.spaltenNrField = Value
        End Set
    End Property

    Public Property Bezeichnung() As String
        Get
            Return Me.bezeichnungField
        End Get
        Set(ByVal Value As String)
            Me.bezeichnungField = Value
        End Set
    End Property

End Class
