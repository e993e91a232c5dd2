Option Compare Text
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("tblTMPAuftrag_LagerMengePruefen"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class tblTMPAuftrag_LagerMengePruefen
    Inherits Global.System.Data.DataSet
    
    Private tableTMPAuftrag_LagerMengePruefen As TMPAuftrag_LagerMengePruefenDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("TMPAuftrag_LagerMengePruefen")) Is Nothing) Then
                MyBase.Tables.Add(New TMPAuftrag_LagerMengePruefenDataTable(ds.Tables("TMPAuftrag_LagerMengePruefen")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TMPAuftrag_LagerMengePruefen() As TMPAuftrag_LagerMengePruefenDataTable
        Get
            Return Me.tableTMPAuftrag_LagerMengePruefen
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public  Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected  Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public  Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As tblTMPAuftrag_LagerMengePruefen = CType(MyBase.Clone,tblTMPAuftrag_LagerMengePruefen)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected  Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected  Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected  Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("TMPAuftrag_LagerMengePruefen")) Is Nothing) Then
                MyBase.Tables.Add(New TMPAuftrag_LagerMengePruefenDataTable(ds.Tables("TMPAuftrag_LagerMengePruefen")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected  Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTMPAuftrag_LagerMengePruefen = CType(MyBase.Tables("TMPAuftrag_LagerMengePruefen"),TMPAuftrag_LagerMengePruefenDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTMPAuftrag_LagerMengePruefen) Is Nothing) Then
                Me.tableTMPAuftrag_LagerMengePruefen.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "tblTMPAuftrag_LagerMengePruefen"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/tblTMPAuftrag_LagerMengePruefen.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTMPAuftrag_LagerMengePruefen = New TMPAuftrag_LagerMengePruefenDataTable()
        MyBase.Tables.Add(Me.tableTMPAuftrag_LagerMengePruefen)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTMPAuftrag_LagerMengePruefen() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As tblTMPAuftrag_LagerMengePruefen = New tblTMPAuftrag_LagerMengePruefen()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub TMPAuftrag_LagerMengePruefenRowChangeEventHandler(ByVal sender As Object, ByVal e As TMPAuftrag_LagerMengePruefenRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class TMPAuftrag_LagerMengePruefenDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnProgID As Global.System.Data.DataColumn
        
        Private columnAuftragNr As Global.System.Data.DataColumn
        
        Private columnAuftragStatus As Global.System.Data.DataColumn
        
        Private columnSonstKey As Global.System.Data.DataColumn
        
        Private columnHKZ As Global.System.Data.DataColumn
        
        Private columnBestellNr As Global.System.Data.DataColumn
        
        Private columnLfdZaehler As Global.System.Data.DataColumn
        
        Private columnUPos_LfdNr As Global.System.Data.DataColumn
        
        Private columnLfdNummer As Global.System.Data.DataColumn
        
        Private columnMenge As Global.System.Data.DataColumn
        
        Private columnPaketMenge As Global.System.Data.DataColumn
        
        Private columnHauptPosMenge As Global.System.Data.DataColumn
        
        Private columnText1 As Global.System.Data.DataColumn
        
        Private columnText2 As Global.System.Data.DataColumn
        
        Private columnLager As Global.System.Data.DataColumn
        
        Private columnDiffBestand As Global.System.Data.DataColumn
        
        Private columnDiffMinBestand As Global.System.Data.DataColumn
        
        Private columnLagerBestandVorBuchung As Global.System.Data.DataColumn
        
        Private columnLagerBestandNachBuchung As Global.System.Data.DataColumn
        
        Private columnLagerMinBestand As Global.System.Data.DataColumn
        
        Private columnEK As Global.System.Data.DataColumn
        
        Private columnListenVK As Global.System.Data.DataColumn
        
        Private columnZuschlagVK As Global.System.Data.DataColumn
        
        Private columnVKMulti As Global.System.Data.DataColumn
        
        Private columnBestandWarNegativ As Global.System.Data.DataColumn
        
        Private columnLagerBuchen As Global.System.Data.DataColumn
        
        Private columnMengeZugang As Global.System.Data.DataColumn
        
        Private columnLagerZugangBuchungID As Global.System.Data.DataColumn
        
        Private columnLagerAbgangBuchungID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TMPAuftrag_LagerMengePruefen"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProgIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProgID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AuftragNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAuftragNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AuftragStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAuftragStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SonstKeyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSonstKey
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HKZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHKZ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BestellNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBestellNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LfdZaehlerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLfdZaehler
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UPos_LfdNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPos_LfdNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LfdNummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLfdNummer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MengeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMenge
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PaketMengeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaketMenge
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HauptPosMengeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHauptPosMenge
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Text1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnText1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Text2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnText2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LagerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLager
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DiffBestandColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiffBestand
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DiffMinBestandColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiffMinBestand
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LagerBestandVorBuchungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLagerBestandVorBuchung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LagerBestandNachBuchungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLagerBestandNachBuchung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LagerMinBestandColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLagerMinBestand
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ListenVKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnListenVK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ZuschlagVKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZuschlagVK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VKMultiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVKMulti
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BestandWarNegativColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBestandWarNegativ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LagerBuchenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLagerBuchen
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MengeZugangColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMengeZugang
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LagerZugangBuchungIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLagerZugangBuchungID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LagerAbgangBuchungIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLagerAbgangBuchungID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TMPAuftrag_LagerMengePruefenRow
            Get
                Return CType(Me.Rows(index),TMPAuftrag_LagerMengePruefenRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TMPAuftrag_LagerMengePruefenRowChanging As TMPAuftrag_LagerMengePruefenRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TMPAuftrag_LagerMengePruefenRowChanged As TMPAuftrag_LagerMengePruefenRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TMPAuftrag_LagerMengePruefenRowDeleting As TMPAuftrag_LagerMengePruefenRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TMPAuftrag_LagerMengePruefenRowDeleted As TMPAuftrag_LagerMengePruefenRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddTMPAuftrag_LagerMengePruefenRow(ByVal row As TMPAuftrag_LagerMengePruefenRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddTMPAuftrag_LagerMengePruefenRow( _
                    ByVal ProgID As String,  _
                    ByVal AuftragNr As String,  _
                    ByVal AuftragStatus As Integer,  _
                    ByVal SonstKey As String,  _
                    ByVal HKZ As String,  _
                    ByVal BestellNr As String,  _
                    ByVal LfdZaehler As Integer,  _
                    ByVal UPos_LfdNr As Integer,  _
                    ByVal LfdNummer As String,  _
                    ByVal Menge As Double,  _
                    ByVal PaketMenge As Double,  _
                    ByVal HauptPosMenge As Double,  _
                    ByVal Text1 As String,  _
                    ByVal Text2 As String,  _
                    ByVal Lager As Integer,  _
                    ByVal DiffBestand As Double,  _
                    ByVal DiffMinBestand As Double,  _
                    ByVal LagerBestandVorBuchung As Double,  _
                    ByVal LagerBestandNachBuchung As Double,  _
                    ByVal LagerMinBestand As Double,  _
                    ByVal EK As Double,  _
                    ByVal ListenVK As Double,  _
                    ByVal ZuschlagVK As Double,  _
                    ByVal VKMulti As Double,  _
                    ByVal BestandWarNegativ As Boolean,  _
                    ByVal LagerBuchen As Boolean,  _
                    ByVal MengeZugang As Double,  _
                    ByVal LagerZugangBuchungID As Integer,  _
                    ByVal LagerAbgangBuchungID As Integer) As TMPAuftrag_LagerMengePruefenRow
            Dim rowTMPAuftrag_LagerMengePruefenRow As TMPAuftrag_LagerMengePruefenRow = CType(Me.NewRow,TMPAuftrag_LagerMengePruefenRow)
            Dim columnValuesArray() As Object = New Object() {ProgID, AuftragNr, AuftragStatus, SonstKey, HKZ, BestellNr, LfdZaehler, UPos_LfdNr, LfdNummer, Menge, PaketMenge, HauptPosMenge, Text1, Text2, Lager, DiffBestand, DiffMinBestand, LagerBestandVorBuchung, LagerBestandNachBuchung, LagerMinBestand, EK, ListenVK, ZuschlagVK, VKMulti, BestandWarNegativ, LagerBuchen, MengeZugang, LagerZugangBuchungID, LagerAbgangBuchungID}
            rowTMPAuftrag_LagerMengePruefenRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTMPAuftrag_LagerMengePruefenRow)
            Return rowTMPAuftrag_LagerMengePruefenRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByProgIDAuftragNrAuftragStatusSonstKeyHKZBestellNrLfdZaehlerUPos_LfdNr( _
                    ByVal ProgID As String,  _
                    ByVal AuftragNr As String,  _
                    ByVal AuftragStatus As Integer,  _
                    ByVal SonstKey As String,  _
                    ByVal HKZ As String,  _
                    ByVal BestellNr As String,  _
                    ByVal LfdZaehler As Integer,  _
                    ByVal UPos_LfdNr As Integer) As TMPAuftrag_LagerMengePruefenRow
            Return CType(Me.Rows.Find(New Object() {ProgID, AuftragNr, AuftragStatus, SonstKey, HKZ, BestellNr, LfdZaehler, UPos_LfdNr}),TMPAuftrag_LagerMengePruefenRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TMPAuftrag_LagerMengePruefenDataTable = CType(MyBase.Clone,TMPAuftrag_LagerMengePruefenDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TMPAuftrag_LagerMengePruefenDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnProgID = MyBase.Columns("ProgID")
            Me.columnAuftragNr = MyBase.Columns("AuftragNr")
            Me.columnAuftragStatus = MyBase.Columns("AuftragStatus")
            Me.columnSonstKey = MyBase.Columns("SonstKey")
            Me.columnHKZ = MyBase.Columns("HKZ")
            Me.columnBestellNr = MyBase.Columns("BestellNr")
            Me.columnLfdZaehler = MyBase.Columns("LfdZaehler")
            Me.columnUPos_LfdNr = MyBase.Columns("UPos_LfdNr")
            Me.columnLfdNummer = MyBase.Columns("LfdNummer")
            Me.columnMenge = MyBase.Columns("Menge")
            Me.columnPaketMenge = MyBase.Columns("PaketMenge")
            Me.columnHauptPosMenge = MyBase.Columns("HauptPosMenge")
            Me.columnText1 = MyBase.Columns("Text1")
            Me.columnText2 = MyBase.Columns("Text2")
            Me.columnLager = MyBase.Columns("Lager")
            Me.columnDiffBestand = MyBase.Columns("DiffBestand")
            Me.columnDiffMinBestand = MyBase.Columns("DiffMinBestand")
            Me.columnLagerBestandVorBuchung = MyBase.Columns("LagerBestandVorBuchung")
            Me.columnLagerBestandNachBuchung = MyBase.Columns("LagerBestandNachBuchung")
            Me.columnLagerMinBestand = MyBase.Columns("LagerMinBestand")
            Me.columnEK = MyBase.Columns("EK")
            Me.columnListenVK = MyBase.Columns("ListenVK")
            Me.columnZuschlagVK = MyBase.Columns("ZuschlagVK")
            Me.columnVKMulti = MyBase.Columns("VKMulti")
            Me.columnBestandWarNegativ = MyBase.Columns("BestandWarNegativ")
            Me.columnLagerBuchen = MyBase.Columns("LagerBuchen")
            Me.columnMengeZugang = MyBase.Columns("MengeZugang")
            Me.columnLagerZugangBuchungID = MyBase.Columns("LagerZugangBuchungID")
            Me.columnLagerAbgangBuchungID = MyBase.Columns("LagerAbgangBuchungID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnProgID = New Global.System.Data.DataColumn("ProgID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProgID)
            Me.columnAuftragNr = New Global.System.Data.DataColumn("AuftragNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAuftragNr)
            Me.columnAuftragStatus = New Global.System.Data.DataColumn("AuftragStatus", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAuftragStatus)
            Me.columnSonstKey = New Global.System.Data.DataColumn("SonstKey", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSonstKey)
            Me.columnHKZ = New Global.System.Data.DataColumn("HKZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHKZ)
            Me.columnBestellNr = New Global.System.Data.DataColumn("BestellNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBestellNr)
            Me.columnLfdZaehler = New Global.System.Data.DataColumn("LfdZaehler", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLfdZaehler)
            Me.columnUPos_LfdNr = New Global.System.Data.DataColumn("UPos_LfdNr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPos_LfdNr)
            Me.columnLfdNummer = New Global.System.Data.DataColumn("LfdNummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLfdNummer)
            Me.columnMenge = New Global.System.Data.DataColumn("Menge", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMenge)
            Me.columnPaketMenge = New Global.System.Data.DataColumn("PaketMenge", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaketMenge)
            Me.columnHauptPosMenge = New Global.System.Data.DataColumn("HauptPosMenge", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHauptPosMenge)
            Me.columnText1 = New Global.System.Data.DataColumn("Text1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnText1)
            Me.columnText2 = New Global.System.Data.DataColumn("Text2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnText2)
            Me.columnLager = New Global.System.Data.DataColumn("Lager", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLager)
            Me.columnDiffBestand = New Global.System.Data.DataColumn("DiffBestand", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiffBestand)
            Me.columnDiffMinBestand = New Global.System.Data.DataColumn("DiffMinBestand", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiffMinBestand)
            Me.columnLagerBestandVorBuchung = New Global.System.Data.DataColumn("LagerBestandVorBuchung", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLagerBestandVorBuchung)
            Me.columnLagerBestandNachBuchung = New Global.System.Data.DataColumn("LagerBestandNachBuchung", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLagerBestandNachBuchung)
            Me.columnLagerMinBestand = New Global.System.Data.DataColumn("LagerMinBestand", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLagerMinBestand)
            Me.columnEK = New Global.System.Data.DataColumn("EK", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEK)
            Me.columnListenVK = New Global.System.Data.DataColumn("ListenVK", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnListenVK)
            Me.columnZuschlagVK = New Global.System.Data.DataColumn("ZuschlagVK", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZuschlagVK)
            Me.columnVKMulti = New Global.System.Data.DataColumn("VKMulti", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVKMulti)
            Me.columnBestandWarNegativ = New Global.System.Data.DataColumn("BestandWarNegativ", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBestandWarNegativ)
            Me.columnLagerBuchen = New Global.System.Data.DataColumn("LagerBuchen", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLagerBuchen)
            Me.columnMengeZugang = New Global.System.Data.DataColumn("MengeZugang", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMengeZugang)
            Me.columnLagerZugangBuchungID = New Global.System.Data.DataColumn("LagerZugangBuchungID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLagerZugangBuchungID)
            Me.columnLagerAbgangBuchungID = New Global.System.Data.DataColumn("LagerAbgangBuchungID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLagerAbgangBuchungID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnProgID, Me.columnAuftragNr, Me.columnAuftragStatus, Me.columnSonstKey, Me.columnHKZ, Me.columnBestellNr, Me.columnLfdZaehler, Me.columnUPos_LfdNr}, true))
            Me.columnProgID.AllowDBNull = false
            Me.columnProgID.MaxLength = 20
            Me.columnAuftragNr.AllowDBNull = false
            Me.columnAuftragNr.MaxLength = 20
            Me.columnAuftragStatus.AllowDBNull = false
            Me.columnSonstKey.AllowDBNull = false
            Me.columnSonstKey.MaxLength = 20
            Me.columnHKZ.AllowDBNull = false
            Me.columnHKZ.MaxLength = 5
            Me.columnBestellNr.AllowDBNull = false
            Me.columnBestellNr.MaxLength = 20
            Me.columnLfdZaehler.AllowDBNull = false
            Me.columnUPos_LfdNr.AllowDBNull = false
            Me.columnLfdNummer.AllowDBNull = false
            Me.columnLfdNummer.MaxLength = 12
            Me.columnText1.MaxLength = 40
            Me.columnText2.MaxLength = 40
            Me.columnEK.DefaultValue = CType(0,Double)
            Me.columnListenVK.DefaultValue = CType(0,Double)
            Me.columnZuschlagVK.DefaultValue = CType(0,Double)
            Me.columnVKMulti.DefaultValue = CType(1,Double)
            Me.columnBestandWarNegativ.AllowDBNull = false
            Me.columnLagerBuchen.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewTMPAuftrag_LagerMengePruefenRow() As TMPAuftrag_LagerMengePruefenRow
            Return CType(Me.NewRow,TMPAuftrag_LagerMengePruefenRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TMPAuftrag_LagerMengePruefenRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TMPAuftrag_LagerMengePruefenRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent TMPAuftrag_LagerMengePruefenRowChanged(Me, New TMPAuftrag_LagerMengePruefenRowChangeEvent(CType(e.Row,TMPAuftrag_LagerMengePruefenRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent TMPAuftrag_LagerMengePruefenRowChanging(Me, New TMPAuftrag_LagerMengePruefenRowChangeEvent(CType(e.Row,TMPAuftrag_LagerMengePruefenRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent TMPAuftrag_LagerMengePruefenRowDeleted(Me, New TMPAuftrag_LagerMengePruefenRowChangeEvent(CType(e.Row,TMPAuftrag_LagerMengePruefenRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent TMPAuftrag_LagerMengePruefenRowDeleting(Me, New TMPAuftrag_LagerMengePruefenRowChangeEvent(CType(e.Row,TMPAuftrag_LagerMengePruefenRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveTMPAuftrag_LagerMengePruefenRow(ByVal row As TMPAuftrag_LagerMengePruefenRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As tblTMPAuftrag_LagerMengePruefen = New tblTMPAuftrag_LagerMengePruefen()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TMPAuftrag_LagerMengePruefenDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class TMPAuftrag_LagerMengePruefenRow
        Inherits Global.System.Data.DataRow
        
        Private tableTMPAuftrag_LagerMengePruefen As TMPAuftrag_LagerMengePruefenDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTMPAuftrag_LagerMengePruefen = CType(Me.Table,TMPAuftrag_LagerMengePruefenDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ProgID() As String
            Get
                Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.ProgIDColumn),String)
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.ProgIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AuftragNr() As String
            Get
                Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.AuftragNrColumn),String)
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.AuftragNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AuftragStatus() As Integer
            Get
                Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.AuftragStatusColumn),Integer)
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.AuftragStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SonstKey() As String
            Get
                Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.SonstKeyColumn),String)
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.SonstKeyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HKZ() As String
            Get
                Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.HKZColumn),String)
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.HKZColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BestellNr() As String
            Get
                Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.BestellNrColumn),String)
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.BestellNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LfdZaehler() As Integer
            Get
                Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.LfdZaehlerColumn),Integer)
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.LfdZaehlerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UPos_LfdNr() As Integer
            Get
                Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.UPos_LfdNrColumn),Integer)
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.UPos_LfdNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LfdNummer() As String
            Get
                Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.LfdNummerColumn),String)
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.LfdNummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Menge() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.MengeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Menge in Tabelle TMPAuftrag_LagerMengePruefen ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.MengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaketMenge() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.PaketMengeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PaketMenge in Tabelle TMPAuftrag_LagerMengePruefen ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.PaketMengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HauptPosMenge() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.HauptPosMengeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte HauptPosMenge in Tabelle TMPAuftrag_LagerMengePruefen ist D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.HauptPosMengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Text1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.Text1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Text1 in Tabelle TMPAuftrag_LagerMengePruefen ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.Text1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Text2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.Text2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Text2 in Tabelle TMPAuftrag_LagerMengePruefen ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.Text2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Lager() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.LagerColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Lager in Tabelle TMPAuftrag_LagerMengePruefen ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.LagerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DiffBestand() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.DiffBestandColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte DiffBestand in Tabelle TMPAuftrag_LagerMengePruefen ist DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.DiffBestandColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DiffMinBestand() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.DiffMinBestandColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte DiffMinBestand in Tabelle TMPAuftrag_LagerMengePruefen is"& _ 
                            "t DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.DiffMinBestandColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LagerBestandVorBuchung() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.LagerBestandVorBuchungColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LagerBestandVorBuchung in Tabelle TMPAuftrag_LagerMengePrue"& _ 
                            "fen ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.LagerBestandVorBuchungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LagerBestandNachBuchung() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.LagerBestandNachBuchungColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LagerBestandNachBuchung in Tabelle TMPAuftrag_LagerMengePru"& _ 
                            "efen ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.LagerBestandNachBuchungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LagerMinBestand() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.LagerMinBestandColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LagerMinBestand in Tabelle TMPAuftrag_LagerMengePruefen is"& _ 
                            "t DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.LagerMinBestandColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EK() As Double
            Get
                If Me.IsEKNull = true Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.EKColumn),Double)
                End If
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.EKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ListenVK() As Double
            Get
                If Me.IsListenVKNull = true Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.ListenVKColumn),Double)
                End If
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.ListenVKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZuschlagVK() As Double
            Get
                If Me.IsZuschlagVKNull = true Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.ZuschlagVKColumn),Double)
                End If
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.ZuschlagVKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VKMulti() As Double
            Get
                If Me.IsVKMultiNull = true Then
                    Return CType(1,Double)
                Else
                    Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.VKMultiColumn),Double)
                End If
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.VKMultiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BestandWarNegativ() As Boolean
            Get
                Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.BestandWarNegativColumn),Boolean)
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.BestandWarNegativColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LagerBuchen() As Boolean
            Get
                Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.LagerBuchenColumn),Boolean)
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.LagerBuchenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MengeZugang() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.MengeZugangColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte MengeZugang in Tabelle TMPAuftrag_LagerMengePruefen ist DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.MengeZugangColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LagerZugangBuchungID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.LagerZugangBuchungIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LagerZugangBuchungID in Tabelle TMPAuftrag_LagerMengePruefen"& _ 
                            " ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.LagerZugangBuchungIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LagerAbgangBuchungID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTMPAuftrag_LagerMengePruefen.LagerAbgangBuchungIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LagerAbgangBuchungID in Tabelle TMPAuftrag_LagerMengePruefe"& _ 
                            "n ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTMPAuftrag_LagerMengePruefen.LagerAbgangBuchungIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMengeNull() As Boolean
            Return Me.IsNull(Me.tableTMPAuftrag_LagerMengePruefen.MengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMengeNull()
            Me(Me.tableTMPAuftrag_LagerMengePruefen.MengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPaketMengeNull() As Boolean
            Return Me.IsNull(Me.tableTMPAuftrag_LagerMengePruefen.PaketMengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPaketMengeNull()
            Me(Me.tableTMPAuftrag_LagerMengePruefen.PaketMengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHauptPosMengeNull() As Boolean
            Return Me.IsNull(Me.tableTMPAuftrag_LagerMengePruefen.HauptPosMengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHauptPosMengeNull()
            Me(Me.tableTMPAuftrag_LagerMengePruefen.HauptPosMengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsText1Null() As Boolean
            Return Me.IsNull(Me.tableTMPAuftrag_LagerMengePruefen.Text1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetText1Null()
            Me(Me.tableTMPAuftrag_LagerMengePruefen.Text1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsText2Null() As Boolean
            Return Me.IsNull(Me.tableTMPAuftrag_LagerMengePruefen.Text2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetText2Null()
            Me(Me.tableTMPAuftrag_LagerMengePruefen.Text2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLagerNull() As Boolean
            Return Me.IsNull(Me.tableTMPAuftrag_LagerMengePruefen.LagerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLagerNull()
            Me(Me.tableTMPAuftrag_LagerMengePruefen.LagerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDiffBestandNull() As Boolean
            Return Me.IsNull(Me.tableTMPAuftrag_LagerMengePruefen.DiffBestandColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDiffBestandNull()
            Me(Me.tableTMPAuftrag_LagerMengePruefen.DiffBestandColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDiffMinBestandNull() As Boolean
            Return Me.IsNull(Me.tableTMPAuftrag_LagerMengePruefen.DiffMinBestandColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDiffMinBestandNull()
            Me(Me.tableTMPAuftrag_LagerMengePruefen.DiffMinBestandColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLagerBestandVorBuchungNull() As Boolean
            Return Me.IsNull(Me.tableTMPAuftrag_LagerMengePruefen.LagerBestandVorBuchungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLagerBestandVorBuchungNull()
            Me(Me.tableTMPAuftrag_LagerMengePruefen.LagerBestandVorBuchungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLagerBestandNachBuchungNull() As Boolean
            Return Me.IsNull(Me.tableTMPAuftrag_LagerMengePruefen.LagerBestandNachBuchungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLagerBestandNachBuchungNull()
            Me(Me.tableTMPAuftrag_LagerMengePruefen.LagerBestandNachBuchungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLagerMinBestandNull() As Boolean
            Return Me.IsNull(Me.tableTMPAuftrag_LagerMengePruefen.LagerMinBestandColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLagerMinBestandNull()
            Me(Me.tableTMPAuftrag_LagerMengePruefen.LagerMinBestandColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEKNull() As Boolean
            Return Me.IsNull(Me.tableTMPAuftrag_LagerMengePruefen.EKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEKNull()
            Me(Me.tableTMPAuftrag_LagerMengePruefen.EKColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsListenVKNull() As Boolean
            Return Me.IsNull(Me.tableTMPAuftrag_LagerMengePruefen.ListenVKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetListenVKNull()
            Me(Me.tableTMPAuftrag_LagerMengePruefen.ListenVKColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsZuschlagVKNull() As Boolean
            Return Me.IsNull(Me.tableTMPAuftrag_LagerMengePruefen.ZuschlagVKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetZuschlagVKNull()
            Me(Me.tableTMPAuftrag_LagerMengePruefen.ZuschlagVKColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVKMultiNull() As Boolean
            Return Me.IsNull(Me.tableTMPAuftrag_LagerMengePruefen.VKMultiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVKMultiNull()
            Me(Me.tableTMPAuftrag_LagerMengePruefen.VKMultiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMengeZugangNull() As Boolean
            Return Me.IsNull(Me.tableTMPAuftrag_LagerMengePruefen.MengeZugangColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMengeZugangNull()
            Me(Me.tableTMPAuftrag_LagerMengePruefen.MengeZugangColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLagerZugangBuchungIDNull() As Boolean
            Return Me.IsNull(Me.tableTMPAuftrag_LagerMengePruefen.LagerZugangBuchungIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLagerZugangBuchungIDNull()
            Me(Me.tableTMPAuftrag_LagerMengePruefen.LagerZugangBuchungIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLagerAbgangBuchungIDNull() As Boolean
            Return Me.IsNull(Me.tableTMPAuftrag_LagerMengePruefen.LagerAbgangBuchungIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLagerAbgangBuchungIDNull()
            Me(Me.tableTMPAuftrag_LagerMengePruefen.LagerAbgangBuchungIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class TMPAuftrag_LagerMengePruefenRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TMPAuftrag_LagerMengePruefenRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As TMPAuftrag_LagerMengePruefenRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As TMPAuftrag_LagerMengePruefenRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
