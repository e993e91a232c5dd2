' Defines two serializable record types exchanged with a remote service as XML data contracts. The
' first holds integer settings for a person, including a week range and a year, plus one Boolean
' flag; the second holds Double amounts, two dates, optional strings, a percentage, a flag and a
' person number. Both classes follow one pattern: each property wraps a private backing field, and
' its setter stores the value and raises PropertyChanged only when it differs from the stored one,
' so bound views refresh without redundant notifications. Serialization attributes fix element
' names, the XML namespace, which elements must be present and their order on the wire, while
' ExtensionData carries unknown elements through a read-and-write round trip. No call order is
' required; each instance's fields are the only shared state.
Option Strict On
Option Explicit On


Namespace VelbefenService
    
    ''' <summary>
    ''' The DataContract name and namespace must match the service's schema exactly, or
    ''' DataContractSerializer will not map incoming elements onto this type. Serializable lets
    ''' formatter-based serializers handle it as well, but DataContractSerializer follows the
    ''' DataContract attribute when both are present. DebuggerStepThrough makes the debugger step
    ''' over these accessors instead of into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Import_WochenAbweichung", [Namespace]:="http://www.timeservice.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Import_WochenAbweichung
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements read from the wire that match no member here, so extra data from a newer
        ''' contract survives being read and sent back unchanged. NonSerialized keeps it out of
        ''' formatter-based serialization, which therefore drops those extra elements.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' All eight backing fields are value types, so a fresh instance has 0 or False in every
        ''' member until set, and because every member is required those defaults are still written
        ''' out rather than omitted.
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
        ''' Browsable(False) hides this member from property grids; the serializer reaches it
        ''' through the IExtensibleDataObject interface, and unlike the other setters this one
        ''' raises no change notification.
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
        ''' IsRequired makes deserialization throw a SerializationException when the ID element is
        ''' absent. With no Order, ID and PersNr are written before every ordered member,
        ''' alphabetically between themselves, so the element sequence is ID, PersNr, then KWStart
        ''' through Jaehrlich by Order 2 to 7.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' Integer.Equals compares by value, so assigning 5 over a stored 5 changes nothing
                ' and raises no event, while 5 to 6 stores and notifies.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No range check is applied; zero or negative numbers are stored and sent exactly as
        ''' given.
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
        ''' Order numbers only need to be relative, so starting at 2 is allowed. Elements arriving
        ''' out of this sequence are not matched to their members, so a required one then counts as
        ''' missing and reading fails.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property KWStart() As Integer
            Get
                Return Me.KWStartField
            End Get
            Set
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
        ''' Boolean.Equals compares values, so the event fires only on an actual switch between True
        ''' and False.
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
        ''' Raised synchronously from inside each setter on whatever thread made the assignment, so
        ''' handlers run before the setter returns and already see the new value in the property.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so derived classes can notify for their own members. RaiseEvent with no
        ''' subscribers does nothing, so setters work with no handler attached. The string passed
        ''' must match the property name exactly, because binding code matches on it and nothing
        ''' here checks it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<summary>
    '''Zeitsatz
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ZeitI", [Namespace]:="http://www.timeservice.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class ZeitI
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Each ZeitI instance carries one record; as in the class above, this field keeps
        ''' unrecognised incoming elements for round-tripping and is skipped by formatter-based
        ''' serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The eight Double members are all required, so each is always written, as 0 when never
        ''' set, and reading fails if any is missing.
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
        ''' OptionalField tells formatter-based deserialization that a stream lacking this field is
        ''' still valid, leaving it Nothing; DataContractSerializer ignores it and goes by
        ''' EmitDefaultValue and IsRequired on the property instead.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VorgangsNrField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VonField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BisField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KostenstelleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BemerkungField As String
        
        ''' <summary>
        ''' Prozent is a plain Integer with no bounds check, so any value, negative or large, is
        ''' stored and sent as given.
        ''' </summary>
        Private ProzentField As Integer
        
        Private AusloeseField As Boolean
        
        Private PersNrField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AdresseField As String
        
        Private AufgezeichnetField As Date
        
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
        ''' Stunden, UeberStd and Urlaub carry no Order, so they are written first in alphabetical
        ''' order, ahead of Krank at Order 3 and the rest up to Aufgezeichnet at Order 20.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Stunden() As Double
            Get
                Return Me.StundenField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN, so assigning NaN twice notifies only
                ' once, whereas the = operator would call them unequal. It also treats 0.0 and
                ' -0.0 as equal, so switching between them neither stores the new sign nor raises
                ' the event.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property Datum() As Date
            Get
                Return Me.DatumField
            End Get
            Set
                ' DateTime.Equals compares only ticks and ignores Kind, so assigning the same
                ' instant with a different Kind keeps the old value and its Kind and raises no
                ' event.
                If (Me.DatumField.Equals(value) <> true) Then
                    Me.DatumField = value
                    Me.RaisePropertyChanged("Datum")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue False leaves the element out when the string is Nothing, and because it
        ''' is not required a missing element reads back as Nothing. An empty string is not the
        ''' default, so it is still written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public Property VorgangsNr() As String
            Get
                Return Me.VorgangsNrField
            End Get
            Set
                ' ReferenceEquals compares instances, not text, so assigning an equal string held
                ' in a different instance still stores it and raises PropertyChanged; only the
                ' very same instance, or Nothing over Nothing, is skipped.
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
        ''' From here Prozent, Ausloese and PersNr are required again, so they are written even at 0
        ''' or False and must be present when reading.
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
        ''' An unset Aufgezeichnet holds the Date default, DateTime.MinValue, and is still written
        ''' because the member is required; the same holds for Datum.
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
        ''' Same synchronous event as in the class above; each instance keeps its own list of
        ''' subscribers.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Passes the name through unchanged, so a misspelt name reaches handlers as given and
        ''' matches no property.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
