' Defines three data classes that XmlSerializer maps to and from SOAP types carrying a SQL server
' message, a transaction descriptor and a row count. Each class only keeps values in private
' backing fields behind read/write properties, with no validation or logic, so whatever values are
' set or deserialized are returned unchanged. The XmlType attribute on each class ties it to its
' own XML namespace, which is how a serializer matches incoming elements to these types, so
' editing those namespaces breaks that matching.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace de.quatero.ftp
    
    ''' <summary>
    ''' When the XML omits an element, the serializer does not set that property, so the Integer
    ''' fields stay 0 and the String fields stay Nothing; callers cannot tell an absent value from a
    ''' zero.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlMessage"),  _
     System.SerializableAttribute()>  _
    Public Class SqlMessage
        
        ''' <summary>
        ''' Backing field for the property written as [Class]; the brackets are required because
        ''' Class is a Visual Basic keyword, and callers use the same bracketed form.
        ''' </summary>
        Private classField As Integer
        
        Private lineNumberField As Integer
        
        ''' <summary>
        ''' Message, Procedure, Server and Source are held as given, with no length or null checks.
        ''' </summary>
        Private messageField As String
        
        Private numberField As Integer
        
        Private procedureField As String
        
        Private serverField As String
        
        Private sourceField As String
        
        Private stateField As Integer
        
        '''<remarks/>
        Public Property [Class]() As Integer
            Get
                Return Me.classField
            End Get
            Set
                Me.classField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LineNumber() As Integer
            Get
                Return Me.lineNumberField
            End Get
            Set
                Me.lineNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Number() As Integer
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Procedure() As String
            Get
                Return Me.procedureField
            End Get
            Set
                Me.procedureField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Server() As String
            Get
                Return Me.serverField
            End Get
            Set
                Me.serverField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Source() As String
            Get
                Return Me.sourceField
            End Get
            Set
                Me.sourceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property State() As Integer
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlTransaction"),  _
     System.SerializableAttribute()>  _
    Public Class SqlTransaction
        
        ''' <summary>
        ''' Because of the base64Binary data type on the Descriptor property, the bytes are written
        ''' and read as base64 text. The getter returns this same array object rather than a copy,
        ''' so a caller that changes the returned bytes changes this instance.
        ''' </summary>
        Private descriptorField() As Byte
        
        Private typeField As SqlTransactionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property Descriptor() As Byte()
            Get
                Return Me.descriptorField
            End Get
            Set
                Me.descriptorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Type() As SqlTransactionType
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlRowCount"),  _
     System.SerializableAttribute()>  _
    Public Class SqlRowCount
        
        ''' <summary>
        ''' Count is a Long rather than an Integer, so a row count above 2,147,483,647 still fits
        ''' without overflow.
        ''' </summary>
        Private countField As Long
        
        '''<remarks/>
        Public Property Count() As Long
            Get
                Return Me.countField
            End Get
            Set
                Me.countField = value
            End Set
        End Property
    End Class
End Namespace
