' XML-serializable data classes and one enum bound to SQL Server SOAP type namespaces, serving as
' plain value containers. Each class keeps one private backing field per property, and its
' accessors read or write that field with no checks, so any value, Nothing included, is stored as
' given. XmlTypeAttribute ties each type to its schema namespace, which XmlSerializer uses to
' match elements when reading or writing SOAP messages.
Option Strict Off
Option Explicit On

Imports BrinoTec
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Global.de.quatero.ftp
    
    ''' <summary>
    ''' Holds one server message as separate fields. The property names match those of SqlClient's
    ''' SqlError, including Class, which is bracketed because Class is a Visual Basic keyword.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlMessage"),  _
     System.Serializable()>  _
    Public Class SqlMessage
        
        ''' <summary>
        ''' XmlSerializer ignores private fields, so only the public properties appear in the XML;
        ''' the Field suffix keeps each backing field apart from its property name.
        ''' </summary>
        Private classField As Integer
        
        Private lineNumberField As Integer
        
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlTransaction"),  _
     System.Serializable()>  _
    Public Class SqlTransaction

        ''' <summary>
        ''' Raw bytes of the transaction descriptor; the Descriptor property writes them as
        ''' base64Binary text.
        ''' </summary>
        Private descriptorField() As Byte

        ''' <summary>
        ''' Holds Begin until set, because an unassigned enum field is zero and Begin is the first
        ''' member.
        ''' </summary>
        Private typeField As SqlTransactionType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property Descriptor() As Byte()
            Get
                ' Returns the stored array itself, so a caller that changes its bytes also changes
                ' this object's descriptor.
                Return Me.descriptorField
            End Get
            Set
                ' Keeps the reference passed in without copying it.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlRowCount"),  _
     System.Serializable()>  _
    Public Class SqlRowCount

        ''' <summary>
        ''' A Long holds counts above Int32.MaxValue, for example 3,000,000,000 rows, without
        ''' overflow.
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

    ''' <summary>
    ''' AnonymousType:=True makes XmlSerializer treat the enum as an inline type of the
    ''' SqlTransaction schema, not a named one. Members are written by name, so renaming one changes
    ''' the XML it reads and writes; Begin through Defect take the values 0 to 4 in order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlTransaction"),  _
    System.Serializable()>  _
    Public Enum SqlTransactionType

        '''<remarks/>
        Begin

        '''<remarks/>
        Commit

        '''<remarks/>
        Rollback

        '''<remarks/>
        EnlistDTC

        '''<remarks/>
        Defect
    End Enum

End Namespace
