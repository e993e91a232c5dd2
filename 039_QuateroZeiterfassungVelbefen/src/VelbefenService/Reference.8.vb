' Defines two serializable data-contract classes in one XML namespace: IAuftragsZeiten, with six
' contract members, and ZeitE, with twenty-five members mixing identifiers, amounts, dates and
' optional strings. Both keep each value in a private field behind a property whose setter stores
' the value and calls RaisePropertyChanged only when the value differs, so PropertyChanged
' listeners hear about real changes only. The DataMember attributes fix element order and which
' elements must appear on read. ExtensionData keeps elements the contract does not know, so they
' survive a read-then-write round trip.
Imports System.Runtime.Serialization

Namespace VelbefenService
    
    ''' <summary>
    ''' Serializable together with the DataContract makes the class usable by both the contract
    ''' serializer and the field-based formatters; the latter work on the private fields, so
    ''' renaming a field breaks existing binary streams even if the property keeps its name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="IAuftragsZeiten", [Namespace]:="http://www.projektportal.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class IAuftragsZeiten
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from field-based serialization; the contract serializer fills and reads it
        ''' through ExtensionData instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private IDField As Integer
        
        Private PersNrField As Integer
        
        ''' <summary>
        ''' OptionalField lets the field-based formatter read older streams that lack this field,
        ''' leaving it Nothing instead of throwing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VNRField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KostenstelleField As String
        
        Private VonField As Date
        
        Private BisField As Date
        
        ''' <summary>
        ''' Hidden from property grids; the contract serializer stores unknown XML elements here on
        ''' read and writes them back on write, so replacing it with a new object drops them.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired means reading fails with a SerializationException when the element is
        ''' missing, and the value is always written, even when it is 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' Value types are compared with Equals, so setting the current value again neither
                ' writes nor raises an event.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property PersNr() As Integer
            Get
                Return Me.PersNrField
            End Get
            Set
                If (Me.PersNrField.Equals(value) <> true) Then
                    Me.PersNrField = value
                    Me.RaisePropertyChanged("PersNr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Without an Order this member is written in the first group with ID and PersNr, sorted
        ''' alphabetically (ID, PersNr, VNR), and only then come Kostenstelle (3), Von (4) and Bis
        ''' (5).
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property VNR() As String
            Get
                Return Me.VNRField
            End Get
            Set
                ' Strings are compared by reference, so assigning a different instance with the
                ' same text still stores it and raises PropertyChanged; only the identical object
                ' or Nothing on Nothing is skipped.
                If (Object.ReferenceEquals(Me.VNRField, value) <> true) Then
                    Me.VNRField = value
                    Me.RaisePropertyChanged("VNR")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue false omits the element when the value is Nothing, and since it is not
        ''' required, a missing element on read leaves the field Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Kostenstelle() As String
            Get
                Return Me.KostenstelleField
            End Get
            Set
                If (Object.ReferenceEquals(Me.KostenstelleField, value) <> true) Then
                    Me.KostenstelleField = value
                    Me.RaisePropertyChanged("Kostenstelle")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Von and Bis are both required; nothing here checks that Bis is after Von.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Von() As Date
            Get
                Return Me.VonField
            End Get
            Set
                ' Date.Equals compares ticks only, so a value that differs only in Kind, for
                ' example the same moment as Local instead of Utc, is treated as equal and is
                ' neither stored nor reported.
                If (Me.VonField.Equals(value) <> true) Then
                    Me.VonField = value
                    Me.RaisePropertyChanged("Von")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Bis() As Date
            Get
                Return Me.BisField
            End Get
            Set
                If (Me.BisField.Equals(value) <> true) Then
                    Me.BisField = value
                    Me.RaisePropertyChanged("Bis")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' VB keeps the handler list in the hidden field PropertyChangedEvent, which
        ''' RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by every setter; the name passed must match the property name exactly for bound
        ''' listeners to refresh the right value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate to a local first means a handler removed on another thread
            ' between the check and the call cannot leave Nothing to be invoked.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Written with RechnerID first, which has no Order, then members 1 to 24 in ascending Order;
    ''' each Order is used once, so no alphabetical tie-break applies after the first member.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ZeitE", [Namespace]:="http://www.projektportal.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class ZeitE
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same round-trip store as in IAuftragsZeiten; it is kept per instance and is not shared
        ''' between the two classes.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The only member without an Order, so it always comes before Auswahl in the XML even
        ''' though it is not required.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RechnerIDField As String
        
        Private AuswahlField As Boolean
        
        Private ArtField As Char
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MonteurNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FahrzeugNrField As String
        
        Private KundenNrField As Integer
        
        Private KundenGruppeField As Integer
        
        Private SummeField As Double
        
        Private DatumField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VorgangsNrField As String
        
        Private LohnartField As Short
        
        Private VonField As Date
        
        Private BisField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KostenstelleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BemerkungField As String
        
        Private ProzentField As Double
        
        Private LohnkostenField As Double
        
        Private MonteurNrField As Integer
        
        Private TypField As Byte
        
        Private TagesIstAZField As Double
        
        ''' <summary>
        ''' Declared Long here, while IAuftragsZeiten.ID is Integer, so copying an ID from this
        ''' class into that one needs an explicit narrowing conversion.
        ''' </summary>
        Private IDField As Long
        
        Private AufgezeichnetField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TaetigkeitField As String
        
        Private ZeitSonderTypField As Integer
        
        Private AusloeseIDField As Integer
        
        ''' <summary>
        ''' Not raised through PropertyChanged; the serializer sets it directly during reads.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property RechnerID() As String
            Get
                Return Me.RechnerIDField
            End Get
            Set
                ' Reference comparison as in IAuftragsZeiten: equal text in a new string instance
                ' still counts as a change.
                If (Object.ReferenceEquals(Me.RechnerIDField, value) <> true) Then
                    Me.RechnerIDField = value
                    Me.RaisePropertyChanged("RechnerID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A required Boolean is always written, so false appears in the XML and a missing element
        ''' fails the read instead of defaulting to false.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property Auswahl() As Boolean
            Get
                Return Me.AuswahlField
            End Get
            Set
                ' Boolean.Equals makes repeated assignment of the same value a no-op with no
                ' event.
                If (Me.AuswahlField.Equals(value) <> true) Then
                    Me.AuswahlField = value
                    Me.RaisePropertyChanged("Auswahl")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Art() As Char
            Get
                Return Me.ArtField
            End Get
            Set
                If (Me.ArtField.Equals(value) <> true) Then
                    Me.ArtField = value
                    Me.RaisePropertyChanged("Art")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property MonteurName() As String
            Get
                Return Me.MonteurNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MonteurNameField, value) <> true) Then
                    Me.MonteurNameField = value
                    Me.RaisePropertyChanged("MonteurName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property FahrzeugNr() As String
            Get
                Return Me.FahrzeugNrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FahrzeugNrField, value) <> true) Then
                    Me.FahrzeugNrField = value
                    Me.RaisePropertyChanged("FahrzeugNr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property KundenNr() As Integer
            Get
                Return Me.KundenNrField
            End Get
            Set
                If (Me.KundenNrField.Equals(value) <> true) Then
                    Me.KundenNrField = value
                    Me.RaisePropertyChanged("KundenNr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property KundenGruppe() As Integer
            Get
                Return Me.KundenGruppeField
            End Get
            Set
                If (Me.KundenGruppeField.Equals(value) <> true) Then
                    Me.KundenGruppeField = value
                    Me.RaisePropertyChanged("KundenGruppe")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required Double members are written even when 0, so a reader cannot tell a zero from a
        ''' value that was never set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property Summe() As Double
            Get
                Return Me.SummeField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0, so replacing
                ' NaN with NaN, or 0.0 with -0.0, neither stores nor raises an event.
                If (Me.SummeField.Equals(value) <> true) Then
                    Me.SummeField = value
                    Me.RaisePropertyChanged("Summe")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property Datum() As Date
            Get
                Return Me.DatumField
            End Get
            Set
                ' The tick comparison ignores Kind, as with Von and Bis in IAuftragsZeiten.
                If (Me.DatumField.Equals(value) <> true) Then
                    Me.DatumField = value
                    Me.RaisePropertyChanged("Datum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public Property VorgangsNr() As String
            Get
                Return Me.VorgangsNrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VorgangsNrField, value) <> true) Then
                    Me.VorgangsNrField = value
                    Me.RaisePropertyChanged("VorgangsNr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Held as Short, so values outside -32768 to 32767 cannot be assigned from a wider integer
        ''' without an overflow error.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
        Public Property Lohnart() As Short
            Get
                Return Me.LohnartField
            End Get
            Set
                If (Me.LohnartField.Equals(value) <> true) Then
                    Me.LohnartField = value
                    Me.RaisePropertyChanged("Lohnart")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
        Public Property Von() As Date
            Get
                Return Me.VonField
            End Get
            Set
                If (Me.VonField.Equals(value) <> true) Then
                    Me.VonField = value
                    Me.RaisePropertyChanged("Von")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
        Public Property Bis() As Date
            Get
                Return Me.BisField
            End Get
            Set
                If (Me.BisField.Equals(value) <> true) Then
                    Me.BisField = value
                    Me.RaisePropertyChanged("Bis")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public Property Kostenstelle() As String
            Get
                Return Me.KostenstelleField
            End Get
            Set
                If (Object.ReferenceEquals(Me.KostenstelleField, value) <> true) Then
                    Me.KostenstelleField = value
                    Me.RaisePropertyChanged("Kostenstelle")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public Property Bemerkung() As String
            Get
                Return Me.BemerkungField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BemerkungField, value) <> true) Then
                    Me.BemerkungField = value
                    Me.RaisePropertyChanged("Bemerkung")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
        Public Property Prozent() As Double
            Get
                Return Me.ProzentField
            End Get
            Set
                If (Me.ProzentField.Equals(value) <> true) Then
                    Me.ProzentField = value
                    Me.RaisePropertyChanged("Prozent")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
        Public Property Lohnkosten() As Double
            Get
                Return Me.LohnkostenField
            End Get
            Set
                If (Me.LohnkostenField.Equals(value) <> true) Then
                    Me.LohnkostenField = value
                    Me.RaisePropertyChanged("Lohnkosten")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
        Public Property MonteurNr() As Integer
            Get
                Return Me.MonteurNrField
            End Get
            Set
                If (Me.MonteurNrField.Equals(value) <> true) Then
                    Me.MonteurNrField = value
                    Me.RaisePropertyChanged("MonteurNr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Held as Byte, so only 0 to 255 fit; converting a larger Integer before assignment throws
        ''' an OverflowException.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
        Public Property Typ() As Byte
            Get
                Return Me.TypField
            End Get
            Set
                If (Me.TypField.Equals(value) <> true) Then
                    Me.TypField = value
                    Me.RaisePropertyChanged("Typ")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=19)>  _
        Public Property TagesIstAZ() As Double
            Get
                Return Me.TagesIstAZField
            End Get
            Set
                If (Me.TagesIstAZField.Equals(value) <> true) Then
                    Me.TagesIstAZField = value
                    Me.RaisePropertyChanged("TagesIstAZ")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Appears twentieth in the XML despite its name, because Order 20 places it after
        ''' TagesIstAZ.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=20)>  _
        Public Property ID() As Long
            Get
                Return Me.IDField
            End Get
            Set
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required like the other dates; when never assigned it is written as Date.MinValue rather
        ''' than omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=21)>  _
        Public Property Aufgezeichnet() As Date
            Get
                Return Me.AufgezeichnetField
            End Get
            Set
                If (Me.AufgezeichnetField.Equals(value) <> true) Then
                    Me.AufgezeichnetField = value
                    Me.RaisePropertyChanged("Aufgezeichnet")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=22)>  _
        Public Property Taetigkeit() As String
            Get
                Return Me.TaetigkeitField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TaetigkeitField, value) <> true) Then
                    Me.TaetigkeitField = value
                    Me.RaisePropertyChanged("Taetigkeit")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Plain Integer with no range check; any value is stored and serialized as given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=23)>  _
        Public Property ZeitSonderTyp() As Integer
            Get
                Return Me.ZeitSonderTypField
            End Get
            Set
                If (Me.ZeitSonderTypField.Equals(value) <> true) Then
                    Me.ZeitSonderTypField = value
                    Me.RaisePropertyChanged("ZeitSonderTyp")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The last element in the XML order; new members added after it need an Order above 24 to
        ''' keep it in place.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=24)>  _
        Public Property AusloeseID() As Integer
            Get
                Return Me.AusloeseIDField
            End Get
            Set
                If (Me.AusloeseIDField.Equals(value) <> true) Then
                    Me.AusloeseIDField = value
                    Me.RaisePropertyChanged("AusloeseID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Events are not serialized with the object, so a deserialized instance starts without
        ''' listeners.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Reads the event's hidden backing field directly, which VB allows only inside the
            ' class that declares the event.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
End Namespace
