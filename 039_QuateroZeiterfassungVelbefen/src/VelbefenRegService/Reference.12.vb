' Defines three data-contract types, MGWS, MobilesGe and Monat, that WCF's DataContractSerializer
' writes to and reads from XML in one shared contract namespace. Each type keeps its values in
' private fields behind public properties. The serializer writes and reads these properties in the
' Order given on each DataMember. Every property setter except ExtensionData raises
' PropertyChanged, and only when the new value differs from the stored one. Incoming elements that
' match no member are kept in ExtensionData and written out again on the next serialization. Monat
' also carries an array of Tag items next to its Double, Date, Integer and Boolean totals.
Option Strict On
Option Explicit On

Imports System

Namespace VelbefenRegService
    
    ''' <summary>
    ''' Serializes as the data contract named MGWS. The required members ID, PNR, Typ, GeraeteNr and
    ''' Status must appear in incoming XML, or deserialization throws. The four string members may
    ''' be absent and then stay Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MGWS", [Namespace]:="http://www.zeitportal.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class MGWS
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the elements found in incoming XML that match no data member here. NonSerialized
        ''' keeps this field out of field-based serialization under the Serializable attribute, so
        ''' only the data-contract path carries these elements.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Starts at 0 until set. ID is required and keeps the default EmitDefaultValue, so a 0 is
        ''' still written out rather than omitted.
        ''' </summary>
        Private IDField As Integer
        
        ''' <summary>
        ''' OptionalField lets field-based deserialization accept a stream that lacks this field,
        ''' leaving it Nothing. The Integer and Boolean fields carry no such marker.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MNameField As String
        
        Private PNRField As Integer
        
        Private TypField As Integer
        
        Private GeraeteNrField As Integer
        
        Private StatusField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EvrovanBenutzerField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TypStringField As String
        
        ''' <summary>
        ''' Browsable(False) hides this from property grids. The serializer fills it during
        ''' deserialization and reads it back on serialization, so setting it to Nothing drops the
        ''' unknown elements from the next outgoing message.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Stores the value with no change check and raises no PropertyChanged, unlike
                ' every other setter in these types.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No Order is given, so ID takes the default order and is placed ahead of every member
        ''' that has an explicit Order, making it first in the element sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' Integer.Equals compares values. Writing 5 over a stored 5 raises nothing, while
                ' writing 5 over 7 stores 5 and raises PropertyChanged with the name ID.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' With EmitDefaultValue False, a Nothing string is left out of the serialized output
        ''' entirely. An empty string is still written, because it is not the default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Bezeichnung() As String
            Get
                Return Me.BezeichnungField
            End Get
            Set
                ' Strings are compared by reference, not by content. Assigning the same instance
                ' is ignored, but a different instance holding equal text replaces the field and
                ' raises PropertyChanged again.
                If (Object.ReferenceEquals(Me.BezeichnungField, value) <> true) Then
                    Me.BezeichnungField = value
                    Me.RaisePropertyChanged("Bezeichnung")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property MName() As String
            Get
                Return Me.MNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MNameField, value) <> true) Then
                    Me.MNameField = value
                    Me.RaisePropertyChanged("MName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required at Order 3, so incoming XML must place PNR after ID and the optional strings. A
        ''' missing PNR element makes deserialization fail instead of leaving 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property PNR() As Integer
            Get
                Return Me.PNRField
            End Get
            Set
                If (Me.PNRField.Equals(value) <> true) Then
                    Me.PNRField = value
                    Me.RaisePropertyChanged("PNR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Typ() As Integer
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property GeraeteNr() As Integer
            Get
                Return Me.GeraeteNrField
            End Get
            Set
                If (Me.GeraeteNrField.Equals(value) <> true) Then
                    Me.GeraeteNrField = value
                    Me.RaisePropertyChanged("GeraeteNr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property Status() As Boolean
            Get
                Return Me.StatusField
            End Get
            Set
                If (Me.StatusField.Equals(value) <> true) Then
                    Me.StatusField = value
                    Me.RaisePropertyChanged("Status")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EvrovanBenutzer and TypString, at Orders 7 and 8, close the MGWS element sequence. Both
        ''' are optional strings, so a sender may leave them out without error.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public Property EvrovanBenutzer() As String
            Get
                Return Me.EvrovanBenutzerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EvrovanBenutzerField, value) <> true) Then
                    Me.EvrovanBenutzerField = value
                    Me.RaisePropertyChanged("EvrovanBenutzer")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public Property TypString() As String
            Get
                Return Me.TypStringField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TypStringField, value) <> true) Then
                    Me.TypStringField = value
                    Me.RaisePropertyChanged("TypString")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers can only be attached once the object exists. Setters that run while the
        ''' serializer fills a fresh instance therefore reach no handler.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Receives the literal property name passed by each setter, so renaming a property without
        ''' changing its literal leaves listeners waiting for the old name. RaiseEvent with no
        ''' handlers attached does nothing, so no Nothing check is needed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Serializes as the data contract named MobilesGe. It shares its first four members with MGWS
    ''' (ID, Bezeichnung, MName, PNR), then adds an Integer Pin and seven required Boolean flags at
    ''' Orders 5 to 11, so incoming XML must supply every flag.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MobilesGe", [Namespace]:="http://www.zeitportal.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class MobilesGe
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MNameField As String
        
        Private PNRField As Integer
        
        ''' <summary>
        ''' Pin is held as an Integer, so any leading zeros in a textual form are lost: text 0042
        ''' parsed into it is stored and sent as 42.
        ''' </summary>
        Private PinField As Integer
        
        Private StatusField As Boolean
        
        Private EchtZField As Boolean
        
        Private OnlyEZField As Boolean
        
        Private AllMonField As Boolean
        
        Private GPSOrtungField As Boolean
        
        Private KeineManZEField As Boolean
        
        Private DecTimeField As Boolean
        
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
        ''' Required like every non-string member of this type. Only Bezeichnung and MName may be
        ''' missing on input.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property MName() As String
            Get
                Return Me.MNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MNameField, value) <> true) Then
                    Me.MNameField = value
                    Me.RaisePropertyChanged("MName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property PNR() As Integer
            Get
                Return Me.PNRField
            End Get
            Set
                If (Me.PNRField.Equals(value) <> true) Then
                    Me.PNRField = value
                    Me.RaisePropertyChanged("PNR")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required at Order 4, so Pin is written even when it is 0. A receiver cannot tell an
        ''' unset Pin from a Pin of 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Pin() As Integer
            Get
                Return Me.PinField
            End Get
            Set
                If (Me.PinField.Equals(value) <> true) Then
                    Me.PinField = value
                    Me.RaisePropertyChanged("Pin")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Status() As Boolean
            Get
                Return Me.StatusField
            End Get
            Set
                ' Boolean.Equals lets only a real flip through. Setting Status to True twice
                ' stores it and raises PropertyChanged once.
                If (Me.StatusField.Equals(value) <> true) Then
                    Me.StatusField = value
                    Me.RaisePropertyChanged("Status")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property EchtZ() As Boolean
            Get
                Return Me.EchtZField
            End Get
            Set
                If (Me.EchtZField.Equals(value) <> true) Then
                    Me.EchtZField = value
                    Me.RaisePropertyChanged("EchtZ")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property OnlyEZ() As Boolean
            Get
                Return Me.OnlyEZField
            End Get
            Set
                If (Me.OnlyEZField.Equals(value) <> true) Then
                    Me.OnlyEZField = value
                    Me.RaisePropertyChanged("OnlyEZ")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property AllMon() As Boolean
            Get
                Return Me.AllMonField
            End Get
            Set
                If (Me.AllMonField.Equals(value) <> true) Then
                    Me.AllMonField = value
                    Me.RaisePropertyChanged("AllMon")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property GPSOrtung() As Boolean
            Get
                Return Me.GPSOrtungField
            End Get
            Set
                If (Me.GPSOrtungField.Equals(value) <> true) Then
                    Me.GPSOrtungField = value
                    Me.RaisePropertyChanged("GPSOrtung")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
        Public Property KeineManZE() As Boolean
            Get
                Return Me.KeineManZEField
            End Get
            Set
                If (Me.KeineManZEField.Equals(value) <> true) Then
                    Me.KeineManZEField = value
                    Me.RaisePropertyChanged("KeineManZE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DecTime at Order 11 is the last element of MobilesGe. A member added after it needs
        ''' Order 12 or higher to leave the existing element sequence unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
        Public Property DecTime() As Boolean
            Get
                Return Me.DecTimeField
            End Get
            Set
                If (Me.DecTimeField.Equals(value) <> true) Then
                    Me.DecTimeField = value
                    Me.RaisePropertyChanged("DecTime")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each class declares its own PropertyChanged and RaisePropertyChanged, so handlers
        ''' attached to a MobilesGe see only its own property names.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Serializes as the data contract named Monat. It holds a Tage array and a Name, followed by
    ''' Date, Double, Integer and Boolean members at Orders 2 to 17, all required. Only Tage and
    ''' Name may be absent on input, and they are omitted on output when Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Monat", [Namespace]:="http://www.zeitportal.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Monat
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' With OptionalField, a field-based stream that lacks this array leaves it Nothing rather
        ''' than empty, so readers must handle both Nothing and a zero-length array.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TageField() As Tag
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        ''' <summary>
        ''' Date fields start at Date.MinValue. Because they are required, that value is still
        ''' written out when the field was never set.
        ''' </summary>
        Private LetzteAendField As Date
        
        Private AbgeschlossenField As Date
        
        Private SollStdField As Double
        
        Private IstStdField As Double
        
        Private StundenField As Double
        
        Private UebStdField As Double
        
        Private KrankField As Double
        
        Private UrlaubField As Double
        
        Private ZeitausgleichField As Double
        
        Private AusloesetageField As Double
        
        Private BezStdField As Double
        
        Private JahrField As Integer
        
        Private PersNrField As Integer
        
        Private RUStdField As Double
        
        Private RUrlField As Double
        
        Private RUUNeuField As Boolean
        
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
        ''' Tage has no Order, so it comes before Name and all ordered members in the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Tage() As Tag()
            Get
                Return Me.TageField
            End Get
            Set
                ' The array is compared by reference. Editing elements inside the current array
                ' raises no PropertyChanged; only assigning a different array or Nothing does.
                If (Object.ReferenceEquals(Me.TageField, value) <> true) Then
                    Me.TageField = value
                    Me.RaisePropertyChanged("Tage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property LetzteAend() As Date
            Get
                Return Me.LetzteAendField
            End Get
            Set
                ' DateTime.Equals compares ticks and ignores Kind. Assigning a Utc value over a
                ' Local value with equal ticks keeps the old value and its Kind, and raises
                ' nothing.
                If (Me.LetzteAendField.Equals(value) <> true) Then
                    Me.LetzteAendField = value
                    Me.RaisePropertyChanged("LetzteAend")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Abgeschlossen() As Date
            Get
                Return Me.AbgeschlossenField
            End Get
            Set
                If (Me.AbgeschlossenField.Equals(value) <> true) Then
                    Me.AbgeschlossenField = value
                    Me.RaisePropertyChanged("Abgeschlossen")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Hour totals are Doubles compared exactly. A value that differs only in its last bit from
        ''' the stored one, as sums of fractions can, counts as a change and raises PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property SollStd() As Double
            Get
                Return Me.SollStdField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN, so assigning NaN over NaN raises
                ' nothing. It also treats 0.0 as equal to -0.0, so changing only the sign of zero
                ' neither stores the new value nor raises.
                If (Me.SollStdField.Equals(value) <> true) Then
                    Me.SollStdField = value
                    Me.RaisePropertyChanged("SollStd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property IstStd() As Double
            Get
                Return Me.IstStdField
            End Get
            Set
                If (Me.IstStdField.Equals(value) <> true) Then
                    Me.IstStdField = value
                    Me.RaisePropertyChanged("IstStd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property Stunden() As Double
            Get
                Return Me.StundenField
            End Get
            Set
                If (Me.StundenField.Equals(value) <> true) Then
                    Me.StundenField = value
                    Me.RaisePropertyChanged("Stunden")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property UebStd() As Double
            Get
                Return Me.UebStdField
            End Get
            Set
                If (Me.UebStdField.Equals(value) <> true) Then
                    Me.UebStdField = value
                    Me.RaisePropertyChanged("UebStd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
        Public Property Zeitausgleich() As Double
            Get
                Return Me.ZeitausgleichField
            End Get
            Set
                If (Me.ZeitausgleichField.Equals(value) <> true) Then
                    Me.ZeitausgleichField = value
                    Me.RaisePropertyChanged("Zeitausgleich")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
        Public Property Ausloesetage() As Double
            Get
                Return Me.AusloesetageField
            End Get
            Set
                If (Me.AusloesetageField.Equals(value) <> true) Then
                    Me.AusloesetageField = value
                    Me.RaisePropertyChanged("Ausloesetage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
        Public Property BezStd() As Double
            Get
                Return Me.BezStdField
            End Get
            Set
                If (Me.BezStdField.Equals(value) <> true) Then
                    Me.BezStdField = value
                    Me.RaisePropertyChanged("BezStd")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Jahr and PersNr are Integers at Orders 13 and 14, placed between the Double totals, and
        ''' incoming XML must present them in that position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
        Public Property RUStd() As Double
            Get
                Return Me.RUStdField
            End Get
            Set
                If (Me.RUStdField.Equals(value) <> true) Then
                    Me.RUStdField = value
                    Me.RaisePropertyChanged("RUStd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
        Public Property RUrl() As Double
            Get
                Return Me.RUrlField
            End Get
            Set
                If (Me.RUrlField.Equals(value) <> true) Then
                    Me.RUrlField = value
                    Me.RaisePropertyChanged("RUrl")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RUUNeu, at Order 17, is the final Monat member and its only Boolean.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
        Public Property RUUNeu() As Boolean
            Get
                Return Me.RUUNeuField
            End Get
            Set
                If (Me.RUUNeuField.Equals(value) <> true) Then
                    Me.RUUNeuField = value
                    Me.RaisePropertyChanged("RUUNeu")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Monat has eighteen notifying members. Assigning new values to all of them raises up to
        ''' eighteen separate events, one for each value that actually changes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Passes Me as the sender, so a handler shared across several Monat objects can tell
            ' which one changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
