' Defines three data contracts, Anwdaten, UpdateHis and RABenutzer, for records read and written
' as XML under the Registrierung contract namespace, and also usable for data binding through
' change notification. Each public property wraps one private field. Its setter stores a new value
' and raises PropertyChanged only when that value differs, comparing String and Byte() members by
' identity and value types by Equals. DataMember attributes fix the element order, which members
' must be present on read, and which members that are Nothing are left out on write. ExtensionData
' in each class keeps elements the contract cannot map, so they survive a read followed by a write
' of the same instance. The three classes share no state and no code.
Option Strict On
Option Explicit On


Namespace VelbefenRegService
    
    ''' <summary>
    ''' Anwdaten holds 44 serialized members. The 21 String and Byte() members are optional and
    ''' dropped when Nothing. The 23 Boolean, Integer, Date and Double members are required.
    ''' DebuggerStepThrough makes the debugger step over these accessors instead of into them, so
    ''' breakpoints must go inside a setter to stop there.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Anwdaten", [Namespace]:="http://www.registration-service.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Anwdaten
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps this buffer out of the field-based path that SerializableAttribute
        ''' enables. Only the data contract path fills and reads it, through the ExtensionData
        ''' property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets field-based deserialization of a stream that lacks this field
        ''' succeed, leaving the field Nothing. Fields without the mark, such as the Modul flags
        ''' below, must be present in such a stream.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Name2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StraßeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PLZField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrtField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LandField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TelefonField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FaxField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MobilField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EMailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KeyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ConStringField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExportField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProgVersionField As String
        
        ''' <summary>
        ''' The Boolean, Integer, Date and Double fields start at False, 0 or Date.MinValue. Their
        ''' properties are IsRequired, so each value is written even when it was never set, and a
        ''' read without its element fails.
        ''' </summary>
        Private Modul1Field As Boolean
        
        Private Modul2Field As Boolean
        
        Private Modul3Field As Boolean
        
        Private Modul4Field As Boolean
        
        Private Modul5Field As Boolean
        
        Private Modul6Field As Boolean
        
        Private Modul7Field As Boolean
        
        Private Modul8Field As Boolean
        
        Private AnzahlMField As Integer
        
        Private AnzahlPField As Integer
        
        Private KundenNrField As Integer
        
        Private ADGruppeField As Integer
        
        Private EvrovanKNrField As Integer
        
        Private AktivField As Boolean
        
        ''' <summary>
        ''' Logo is the only array member. Because its setter compares references, changing bytes
        ''' inside the stored array raises no PropertyChanged, while assigning a new array with
        ''' identical bytes does.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LogoField() As Byte
        
        Private EvrovanField As Boolean
        
        Private AppField As Boolean
        
        Private VAbschlField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KontaktField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VonField As String
        
        Private AmField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BemerkungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private APartnerField As String
        
        Private BankeinzugField As Date
        
        ''' <summary>
        ''' Betrag and EvrovanAnteil are required Double members. 0 is always written, never
        ''' omitted.
        ''' </summary>
        Private BetragField As Double
        
        Private EvrovanAnteilField As Double
        
        Private WiedervorlageField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WVTextField As String
        
        Private FIBUField As Boolean
        
        ''' <summary>
        ''' Browsable(False) hides this property from property grids. Unlike the data properties,
        ''' its setter raises no PropertyChanged. On read, the serializer puts unmapped elements
        ''' here, and on the next write of the same instance it emits them again.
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
        ''' Name, Name2 and Straße carry no Order, so they are written before every ordered member
        ''' and sorted by name among themselves: Name, Name2, Straße, then PLZ (Order 3), Ort (4)
        ''' and so on up to FIBU (43). EmitDefaultValue False drops the element only when the value
        ''' is Nothing; an empty string is still written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                ' Strings are compared by identity, not by text. Setting a different String
                ' instance with the same characters still stores it and raises PropertyChanged,
                ' while setting Nothing over Nothing raises nothing. Every String setter in the
                ' three classes follows this rule.
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    ' The event fires after the field is assigned, so a handler that reads Name
                    ' sees the new value. The literal must match the property name; if the
                    ' property is renamed and the string is not, listeners keyed on the new name
                    ' never hear of changes.
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Name2() As String
            Get
                Return Me.Name2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Name2Field, value) <> true) Then
                    Me.Name2Field = value
                    Me.RaisePropertyChanged("Name2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Straße() As String
            Get
                Return Me.StraßeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StraßeField, value) <> true) Then
                    Me.StraßeField = value
                    Me.RaisePropertyChanged("Straße")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order values need not start at 0 or be contiguous; the serializer sorts by them. On
        ''' read, elements are expected in this order. An element that arrives out of place is not
        ''' matched to its member and ends up in ExtensionData, and if that member is required the
        ''' read fails. An Order change here must therefore be matched by the other side.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property PLZ() As String
            Get
                Return Me.PLZField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PLZField, value) <> true) Then
                    Me.PLZField = value
                    Me.RaisePropertyChanged("PLZ")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Ort() As String
            Get
                Return Me.OrtField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OrtField, value) <> true) Then
                    Me.OrtField = value
                    Me.RaisePropertyChanged("Ort")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property Land() As String
            Get
                Return Me.LandField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LandField, value) <> true) Then
                    Me.LandField = value
                    Me.RaisePropertyChanged("Land")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property Telefon() As String
            Get
                Return Me.TelefonField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TelefonField, value) <> true) Then
                    Me.TelefonField = value
                    Me.RaisePropertyChanged("Telefon")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public Property Fax() As String
            Get
                Return Me.FaxField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FaxField, value) <> true) Then
                    Me.FaxField = value
                    Me.RaisePropertyChanged("Fax")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public Property Mobil() As String
            Get
                Return Me.MobilField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MobilField, value) <> true) Then
                    Me.MobilField = value
                    Me.RaisePropertyChanged("Mobil")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No format check is made on EMail or the other contact strings. Any text, including an
        ''' empty string, is stored and written as given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public Property EMail() As String
            Get
                Return Me.EMailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EMailField, value) <> true) Then
                    Me.EMailField = value
                    Me.RaisePropertyChanged("EMail")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property Key() As String
            Get
                Return Me.KeyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.KeyField, value) <> true) Then
                    Me.KeyField = value
                    Me.RaisePropertyChanged("Key")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Property ConString() As String
            Get
                Return Me.ConStringField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ConStringField, value) <> true) Then
                    Me.ConStringField = value
                    Me.RaisePropertyChanged("ConString")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public Property Data() As String
            Get
                Return Me.DataField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataField, value) <> true) Then
                    Me.DataField = value
                    Me.RaisePropertyChanged("Data")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public Property Export() As String
            Get
                Return Me.ExportField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ExportField, value) <> true) Then
                    Me.ExportField = value
                    Me.RaisePropertyChanged("Export")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public Property ProgVersion() As String
            Get
                Return Me.ProgVersionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ProgVersionField, value) <> true) Then
                    Me.ProgVersionField = value
                    Me.RaisePropertyChanged("ProgVersion")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired True makes a read fail with a SerializationException when the Modul1 element
        ''' is absent. On write the value is always emitted, False included. The same holds for
        ''' every IsRequired member that follows.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
        Public Property Modul1() As Boolean
            Get
                Return Me.Modul1Field
            End Get
            Set
                ' Boolean.Equals compares values, so assigning the value already stored neither
                ' writes the field nor raises PropertyChanged. The Integer, Date and Double
                ' setters work the same way.
                If (Me.Modul1Field.Equals(value) <> true) Then
                    Me.Modul1Field = value
                    Me.RaisePropertyChanged("Modul1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
        Public Property Modul2() As Boolean
            Get
                Return Me.Modul2Field
            End Get
            Set
                If (Me.Modul2Field.Equals(value) <> true) Then
                    Me.Modul2Field = value
                    Me.RaisePropertyChanged("Modul2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
        Public Property Modul3() As Boolean
            Get
                Return Me.Modul3Field
            End Get
            Set
                If (Me.Modul3Field.Equals(value) <> true) Then
                    Me.Modul3Field = value
                    Me.RaisePropertyChanged("Modul3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
        Public Property Modul4() As Boolean
            Get
                Return Me.Modul4Field
            End Get
            Set
                If (Me.Modul4Field.Equals(value) <> true) Then
                    Me.Modul4Field = value
                    Me.RaisePropertyChanged("Modul4")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=19)>  _
        Public Property Modul5() As Boolean
            Get
                Return Me.Modul5Field
            End Get
            Set
                If (Me.Modul5Field.Equals(value) <> true) Then
                    Me.Modul5Field = value
                    Me.RaisePropertyChanged("Modul5")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=20)>  _
        Public Property Modul6() As Boolean
            Get
                Return Me.Modul6Field
            End Get
            Set
                If (Me.Modul6Field.Equals(value) <> true) Then
                    Me.Modul6Field = value
                    Me.RaisePropertyChanged("Modul6")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=21)>  _
        Public Property Modul7() As Boolean
            Get
                Return Me.Modul7Field
            End Get
            Set
                If (Me.Modul7Field.Equals(value) <> true) Then
                    Me.Modul7Field = value
                    Me.RaisePropertyChanged("Modul7")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=22)>  _
        Public Property Modul8() As Boolean
            Get
                Return Me.Modul8Field
            End Get
            Set
                If (Me.Modul8Field.Equals(value) <> true) Then
                    Me.Modul8Field = value
                    Me.RaisePropertyChanged("Modul8")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' AnzahlM and AnzahlP accept any Int32. The setter checks no range, so a negative count is
        ''' stored, notified and written exactly as given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=23)>  _
        Public Property AnzahlM() As Integer
            Get
                Return Me.AnzahlMField
            End Get
            Set
                If (Me.AnzahlMField.Equals(value) <> true) Then
                    Me.AnzahlMField = value
                    Me.RaisePropertyChanged("AnzahlM")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=24)>  _
        Public Property AnzahlP() As Integer
            Get
                Return Me.AnzahlPField
            End Get
            Set
                If (Me.AnzahlPField.Equals(value) <> true) Then
                    Me.AnzahlPField = value
                    Me.RaisePropertyChanged("AnzahlP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=25)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=26)>  _
        Public Property ADGruppe() As Integer
            Get
                Return Me.ADGruppeField
            End Get
            Set
                If (Me.ADGruppeField.Equals(value) <> true) Then
                    Me.ADGruppeField = value
                    Me.RaisePropertyChanged("ADGruppe")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=27)>  _
        Public Property EvrovanKNr() As Integer
            Get
                Return Me.EvrovanKNrField
            End Get
            Set
                If (Me.EvrovanKNrField.Equals(value) <> true) Then
                    Me.EvrovanKNrField = value
                    Me.RaisePropertyChanged("EvrovanKNr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=28)>  _
        Public Property Aktiv() As Boolean
            Get
                Return Me.AktivField
            End Get
            Set
                If (Me.AktivField.Equals(value) <> true) Then
                    Me.AktivField = value
                    Me.RaisePropertyChanged("Aktiv")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DataContractSerializer writes a Byte() as base64 text inside a single element. When Logo
        ''' is Nothing the element is omitted, but a zero-length array still produces an empty
        ''' element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=29)>  _
        Public Property Logo() As Byte()
            Get
                Return Me.LogoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LogoField, value) <> true) Then
                    Me.LogoField = value
                    Me.RaisePropertyChanged("Logo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=30)>  _
        Public Property Evrovan() As Boolean
            Get
                Return Me.EvrovanField
            End Get
            Set
                If (Me.EvrovanField.Equals(value) <> true) Then
                    Me.EvrovanField = value
                    Me.RaisePropertyChanged("Evrovan")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=31)>  _
        Public Property App() As Boolean
            Get
                Return Me.AppField
            End Get
            Set
                If (Me.AppField.Equals(value) <> true) Then
                    Me.AppField = value
                    Me.RaisePropertyChanged("App")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Because a Date member is required, an instance whose VAbschl was never set sends
        ''' Date.MinValue rather than leaving the element out. A reader cannot tell an unset date
        ''' from one deliberately set to that minimum.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=32)>  _
        Public Property VAbschl() As Date
            Get
                Return Me.VAbschlField
            End Get
            Set
                ' Date.Equals compares only ticks and ignores Kind. Assigning a Utc value with the
                ' same ticks as a stored Local value is therefore skipped: the field keeps its old
                ' Kind, which also decides how the date is written, and no event fires. Every Date
                ' setter in the three classes behaves this way.
                If (Me.VAbschlField.Equals(value) <> true) Then
                    Me.VAbschlField = value
                    Me.RaisePropertyChanged("VAbschl")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=33)>  _
        Public Property Kontakt() As String
            Get
                Return Me.KontaktField
            End Get
            Set
                If (Object.ReferenceEquals(Me.KontaktField, value) <> true) Then
                    Me.KontaktField = value
                    Me.RaisePropertyChanged("Kontakt")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=34)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=35)>  _
        Public Property Am() As Date
            Get
                Return Me.AmField
            End Get
            Set
                If (Me.AmField.Equals(value) <> true) Then
                    Me.AmField = value
                    Me.RaisePropertyChanged("Am")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=36)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=37)>  _
        Public Property APartner() As String
            Get
                Return Me.APartnerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.APartnerField, value) <> true) Then
                    Me.APartnerField = value
                    Me.RaisePropertyChanged("APartner")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=38)>  _
        Public Property Bankeinzug() As Date
            Get
                Return Me.BankeinzugField
            End Get
            Set
                If (Me.BankeinzugField.Equals(value) <> true) Then
                    Me.BankeinzugField = value
                    Me.RaisePropertyChanged("Bankeinzug")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=39)>  _
        Public Property Betrag() As Double
            Get
                Return Me.BetragField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN. Setting NaN while NaN is already
                ' stored raises no event. The same applies to EvrovanAnteil.
                If (Me.BetragField.Equals(value) <> true) Then
                    Me.BetragField = value
                    Me.RaisePropertyChanged("Betrag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=40)>  _
        Public Property EvrovanAnteil() As Double
            Get
                Return Me.EvrovanAnteilField
            End Get
            Set
                If (Me.EvrovanAnteilField.Equals(value) <> true) Then
                    Me.EvrovanAnteilField = value
                    Me.RaisePropertyChanged("EvrovanAnteil")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=41)>  _
        Public Property Wiedervorlage() As Date
            Get
                Return Me.WiedervorlageField
            End Get
            Set
                If (Me.WiedervorlageField.Equals(value) <> true) Then
                    Me.WiedervorlageField = value
                    Me.RaisePropertyChanged("Wiedervorlage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=42)>  _
        Public Property WVText() As String
            Get
                Return Me.WVTextField
            End Get
            Set
                If (Object.ReferenceEquals(Me.WVTextField, value) <> true) Then
                    Me.WVTextField = value
                    Me.RaisePropertyChanged("WVText")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' FIBU carries the highest Order, 43, so it is the last element written for Anwdaten. A
        ''' new member meant to follow it needs Order 44 or higher, or Order 43 and a name that
        ''' sorts after FIBU.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=43)>  _
        Public Property FIBU() As Boolean
            Get
                Return Me.FIBUField
            End Get
            Set
                If (Me.FIBUField.Equals(value) <> true) Then
                    Me.FIBUField = value
                    Me.RaisePropertyChanged("FIBU")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DataContractSerializer assigns members through these property setters on read, so
        ''' RaisePropertyChanged runs then as well. A freshly created instance has no handlers yet,
        ''' and RaiseEvent with none attached does nothing.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that a subclass can raise PropertyChanged for its own members. Handlers run
        ''' synchronously on the thread that called the setter, before the setter returns, so a slow
        ''' or throwing handler delays or aborts the assignment call that triggered it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' UpdateHis holds one entry made of an Integer ID, a date, two optional strings and an Integer
    ''' Programm. ID has no Order and is written first. Datum, Version, Update and Programm follow
    ''' by their Orders 1 to 4.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UpdateHis", [Namespace]:="http://www.registration-service.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class UpdateHis
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private IDField As Integer
        
        ''' <summary>
        ''' Datum starts at Date.MinValue and, being required, is written even when never set, just
        ''' like the Date members of Anwdaten.
        ''' </summary>
        Private DatumField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VersionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UpdateField As String
        
        Private ProgrammField As Integer
        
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
        ''' ID is required but carries no Order, so the serializer places it ahead of every ordered
        ''' member. A value of 0 is legal and is written like any other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Version() As String
            Get
                Return Me.VersionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VersionField, value) <> true) Then
                    Me.VersionField = value
                    Me.RaisePropertyChanged("Version")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Version and Update are the only optional members of UpdateHis. When either is Nothing
        ''' its element is absent, and a reader leaves that property Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Update() As String
            Get
                Return Me.UpdateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UpdateField, value) <> true) Then
                    Me.UpdateField = value
                    Me.RaisePropertyChanged("Update")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Programm is required; a read of an UpdateHis element without it fails instead of
        ''' defaulting to 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Programm() As Integer
            Get
                Return Me.ProgrammField
            End Get
            Set
                If (Me.ProgrammField.Equals(value) <> true) Then
                    Me.ProgrammField = value
                    Me.RaisePropertyChanged("Programm")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Subscribers receive only the property name as a string. Changes to ExtensionData never
        ''' reach this event.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' No member of RABenutzer sets Order, so all four are written by name in ordinal order: ID,
    ''' Name, PW, Profil. PW precedes Profil because uppercase W sorts before lowercase r. ID and
    ''' Profil are required Integers, while Name and PW are left out when Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RABenutzer", [Namespace]:="http://www.registration-service.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class RABenutzer
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PWField As String
        
        Private ProfilField As Integer
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' PW has its own element, like Name. When the value is Nothing the element is omitted, so
        ''' a reader cannot tell an unset PW from one that was never sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property PW() As String
            Get
                Return Me.PWField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PWField, value) <> true) Then
                    Me.PWField = value
                    Me.RaisePropertyChanged("PW")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Profil is required; a reader given a RABenutzer element without Profil fails rather than
        ''' leaving the value at 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Profil() As Integer
            Get
                Return Me.ProfilField
            End Get
            Set
                If (Me.ProfilField.Equals(value) <> true) Then
                    Me.ProfilField = value
                    Me.RaisePropertyChanged("Profil")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raises the event in the same way as the raisers of the other two classes, synchronously
        ''' and with the given name unchecked. A misspelled literal in a setter reaches subscribers
        ''' unchanged.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
