' Defines three serializable data contract classes. One holds integer keys, a week range, a year,
' an interval and a yearly flag. One holds a single booking with dates, amounts and optional
' texts. One holds daily hour totals with optional texts. Each class keeps its values in private
' backing fields and exposes them through properties whose DataMember attributes fix the XML
' element order, which elements must be present on read, and which null strings are left out on
' write. Every setter stores a value and calls RaisePropertyChanged only when the value differs
' from the stored one, and that call fires PropertyChanged. Elements the contract does not declare
' are kept in ExtensionData and written back on the next serialization.
Namespace VelbefenRegService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="WochenAbweichung", [Namespace]:="http://www.zeitportal.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Partial Public Class WochenAbweichung
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps this field out of runtime formatter serialization, which
        ''' SerializableAttribute enables. DataContractSerializer fills it through
        ''' IExtensibleDataObject with any elements it cannot map to a member, so a
        ''' read-modify-write round trip keeps them.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' These are value types, so a fresh instance holds 0 and False. Because every member of
        ''' this class is IsRequired, those zeros are still written on serialization instead of
        ''' being omitted.
        ''' </summary>
        Private IDField As Integer
        
        Private PersNrField As Integer
        
        Private KWStartField As Integer
        
        Private KWEndeField As Integer
        
        Private AZMNrField As Integer
        
        Private JahrField As Integer
        
        Private IntervallField As Integer
        
        Private JaehrlichField As Boolean
        
        ''' <summary>
        ''' Raised only from RaisePropertyChanged, and only after the backing field holds the new
        ''' value, so a handler that reads the property sees the update.
        ''' </summary>
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Plain pass-through with no change check and no notification. The serializer assigns it
        ''' while reading and reads it while writing, so replacing or clearing it drops the unknown
        ''' elements that would otherwise be sent back.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ID and PersNr have no Order, so they are written before all ordered members in ordinal
        ''' name order. The full sequence is ID, PersNr, KWStart (2), KWEnde (3), AZMNr (4), Jahr
        ''' (5), Intervall (6), Jaehrlich (7). IsRequired makes reading throw a
        ''' SerializationException when the element is absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' Integer.Equals compares by value. Assigning 5 over 5 skips both the store and
                ' the event, while 5 to 6 stores and notifies. Every value-typed setter below uses
                ' this same guard.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    ' The literal must match the property name exactly, because listeners identify
                    ' the changed property by this string. Renaming the property without updating
                    ' the literal silently stops its notifications.
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Unordered and required like ID. It sorts after ID by name, so it is the second element
        ''' written.
        ''' </summary>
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
        ''' Only the relative Order values matter, not their absolute size. Changing one moves the
        ''' element's position on the wire, and both sides of the exchange must agree on that
        ''' sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property KWStart() As Integer
            Get
                Return Me.KWStartField
            End Get
            Set
                ' Nothing here checks this value against KWEnde, so a start after the end is
                ' stored as given.
                If (Me.KWStartField.Equals(value) <> true) Then
                    Me.KWStartField = value
                    Me.RaisePropertyChanged("KWStart")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property KWEnde() As Integer
            Get
                Return Me.KWEndeField
            End Get
            Set
                If (Me.KWEndeField.Equals(value) <> true) Then
                    Me.KWEndeField = value
                    Me.RaisePropertyChanged("KWEnde")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 4 places this between KWEnde and Jahr. Like the other Integer members, it accepts
        ''' any value in the Integer range, including zero and negatives.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property AZMNr() As Integer
            Get
                Return Me.AZMNrField
            End Get
            Set
                If (Me.AZMNrField.Equals(value) <> true) Then
                    Me.AZMNrField = value
                    Me.RaisePropertyChanged("AZMNr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Plain Integer with no range check. A value such as 0, which a never-assigned instance
        ''' holds, is still written because the member is required.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Jahr() As Integer
            Get
                Return Me.JahrField
            End Get
            Set
                If (Me.JahrField.Equals(value) <> true) Then
                    Me.JahrField = value
                    Me.RaisePropertyChanged("Jahr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required Integer at Order 6. Its meaning is not interpreted anywhere in this class, so
        ''' it is stored and sent exactly as assigned.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property Intervall() As Integer
            Get
                Return Me.IntervallField
            End Get
            Set
                If (Me.IntervallField.Equals(value) <> true) Then
                    Me.IntervallField = value
                    Me.RaisePropertyChanged("Intervall")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean.Equals means only a true flip, False to True or back, stores and raises
        ''' PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property Jaehrlich() As Boolean
            Get
                Return Me.JaehrlichField
            End Get
            Set
                If (Me.JaehrlichField.Equals(value) <> true) Then
                    Me.JaehrlichField = value
                    Me.RaisePropertyChanged("Jaehrlich")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Protected, so a derived class can raise notifications through it. In Visual Basic,
        ''' RaiseEvent does nothing when no handler is attached, including on an instance the
        ''' serializer has just created, whose event delegate is still Nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ZeitE", [Namespace]:="http://www.zeitportal.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Partial Public Class ZeitE
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same role as in WochenAbweichung: it holds undeclared elements for this contract and is
        ''' excluded from formatter serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets runtime formatter deserialization accept a stream that lacks this
        ''' field and leave it Nothing. In this class every OptionalField sits on a String member
        ''' that is also EmitDefaultValue false, so both serialization paths treat these texts as
        ''' optional.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RechnerIDField As String
        
        ''' <summary>
        ''' The value-typed fields carry no OptionalField, so a formatter stream missing any of them
        ''' fails to deserialize.
        ''' </summary>
        Private AuswahlField As Boolean
        
        ''' <summary>
        ''' DataContractSerializer writes Char as its numeric code rather than as a one-character
        ''' string, so the receiving side must read this element as a number.
        ''' </summary>
        Private ArtField As Char
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MonteurNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FahrzeugNrField As String
        
        Private KundenNrField As Integer
        
        Private KundenGruppeField As Integer
        
        ''' <summary>
        ''' Summe, Prozent, Lohnkosten and TagesIstAZ are Double. Their setters compare exactly, so
        ''' 7.9999 over 8.0 counts as a change and notifies.
        ''' </summary>
        Private SummeField As Double
        
        ''' <summary>
        ''' Datum, Von, Bis and Aufgezeichnet are required Dates. An unset value is Date.MinValue,
        ''' and that value is written rather than omitted.
        ''' </summary>
        Private DatumField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VorgangsNrField As String
        
        ''' <summary>
        ''' Short limits Lohnart to -32768 through 32767. Wider values cannot be assigned, and the
        ''' serializer rejects them on read.
        ''' </summary>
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
        
        ''' <summary>
        ''' Byte limits Typ to 0 through 255. A negative or larger number in incoming XML makes
        ''' deserialization fail.
        ''' </summary>
        Private TypField As Byte
        
        Private TagesIstAZField As Double
        
        ''' <summary>
        ''' Long here, while WochenAbweichung.ID is Integer. Copying a value above 2147483647 from
        ''' this ID into that one overflows.
        ''' </summary>
        Private IDField As Long
        
        Private AufgezeichnetField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TaetigkeitField As String
        
        Private ZeitSonderTypField As Integer
        
        Private AusloeseIDField As Integer
        
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Order, RechnerID is written first, ahead of Auswahl (1). EmitDefaultValue false
        ''' omits it when Nothing, but an empty string is still written because only Nothing is the
        ''' default for String. It is not IsRequired, so a missing element leaves Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property RechnerID() As String
            Get
                Return Me.RechnerIDField
            End Get
            Set
                ' ReferenceEquals compares instances, not text. Nothing over Nothing, or the same
                ' string object, is skipped. A separately built string with identical text is
                ' stored and raises PropertyChanged anyway.
                If (Object.ReferenceEquals(Me.RechnerIDField, value) <> true) Then
                    Me.RechnerIDField = value
                    Me.RaisePropertyChanged("RechnerID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Auswahl is the first ordered member. It is required, so reading fails if the element is
        ''' missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property Auswahl() As Boolean
            Get
                Return Me.AuswahlField
            End Get
            Set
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
                ' Char.Equals compares code units, so "a"c over "A"c counts as a change.
                If (Me.ArtField.Equals(value) <> true) Then
                    Me.ArtField = value
                    Me.RaisePropertyChanged("Art")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same omit-when-Nothing and reference-comparison rules as RechnerID. This applies to each
        ''' String member of this class.
        ''' </summary>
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
        
        ''' <summary>
        ''' KundenNr, KundenGruppe and MonteurNr are required Integers, so zero is written when they
        ''' are unset.
        ''' </summary>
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property Summe() As Double
            Get
                Return Me.SummeField
            End Get
            Set
                If (Me.SummeField.Equals(value) <> true) Then
                    Me.SummeField = value
                    Me.RaisePropertyChanged("Summe")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime.Equals compares only ticks and ignores Kind. Assigning the same instant with a
        ''' different Kind, such as Utc over Local with identical ticks, counts as unchanged, and
        ''' the stored Kind is kept.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property Datum() As Date
            Get
                Return Me.DatumField
            End Get
            Set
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
        
        ''' <summary>
        ''' Von and Bis are Dates here but Strings in ZeitI. Nothing here orders them, so Bis
        ''' earlier than Von is stored unchanged.
        ''' </summary>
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
        
        ''' <summary>
        ''' Prozent is Double here but Integer in ZeitI. A value such as 12.5 fits here but cannot
        ''' be carried over to ZeitI without rounding.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
        Public Property Prozent() As Double
            Get
                Return Me.ProzentField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN, and 0.0 as equal to -0.0. A repeated
                ' NaN therefore raises nothing, and switching the sign of zero is not even stored.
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
        ''' Byte.Equals compares values, so only a different number in 0 to 255 triggers the store
        ''' and event.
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
        
        ''' <summary>
        ''' Required Double with no range check. Negative values are stored and sent as given.
        ''' </summary>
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
        ''' ID sits at Order 20, near the end of the sequence, unlike in WochenAbweichung where it
        ''' is written first.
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
        ''' Required Date, stored and compared with the same tick-only equality as Datum.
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
        
        ''' <summary>
        ''' Optional text at Order 22. When it is Nothing, it is absent from the XML, and a reader
        ''' missing it leaves Nothing.
        ''' </summary>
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
        ''' ZeitSonderTyp and AusloeseID are required Integers, so zero is sent when they are
        ''' unassigned.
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
        ''' AusloeseID is the last element. The full sequence runs RechnerID, then Auswahl (1)
        ''' through AusloeseID (24).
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
        ''' Runs handlers synchronously on the setter's thread before the setter returns. An
        ''' exception in a handler reaches the assigning code after the field is already updated.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ZeitI", [Namespace]:="http://www.zeitportal.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Partial Public Class ZeitI
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds undeclared elements for ZeitI, in the same way as the other two classes.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Seven Double totals with no range checks. Nothing here enforces that Summe equals any
        ''' combination of the others.
        ''' </summary>
        Private StundenField As Double
        
        Private UeberStdField As Double
        
        Private UrlaubField As Double
        
        Private KrankField As Double
        
        Private PauseField As Double
        
        Private ZeitausglField As Double
        
        Private FahrtzeitField As Double
        
        Private SummeField As Double
        
        Private DatumField As Date
        
        ''' <summary>
        ''' Every String field of this class is OptionalField and, on its property, EmitDefaultValue
        ''' false, so Nothing is tolerated on both serialization paths.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VorgangsNrField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TageField As String
        
        ''' <summary>
        ''' Von and Bis are plain text here and are never parsed, so any format the sender uses is
        ''' passed on unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VonField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BisField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KostenstelleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BemerkungField As String
        
        ''' <summary>
        ''' Integer here, unlike ZeitE's Double Prozent. An incoming decimal value fails to
        ''' deserialize.
        ''' </summary>
        Private ProzentField As Integer
        
        Private AusloeseField As Boolean
        
        Private PersNrField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AdresseField As String
        
        ''' <summary>
        ''' Required Date, so Date.MinValue is written when it is unset.
        ''' </summary>
        Private AufgezeichnetField As Date
        
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stunden, UeberStd and Urlaub have no Order, so they come first in ordinal name order:
        ''' Stunden, UeberStd, Urlaub. Krank (3) and the rest follow. Adding an Order to any of them
        ''' moves its element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Stunden() As Double
            Get
                Return Me.StundenField
            End Get
            Set
                ' Exact Double comparison: 8.0 over 8.0 is skipped, but 8.0 over 8.0000001
                ' notifies.
                If (Me.StundenField.Equals(value) <> true) Then
                    Me.StundenField = value
                    Me.RaisePropertyChanged("Stunden")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property UeberStd() As Double
            Get
                Return Me.UeberStdField
            End Get
            Set
                If (Me.UeberStdField.Equals(value) <> true) Then
                    Me.UeberStdField = value
                    Me.RaisePropertyChanged("UeberStd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Urlaub() As Double
            Get
                Return Me.UrlaubField
            End Get
            Set
                If (Me.UrlaubField.Equals(value) <> true) Then
                    Me.UrlaubField = value
                    Me.RaisePropertyChanged("Urlaub")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Krank's Order starts at 3, yet only relative position counts. The three unordered
        ''' members still precede it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Krank() As Double
            Get
                Return Me.KrankField
            End Get
            Set
                If (Me.KrankField.Equals(value) <> true) Then
                    Me.KrankField = value
                    Me.RaisePropertyChanged("Krank")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Pause() As Double
            Get
                Return Me.PauseField
            End Get
            Set
                If (Me.PauseField.Equals(value) <> true) Then
                    Me.PauseField = value
                    Me.RaisePropertyChanged("Pause")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Zeitausgl() As Double
            Get
                Return Me.ZeitausglField
            End Get
            Set
                If (Me.ZeitausglField.Equals(value) <> true) Then
                    Me.ZeitausglField = value
                    Me.RaisePropertyChanged("Zeitausgl")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property Fahrtzeit() As Double
            Get
                Return Me.FahrtzeitField
            End Get
            Set
                If (Me.FahrtzeitField.Equals(value) <> true) Then
                    Me.FahrtzeitField = value
                    Me.RaisePropertyChanged("Fahrtzeit")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property Summe() As Double
            Get
                Return Me.SummeField
            End Get
            Set
                If (Me.SummeField.Equals(value) <> true) Then
                    Me.SummeField = value
                    Me.RaisePropertyChanged("Summe")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Datum compares by ticks only, ignoring Kind, as in ZeitE.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property Datum() As Date
            Get
                Return Me.DatumField
            End Get
            Set
                If (Me.DatumField.Equals(value) <> true) Then
                    Me.DatumField = value
                    Me.RaisePropertyChanged("Datum")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' VorgangsNr uses the reference-comparing String pattern. An equal text in a new String
        ''' instance is re-stored and re-announced.
        ''' </summary>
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property Bezeichnung() As String
            Get
                Return Me.BezeichnungField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BezeichnungField, value) <> true) Then
                    Me.BezeichnungField = value
                    Me.RaisePropertyChanged("Bezeichnung")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Tage is a String and is sent and stored as given, with no count or parsing applied.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Property Tage() As String
            Get
                Return Me.TageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TageField, value) <> true) Then
                    Me.TageField = value
                    Me.RaisePropertyChanged("Tage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public Property Von() As String
            Get
                Return Me.VonField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VonField, value) <> true) Then
                    Me.VonField = value
                    Me.RaisePropertyChanged("Von")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public Property Bis() As String
            Get
                Return Me.BisField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BisField, value) <> true) Then
                    Me.BisField = value
                    Me.RaisePropertyChanged("Bis")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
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
        
        ''' <summary>
        ''' Integer.Equals guard: only a numeric change notifies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
        Public Property Prozent() As Integer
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
        
        ''' <summary>
        ''' Boolean here, while ZeitE carries an Integer AusloeseID. The two are not convertible
        ''' field for field.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
        Public Property Ausloese() As Boolean
            Get
                Return Me.AusloeseField
            End Get
            Set
                If (Me.AusloeseField.Equals(value) <> true) Then
                    Me.AusloeseField = value
                    Me.RaisePropertyChanged("Ausloese")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' PersNr is required at Order 18. Unlike WochenAbweichung, where PersNr is unordered and
        ''' written second, here it is written late.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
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
        ''' Adresse is omitted when Nothing and tolerated when missing on read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=19)>  _
        Public Property Adresse() As String
            Get
                Return Me.AdresseField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AdresseField, value) <> true) Then
                    Me.AdresseField = value
                    Me.RaisePropertyChanged("Adresse")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Aufgezeichnet is the last element of ZeitI. It is required, so a sender that omits it
        ''' makes deserialization fail.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=20)>  _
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
        
        ''' <summary>
        ''' Passes Me as sender, so a handler attached to several instances can tell which object
        ''' changed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
