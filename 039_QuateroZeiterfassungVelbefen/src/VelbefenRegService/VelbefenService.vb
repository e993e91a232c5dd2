' Data contracts for a registration service: Projekt, TagesAbweichung, Terminart, Textbaustein and
' Vorlage carry values over the wire and, through property change notification, into any bound UI.
' Each class stores its values in private fields and exposes them through properties whose setters
' compare the new value with the stored one and, only on a difference, store it and call
' RaisePropertyChanged. Strings and arrays are compared by reference and value types with Equals,
' so what counts as a change differs between the two kinds. ExtensionData keeps elements the
' contract does not know, so they survive a read and rewrite cycle.
Namespace VelbefenRegService

    ''' <summary>
    ''' Projekt is read and written by DataContractSerializer under the contract name and namespace
    ''' given here. The Serializable marking separately lets field-based formatters handle the same
    ''' instances, and for those the field attributes below apply instead of the DataMember ones.
    ''' DebuggerStepThrough makes the debugger step over these trivial accessors.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"),
     System.Runtime.Serialization.DataContractAttribute(Name:="Projekt", [Namespace]:="http://www.projektportal.example/Registrierung")>
    Public Class Projekt
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Kept out of field-based serialization because it only holds data for the contract
        ''' serializer's round trip; after a binary copy it is Nothing and any unknown elements are
        ''' dropped.
        ''' </summary>
        <System.NonSerialized()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets a field-based formatter read an older stream that lacks this field
        ''' without failing, leaving it Nothing; every reference-typed field in these classes is
        ''' marked this way.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private NameField As String

        <System.Runtime.Serialization.OptionalField()>
        Private StraßeField As String

        <System.Runtime.Serialization.OptionalField()>
        Private PLZField As String

        <System.Runtime.Serialization.OptionalField()>
        Private OrtField As String

        <System.Runtime.Serialization.OptionalField()>
        Private SBearbeiterField As String

        <System.Runtime.Serialization.OptionalField()>
        Private AnschrNrField As String

        <System.Runtime.Serialization.OptionalField()>
        Private LOGField As String

        <System.Runtime.Serialization.OptionalField()>
        Private AnmerkungField As String

        ''' <summary>
        ''' Value-typed fields carry no OptionalField, so a field-based stream missing one of them
        ''' fails to load; on the contract side their properties are likewise IsRequired.
        ''' </summary>
        Private ADatumField As Date

        Private FDatumField As Date

        Private StatusField As Integer

        Private IDField As Integer

        Private KalkStdField As Double

        Private UGStdField As Double

        Private EStdMAField As Double

        Private VBStdField As Double

        Private GPStdField As Double

        Private KostenField As Double

        ''' <summary>
        ''' Array fields are handed out and taken in as the same array object; the class keeps no
        ''' copy, so whoever holds the array can change its elements behind the setter's back.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private THField() As AuftragL

        <System.Runtime.Serialization.OptionalField()>
        Private AnschrField() As Kunde

        <System.Runtime.Serialization.OptionalField()>
        Private FilesField() As FInfo

        <System.Runtime.Serialization.OptionalField()>
        Private FotosField() As FInfo

        <System.Runtime.Serialization.OptionalField()>
        Private AuftraegeField() As FInfo

        <System.Runtime.Serialization.OptionalField()>
        Private DOZAField() As FInfo

        Private ProfilField As Integer

        Private DReNField As Boolean

        Private DDelField As Boolean

        ''' <summary>
        ''' The serializer fills this on read and uses it again on write; assigning it raises no
        ''' PropertyChanged, unlike every data property.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Name and Straße have no Order, so the serializer writes them first, in alphabetical
        ''' order, ahead of PLZ (Order 2), Ort (3) and the rest by rising Order; EmitDefaultValue
        ''' False leaves a Nothing value out of the output entirely.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False)>
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set(ByVal value As String)
                ' ReferenceEquals means a string equal in content but held in a different instance
                ' still counts as a change: setting Name to "A", then to a second "A" built at
                ' runtime, raises the event twice, while reassigning the same instance raises
                ' nothing.
                If Not Object.ReferenceEquals(Me.NameField, value) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False)>
        Public Property Straße() As String
            Get
                Return Me.StraßeField
            End Get
            Set(ByVal value As String)
                If Not Object.ReferenceEquals(Me.StraßeField, value) Then
                    Me.StraßeField = value
                    Me.RaisePropertyChanged("Straße")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order values only rank members; none of them is 1 in this class, and the gap has no
        ''' effect beyond placing PLZ right after the unordered Name and Straße.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)>
        Public Property PLZ() As String
            Get
                Return Me.PLZField
            End Get
            Set(ByVal value As String)
                If Not Object.ReferenceEquals(Me.PLZField, value) Then
                    Me.PLZField = value
                    Me.RaisePropertyChanged("PLZ")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=3)>
        Public Property Ort() As String
            Get
                Return Me.OrtField
            End Get
            Set(ByVal value As String)
                If Not Object.ReferenceEquals(Me.OrtField, value) Then
                    Me.OrtField = value
                    Me.RaisePropertyChanged("Ort")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=4)>
        Public Property SBearbeiter() As String
            Get
                Return Me.SBearbeiterField
            End Get
            Set(ByVal value As String)
                If Not Object.ReferenceEquals(Me.SBearbeiterField, value) Then
                    Me.SBearbeiterField = value
                    Me.RaisePropertyChanged("SBearbeiter")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=5)>
        Public Property AnschrNr() As String
            Get
                Return Me.AnschrNrField
            End Get
            Set(ByVal value As String)
                If Not Object.ReferenceEquals(Me.AnschrNrField, value) Then
                    Me.AnschrNrField = value
                    Me.RaisePropertyChanged("AnschrNr")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=6)>
        Public Property LOG() As String
            Get
                Return Me.LOGField
            End Get
            Set(ByVal value As String)
                If Not Object.ReferenceEquals(Me.LOGField, value) Then
                    Me.LOGField = value
                    Me.RaisePropertyChanged("LOG")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=7)>
        Public Property Anmerkung() As String
            Get
                Return Me.AnmerkungField
            End Get
            Set(ByVal value As String)
                If Not Object.ReferenceEquals(Me.AnmerkungField, value) Then
                    Me.AnmerkungField = value
                    Me.RaisePropertyChanged("Anmerkung")
                End If
            End Set
        End Property

        ''' <summary>
        ''' IsRequired means a message without an ADatum element makes deserialization throw rather
        ''' than leave the default date, and the value is always written, even when it is the
        ''' default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True, Order:=8)>
        Public Property ADatum() As Date
            Get
                Return Me.ADatumField
            End Get
            Set(ByVal value As Date)
                ' Date.Equals compares ticks only, so assigning the same instant with a different
                ' Kind (local versus UTC marker) is not seen as a change: the field keeps the old
                ' Kind and no event fires.
                If Not Me.ADatumField.Equals(value) Then
                    Me.ADatumField = value
                    Me.RaisePropertyChanged("ADatum")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True, Order:=9)>
        Public Property FDatum() As Date
            Get
                Return Me.FDatumField
            End Get
            Set(ByVal value As Date)
                If Not Me.FDatumField.Equals(value) Then
                    Me.FDatumField = value
                    Me.RaisePropertyChanged("FDatum")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integers compare by value, so assigning the current number again raises nothing; a
        ''' Status of 0 is still written because the member is required.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True, Order:=10)>
        Public Property Status() As Integer
            Get
                Return Me.StatusField
            End Get
            Set(ByVal value As Integer)
                If Not Me.StatusField.Equals(value) Then
                    Me.StatusField = value
                    Me.RaisePropertyChanged("Status")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True, Order:=11)>
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As Integer)
                If Not Me.IDField.Equals(value) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The hour and cost fields all follow this pattern; each is required and written on every
        ''' serialization, zero included.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True, Order:=12)>
        Public Property KalkStd() As Double
            Get
                Return Me.KalkStdField
            End Get
            Set(ByVal value As Double)
                ' Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0, so assigning
                ' NaN twice raises one event and switching between 0.0 and -0.0 raises none and
                ' keeps the old sign.
                If Not Me.KalkStdField.Equals(value) Then
                    Me.KalkStdField = value
                    Me.RaisePropertyChanged("KalkStd")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True, Order:=13)>
        Public Property UGStd() As Double
            Get
                Return Me.UGStdField
            End Get
            Set(ByVal value As Double)
                If Not Me.UGStdField.Equals(value) Then
                    Me.UGStdField = value
                    Me.RaisePropertyChanged("UGStd")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True, Order:=14)>
        Public Property EStdMA() As Double
            Get
                Return Me.EStdMAField
            End Get
            Set(ByVal value As Double)
                If Not Me.EStdMAField.Equals(value) Then
                    Me.EStdMAField = value
                    Me.RaisePropertyChanged("EStdMA")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True, Order:=15)>
        Public Property VBStd() As Double
            Get
                Return Me.VBStdField
            End Get
            Set(ByVal value As Double)
                If Not Me.VBStdField.Equals(value) Then
                    Me.VBStdField = value
                    Me.RaisePropertyChanged("VBStd")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True, Order:=16)>
        Public Property GPStd() As Double
            Get
                Return Me.GPStdField
            End Get
            Set(ByVal value As Double)
                If Not Me.GPStdField.Equals(value) Then
                    Me.GPStdField = value
                    Me.RaisePropertyChanged("GPStd")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True, Order:=17)>
        Public Property Kosten() As Double
            Get
                Return Me.KostenField
            End Get
            Set(ByVal value As Double)
                If Not Me.KostenField.Equals(value) Then
                    Me.KostenField = value
                    Me.RaisePropertyChanged("Kosten")
                End If
            End Set
        End Property

        ''' <summary>
        ''' TH and the other array members (Anschr, Files, Fotos, Auftraege, DOZA) are omitted from
        ''' the output when Nothing; an empty array is still written as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=18)>
        Public Property TH() As AuftragL()
            Get
                Return Me.THField
            End Get
            Set(ByVal value As AuftragL())
                ' Only assigning a different array object counts as a change: replacing TH(0)
                ' inside the current array, or assigning the same array back after editing it,
                ' raises no PropertyChanged, so listeners only learn of a new array.
                If Not Object.ReferenceEquals(Me.THField, value) Then
                    Me.THField = value
                    Me.RaisePropertyChanged("TH")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=19)>
        Public Property Anschr() As Kunde()
            Get
                Return Me.AnschrField
            End Get
            Set(ByVal value As Kunde())
                If Not Object.ReferenceEquals(Me.AnschrField, value) Then
                    Me.AnschrField = value
                    Me.RaisePropertyChanged("Anschr")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=20)>
        Public Property Files() As FInfo()
            Get
                Return Me.FilesField
            End Get
            Set(ByVal value As FInfo())
                If Not Object.ReferenceEquals(Me.FilesField, value) Then
                    Me.FilesField = value
                    Me.RaisePropertyChanged("Files")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=21)>
        Public Property Fotos() As FInfo()
            Get
                Return Me.FotosField
            End Get
            Set(ByVal value As FInfo())
                If Not Object.ReferenceEquals(Me.FotosField, value) Then
                    Me.FotosField = value
                    Me.RaisePropertyChanged("Fotos")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=22)>
        Public Property Auftraege() As FInfo()
            Get
                Return Me.AuftraegeField
            End Get
            Set(ByVal value As FInfo())
                If Not Object.ReferenceEquals(Me.AuftraegeField, value) Then
                    Me.AuftraegeField = value
                    Me.RaisePropertyChanged("Auftraege")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=23)>
        Public Property DOZA() As FInfo()
            Get
                Return Me.DOZAField
            End Get
            Set(ByVal value As FInfo())
                If Not Object.ReferenceEquals(Me.DOZAField, value) Then
                    Me.DOZAField = value
                    Me.RaisePropertyChanged("DOZA")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Profil, DReN and DDel close the ordered sequence at 24 to 26, so a reader expecting
        ''' contract order finds them last, after all array members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True, Order:=24)>
        Public Property Profil() As Integer
            Get
                Return Me.ProfilField
            End Get
            Set(ByVal value As Integer)
                If Not Me.ProfilField.Equals(value) Then
                    Me.ProfilField = value
                    Me.RaisePropertyChanged("Profil")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Boolean members are required, so a message must carry DReN explicitly even when it is
        ''' False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True, Order:=25)>
        Public Property DReN() As Boolean
            Get
                Return Me.DReNField
            End Get
            Set(ByVal value As Boolean)
                If Not Me.DReNField.Equals(value) Then
                    Me.DReNField = value
                    Me.RaisePropertyChanged("DReN")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True, Order:=26)>
        Public Property DDel() As Boolean
            Get
                Return Me.DDelField
            End Get
            Set(ByVal value As Boolean)
                If Not Me.DDelField.Equals(value) Then
                    Me.DDelField = value
                    Me.RaisePropertyChanged("DDel")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Field-like event; with no subscribers RaiseEvent below does nothing, so setters cost
        ''' only the comparison and assignment.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Called by each setter after the field is updated, so handlers reading the property see
        ''' the new value; the event runs synchronously on the thread that made the assignment.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' TagesAbweichung uses the same contract namespace and the same compare, store, then notify
    ''' setters as Projekt; its members serialize as ID, PersNr and Stunden (unordered,
    ''' alphabetical) followed by Beginn, Ende and Tag by Order.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"),
     System.Runtime.Serialization.DataContractAttribute(Name:="TagesAbweichung", [Namespace]:="http://www.projektportal.example/Registrierung")>
    Public Class TagesAbweichung
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerialized()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' ID, PersNr, Stunden and Tag are value types, so a field-based stream must contain all
        ''' four, while Beginn and Ende may be absent.
        ''' </summary>
        Private IDField As Integer

        Private PersNrField As Integer

        Private StundenField As Double

        <System.Runtime.Serialization.OptionalField()>
        Private BeginnField As String

        <System.Runtime.Serialization.OptionalField()>
        Private EndeField As String

        Private TagField As Date

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' ID, PersNr and Stunden all lack an Order and are required, so each message starts with
        ''' these three in alphabetical order and fails to read if any is missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As Integer)
                If Not Me.IDField.Equals(value) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property PersNr() As Integer
            Get
                Return Me.PersNrField
            End Get
            Set(ByVal value As Integer)
                If Not Me.PersNrField.Equals(value) Then
                    Me.PersNrField = value
                    Me.RaisePropertyChanged("PersNr")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property Stunden() As Double
            Get
                Return Me.StundenField
            End Get
            Set(ByVal value As Double)
                ' As in Projekt, Double.Equals makes NaN equal to NaN, so repeated NaN assignments
                ' raise at most one event.
                If Not Me.StundenField.Equals(value) Then
                    Me.StundenField = value
                    Me.RaisePropertyChanged("Stunden")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Beginn and Ende are plain strings, not times; they are stored as given and left out of
        ''' the output when Nothing, and nothing here checks or parses their content.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=3)>
        Public Property Beginn() As String
            Get
                Return Me.BeginnField
            End Get
            Set(ByVal value As String)
                ' A new string instance with the same text as the current Beginn still raises
                ' PropertyChanged, because the check is by reference.
                If Not Object.ReferenceEquals(Me.BeginnField, value) Then
                    Me.BeginnField = value
                    Me.RaisePropertyChanged("Beginn")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=4)>
        Public Property Ende() As String
            Get
                Return Me.EndeField
            End Get
            Set(ByVal value As String)
                If Not Object.ReferenceEquals(Me.EndeField, value) Then
                    Me.EndeField = value
                    Me.RaisePropertyChanged("Ende")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Tag is required and written last (Order 5); its setter ignores a change of Kind alone,
        ''' since Date.Equals compares ticks only.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True, Order:=5)>
        Public Property Tag() As Date
            Get
                Return Me.TagField
            End Get
            Set(ByVal value As Date)
                If Not Me.TagField.Equals(value) Then
                    Me.TagField = value
                    Me.RaisePropertyChanged("Tag")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Terminart has no ordered members, so the serializer writes Bezeichnung, Farbe and ID in that
    ''' alphabetical order; Bezeichnung is optional on the wire, the two integers are required.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"),
     System.Runtime.Serialization.DataContractAttribute(Name:="Terminart", [Namespace]:="http://www.projektportal.example/Registrierung")>
    Public Class Terminart
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerialized()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalField()>
        Private BezeichnungField As String

        ''' <summary>
        ''' Farbe is held as a plain Integer; the class attaches no meaning to it and passes it
        ''' through unchanged.
        ''' </summary>
        Private FarbeField As Integer

        Private IDField As Integer

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False)>
        Public Property Bezeichnung() As String
            Get
                Return Me.BezeichnungField
            End Get
            Set(ByVal value As String)
                If Not Object.ReferenceEquals(Me.BezeichnungField, value) Then
                    Me.BezeichnungField = value
                    Me.RaisePropertyChanged("Bezeichnung")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property Farbe() As Integer
            Get
                Return Me.FarbeField
            End Get
            Set(ByVal value As Integer)
                ' An unchanged Farbe raises nothing, so a UI bound to it refreshes only when the
                ' number differs.
                If Not Me.FarbeField.Equals(value) Then
                    Me.FarbeField = value
                    Me.RaisePropertyChanged("Farbe")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As Integer)
                If Not Me.IDField.Equals(value) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Textbaustein pairs a required ID with an optional Text; with no Order on either, they
    ''' serialize alphabetically as ID then Text.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"),
     System.Runtime.Serialization.DataContractAttribute(Name:="Textbaustein", [Namespace]:="http://www.projektportal.example/Registrierung")>
    Public Class Textbaustein
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerialized()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        Private IDField As Integer

        <System.Runtime.Serialization.OptionalField()>
        Private TextField As String

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As Integer)
                If Not Me.IDField.Equals(value) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False)>
        Public Property Text() As String
            Get
                Return Me.TextField
            End Get
            Set(ByVal value As String)
                ' Reference comparison again: reloading the same text into a fresh string raises
                ' PropertyChanged even though the visible value is the same.
                If Not Object.ReferenceEquals(Me.TextField, value) Then
                    Me.TextField = value
                    Me.RaisePropertyChanged("Text")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Vorlage writes ID first because it has no Order, then Bezeichnung (Order 1) and Datei (Order
    ''' 2); only ID is required.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"),
     System.Runtime.Serialization.DataContractAttribute(Name:="Vorlage", [Namespace]:="http://www.projektportal.example/Registrierung")>
    Public Class Vorlage
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerialized()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        Private IDField As Integer

        <System.Runtime.Serialization.OptionalField()>
        Private BezeichnungField As String

        <System.Runtime.Serialization.OptionalField()>
        Private DateiField As String

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As Integer)
                If Not Me.IDField.Equals(value) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Bezeichnung and Datei are left out when Nothing, so a reader must allow either to be
        ''' missing; Datei is kept as an opaque string and not checked here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)>
        Public Property Bezeichnung() As String
            Get
                Return Me.BezeichnungField
            End Get
            Set(ByVal value As String)
                If Not Object.ReferenceEquals(Me.BezeichnungField, value) Then
                    Me.BezeichnungField = value
                    Me.RaisePropertyChanged("Bezeichnung")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)>
        Public Property Datei() As String
            Get
                Return Me.DateiField
            End Get
            Set(ByVal value As String)
                ' Datei follows the same rule as every other string setter: a change means a
                ' different string instance, not different text.
                If Not Object.ReferenceEquals(Me.DateiField, value) Then
                    Me.DateiField = value
                    Me.RaisePropertyChanged("Datei")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Each of these classes declares its own event and raiser with identical behaviour; no
        ''' base class is shared, so a change to notification must be made in every class.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected so a derived class can raise notifications for its own properties through the
        ''' same event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
